' Runs the control events of a building-sale entry form and supplies the field-definition table
' that the shared base form reads through pCB_FieldName. Station-picker dialogs fill a
' line/station group and build its nearest-station text, and clear buttons blank that same group
' plus its access fields. Changing the property type rebuilds the building-category list and shows
' or hides the fourth tab, the grid and its buttons. Calendar buttons and LostFocus handlers split
' a date box into separate year, month and (where used) day boxes. Numeric boxes send key presses
' and focus loss to shared checks, and every box written in code gets Modified = True.
Option Strict Off
Option Explicit On
Imports jp.co.act.form

Partial Public Class frmBaibaiTatemono
	Inherits jp.co.act.form.ComDataAdd
#Region "他クラスから呼ばれるメソッド"
	''' <summary>
	''' Builds the field table and hands it to pCB_FieldName, which is how the table reaches code
	''' elsewhere in the form.
	''' </summary>
	Private Sub SetDbField()
		
		' Each row holds five columns: field name, type ("Char" or "Num"), "Key" when the field is
		' part of the key, then two empty columns; only the first two rows, 物件コード and 枝番, carry
		' "Key", and 枝番 is the only "Num" field.
		Dim wTDB_FieldName(,) As String = New String(,) {{"物件コード", "Char", "Key", "", ""}, {"枝番", "Num", "Key", "", ""}, {"物件公開日", "Char", "", "", ""}, {"最適用途", "Char", "", "", ""}, {"収益区分", "Char", "", "", ""}, {"物件名称", "Char", "", "", ""}, {"セールスポイント１", "Char", "", "", ""}, {"セールスポイント２", "Char", "", "", ""}, {"セールスポイント３", "Char", "", "", ""}, {"セールスポイント４", "Char", "", "", ""}, {"セールスポイント５", "Char", "", "", ""}, {"おすすめ区分", "Char", "", "", ""}, {"価格", "Char", "", "", ""}, {"坪単価", "Char", "", "", ""}, {"管理費", "Char", "", "", ""}, {"修繕積立費", "Char", "", "", ""}, {"修繕積立基金", "Char", "", "", ""}, {"土地面積・ｍ2", "Char", "", "", ""}, {"土地面積・坪", "Char", "", "", ""}, {"土地権利", "Char", "", "", ""}, {"建物現況", "Char", "", "", ""}, {"間取１部屋数", "Char", "", "", ""}, {"間取１", "Char", "", "", ""}, {"間取２部屋数", "Char", "", "", ""}, {"間取２", "Char", "", "", ""}, {"間取内訳", "Char", "", "", ""}, {"年間賃料", "Char", "", "", ""}, {"専有面積基準", "Char", "", "", ""}, {"専有面積・ｍ2", "Char", "", "", ""}, {"専有面積・坪", "Char", "", "", ""}, {"共有持分_分子", "Char", "", "", ""}, {"共有持分_分母", "Char", "", "", ""}, {"バルコニー面積", "Char", "", "", ""}, {"ルーフバルコニー面積", "Char", "", "", ""}, {"専用庭", "Char", "", "", ""}, {"部屋の階", "Char", "", "", ""}, {"部屋番号", "Char", "", "", ""}, {"管理形態", "Char", "", "", ""}, {"駐車場料金", "Char", "", "", ""}, {"販売時期条件", "Char", "", "", ""}, {"販売時期_年", "Char", "", "", ""}, {"販売時期_月", "Char", "", "", ""}, {"販売時期_日", "Char", "", "", ""}, {"提供会社取引態様", "Char", "", "", ""}, {"提供会社手数料", "Char", "", "", ""}, {"提供会社取引状況", "Char", "", "", ""}, {"当社の取引態様", "Char", "", "", ""}, {"当社の担当者", "Char", "", "", ""}, {"当社の手数料", "Char", "", "", ""}, {"引渡条件", "Char", "", "", ""}, {"引渡日_年", "Char", "", "", ""}, {"引渡日_月", "Char", "", "", ""}, {"引渡日_日", "Char", "", "", ""}}
		' Stores the array reference itself, so later edits to either name affect the same table.
		pCB_FieldName = wTDB_FieldName
	End Sub
#End Region
#Region "Controlイベント"
	

	''' <summary>
	''' Opens the address dialog through DispAddress, passing the postal-code, prefecture and two
	''' address boxes it fills, together with the dialog instance created here.
	''' </summary>
	Private Sub butAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddr.Click
		Dim pfrmAddress As New frmAddress
		
		
		DispAddress(郵便番号, 所在地_都道府県, 所在地１, 所在地２, pfrmAddress)
	End Sub
	''' <summary>
	''' Station picker for route group 1: it seeds the dialog from the current values, reads the
	''' choice back, and writes the group only when a line came back.
	''' </summary>
	Private Sub but沿線１_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線１.Click
		Dim pfrmStation As New frmStation
		Dim wEki As String = ""
		' The dialog is seeded only when a line is already set, so a blank group opens the dialog
		' with its own starting values and a stale station is not passed in without its line.
		If Trim(沿線１.Text) <> "" Then
			pfrmStation.p_Ken = 沿線都道府県１.Text
			pfrmStation.p_Line = 沿線１.Text
			pfrmStation.p_SetStation = 駅１.Text
		End If
		' Modal call: the code below runs only after the dialog closes, and reads its results from
		' the same instance.
		pfrmStation.ShowDialog(Me)
		' The " 駅" suffix is added unless the station is "指定なし", so the composed text reads as a
		' station only when one was really chosen.
		If pfrmStation.p_SetStation <> "指定なし" Then
			wEki = " 駅"
		End If
		If pfrmStation.p_Line <> "" Then
            沿線都道府県１.Text = pfrmStation.p_Ken
            沿線１.Text = pfrmStation.p_Line
            駅１.Text = pfrmStation.p_SetStation

            最寄駅１.Text = "" & pfrmStation.p_Line & "　" & 駅１.Text & wEki

			沿線都道府県１.Modified = True
			沿線１.Modified = True
            駅１.Modified = True

            最寄駅１.Modified = True
		End If
		' Disposed only after all p_ properties have been read, since the code above reads them
		' from this instance.
		pfrmStation.Dispose()
	End Sub
    ''' <summary>
    ''' Same flow as the group 1 picker, but it reads and writes the group 2 boxes (沿線都道府県２, 沿線２,
    ''' 駅２, 最寄駅２).
    ''' </summary>
    Private Sub but沿線２_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線２.Click
        Dim pfrmStation As New frmStation
        Dim wEki As String = ""
        If Trim(沿線２.Text) <> "" Then
            pfrmStation.p_Ken = 沿線都道府県２.Text
            pfrmStation.p_Line = 沿線２.Text
            pfrmStation.p_SetStation = 駅２.Text
        End If
        ' Modal; the results are read from the instance after it closes.
        pfrmStation.ShowDialog(Me)
        ' Suffix rule as in group 1: no " 駅" when the station is "指定なし".
        If pfrmStation.p_SetStation <> "指定なし" Then
            wEki = " 駅"
        End If
        ' A blank line from the dialog leaves group 2 as it was.
        If pfrmStation.p_Line <> "" Then
            沿線都道府県２.Text = pfrmStation.p_Ken
            沿線２.Text = pfrmStation.p_Line
            駅２.Text = pfrmStation.p_SetStation

            最寄駅２.Text = "" & pfrmStation.p_Line & "　" & 駅２.Text & wEki

            沿線都道府県２.Modified = True
            沿線２.Modified = True
            駅２.Modified = True

            最寄駅２.Modified = True
        End If
        ' Disposed after its properties have been copied out.
        pfrmStation.Dispose()
    End Sub
    ''' <summary>
    ''' Clears route group 1 fully: besides the four boxes the picker fills, it also blanks the
    ''' walk, car, distance, bus, stop-walk and bus-stop boxes, and flags all ten Modified.
    ''' </summary>
    Private Sub but沿線クリア１_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線クリア１.Click
        沿線都道府県１.Text = ""
        沿線１.Text = ""
        駅１.Text = ""
        最寄駅１.Text = ""
        徒歩１.Text = ""
        車１.Text = ""
        距離１.Text = ""
        バス１.Text = ""
        停歩１.Text = ""
        バス停１.Text = ""
        沿線都道府県１.Modified = True
        沿線１.Modified = True
        駅１.Modified = True
        最寄駅１.Modified = True
        徒歩１.Modified = True
        車１.Modified = True
        距離１.Modified = True
        バス１.Modified = True
        停歩１.Modified = True
        バス停１.Modified = True
    End Sub
    ''' <summary>
    ''' Same full clear for route group 2, with all ten boxes blanked and flagged Modified.
    ''' </summary>
    Private Sub but沿線クリア２_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線クリア２.Click
        沿線都道府県２.Text = ""
        沿線２.Text = ""
        駅２.Text = ""
        最寄駅２.Text = ""
        徒歩２.Text = ""
        車２.Text = ""
        距離２.Text = ""
        バス２.Text = ""
        停歩２.Text = ""
        バス停２.Text = ""
        沿線都道府県２.Modified = True
        沿線２.Modified = True
        駅２.Modified = True
        最寄駅２.Modified = True
        徒歩２.Modified = True
        車２.Modified = True
        距離２.Modified = True
        バス２.Modified = True
        停歩２.Modified = True
        バス停２.Modified = True
    End Sub

    ''' <summary>
    ''' Switches the form between detached-house, condominium and other layouts; only the
    ''' condominium case enables the fourth tab, the grid and the new-record and show-all buttons.
    ''' </summary>
    Private Sub 物件種類_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 物件種類.SelectedIndexChanged
        ' Not used below; the category lists are set through shared calls on ComSetComb.
        Dim pComSetComb As New ComSetComb
        Select Case 物件種類.Text
            Case "売一戸建"
                ' With more than one 部屋 record (p_HeyaRecCnt > 1), leaving condominium is refused:
                ' the previous type name in pCB_BuSyuName is put back and the handler exits before
                ' any control changes. For example, 2 records blocks the change and 1 record
                ' allows it.
                If p_HeyaRecCnt > 1 Then
					MsgBox("物件種類を変更できません。", MsgBoxStyle.Exclamation)
					物件種類.Text = pCB_BuSyuName
					Exit Sub
				End If
                ' Loads the building-category choices that belong to this type into 建物区分.
                ComSetComb.Set建物区分1(Me.建物区分)
                butHeya.Text = "売買情報へ"
                butNew.Text = "売買情報　新規登録"
                butNew.Visible = False
                ' TabPages.Item(3) is the fourth tab, hidden here and relabeled back to its
                ' single-sale title.
                tabIchiran.TabPages.Item(3).Visible = False
                tabIchiran.TabPages.Item(3).Text = "売買情報"
                butAllDisp.Visible = False
                butNew.Visible = False
                DataGrid.Visible = False
            ' This case has no record-count guard, so switching to condominium is always allowed.
            Case "売マンション"
                ComSetComb.Set建物区分2(Me.建物区分)
                butHeya.Text = "売買情報へ"
                butNew.Text = "区画売買情報　新規登録"
                butNew.Visible = True
                ' Shows the fourth tab under its unit-sale title, together with the grid and its
                ' buttons.
                tabIchiran.TabPages.Item(3).Visible = True
                tabIchiran.TabPages.Item(3).Text = "区画売買情報"
                butAllDisp.Visible = True
                butNew.Visible = True
                DataGrid.Visible = True
            Case Else
                ' The same guard as the detached-house case: with more than one record the
                ' previous type is restored.
                If p_HeyaRecCnt > 1 Then
					MsgBox("物件種類を変更できません。", MsgBoxStyle.Exclamation)
					物件種類.Text = pCB_BuSyuName
					Exit Sub
				End If
                建物区分.Text = ""
                建物区分.Items.Clear()
                ' Any other type has no category list, so 建物区分 was emptied above, and the layout
                ' matches the detached-house case.
                butHeya.Text = "売買情報へ"
                butNew.Text = "売買情報　新規登録"
                butNew.Visible = False
                tabIchiran.TabPages.Item(3).Visible = False
                tabIchiran.TabPages.Item(3).Text = "売買情報"
                butAllDisp.Visible = False
                butNew.Visible = False
                DataGrid.Visible = False
        End Select

    End Sub
    ''' <summary>
    ''' Picks the build year-month with the calendar in "yyyy/MM" form, then splits it into separate
    ''' year and month boxes.
    ''' </summary>
    Private Sub but築年_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but築年.Click
        ' wDtm holds the box value from before the calendar opens, and nothing below reads it.
        Dim wDtm As String = CStr(築年.Text)
        Dim pfrmCalender As New frmCalender
        ' SetCalender writes the chosen value back into 築年 before the checks below run.
        SetCalender(築年, "yyyy/MM", pfrmCalender)

        ' A blank value clears both parts; otherwise "/01" is appended so a year-month passes as a
        ' full date. For example, "2020/05" becomes "2020/05/01", giving 年 "2020" and 月 "05".
        If Trim(築年.Text) = "" Then
            築年_年.Text = ""
            築年_月.Text = ""
        ElseIf IsDate(築年.Text & "/01") = False Then
            ' An invalid value keeps focus on the box and leaves the year and month boxes as they
            ' were.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            築年.SelectAll()
            築年.Focus()
        Else
            築年_年.Text = Format(CDate(築年.Text & "/01"), "yyyy")
            築年_月.Text = Format(CDate(築年.Text & "/01"), "MM")
            築年_年.Modified = True
            築年_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Runs the same split when the user types the year-month by hand and leaves the box.
    ''' </summary>
    Private Sub 築年_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 築年.LostFocus
        If Trim(築年.Text) = "" Then
            築年_年.Text = ""
            築年_月.Text = ""
        ElseIf IsDate(築年.Text & "/01") = False Then
            ' Calling Focus inside LostFocus sends the user back to 築年 until the value is valid or
            ' blank.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            築年.SelectAll()
            築年.Focus()
        Else
            築年_年.Text = Format(CDate(築年.Text & "/01"), "yyyy")
            築年_月.Text = Format(CDate(築年.Text & "/01"), "MM")
            築年_年.Modified = True
            築年_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Like the build-year picker, but it uses a full "yyyy/MM/dd" date and so needs no "/01"; for
    ''' example, "2021/03/09" gives "2021", "03" and "09".
    ''' </summary>
    Private Sub but完成予定日_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but完成予定日.Click
        Dim wDtm As String = CStr(完成予定日.Text)
        Dim pfrmCalender As New frmCalender
        ' The calendar writes the chosen date into 完成予定日 before it is validated.
        SetCalender(完成予定日, "yyyy/MM/dd", pfrmCalender)

        ' A blank date clears all three part boxes.
        If Trim(完成予定日.Text) = "" Then
            完成予定日_年.Text = ""
            完成予定日_月.Text = ""
            完成予定日_日.Text = ""
        ElseIf IsDate(完成予定日.Text) = False Then
            ' On an invalid date the part boxes keep their old values and focus returns to the
            ' date box.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            完成予定日.SelectAll()
            完成予定日.Focus()
        Else
            完成予定日_年.Text = Format(CDate(完成予定日.Text), "yyyy")
            完成予定日_月.Text = Format(CDate(完成予定日.Text), "MM")
            完成予定日_日.Text = Format(CDate(完成予定日.Text), "dd")
            完成予定日_年.Modified = True
            完成予定日_月.Modified = True
            完成予定日_日.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' The same three-part split, run when a typed completion date loses focus.
    ''' </summary>
    Private Sub 完成予定日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 完成予定日.LostFocus
        If Trim(完成予定日.Text) = "" Then
            完成予定日_年.Text = ""
            完成予定日_月.Text = ""
            完成予定日_日.Text = ""
        ElseIf IsDate(完成予定日.Text) = False Then
            ' Refocusing here holds the user in the box until the date parses or is cleared.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            完成予定日.SelectAll()
            完成予定日.Focus()
        Else
            完成予定日_年.Text = Format(CDate(完成予定日.Text), "yyyy")
            完成予定日_月.Text = Format(CDate(完成予定日.Text), "MM")
            完成予定日_日.Text = Format(CDate(完成予定日.Text), "dd")
            完成予定日_年.Modified = True
            完成予定日_月.Modified = True
            完成予定日_日.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Year-month picker for 外装年月, using the same "/01" validation and split as 築年.
    ''' </summary>
    Private Sub but外装年月_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but外装年月.Click
        Dim wDtm As String = CStr(外装年月.Text)
        Dim pfrmCalender As New frmCalender
        ' The calendar result lands in 外装年月 before the check.
        SetCalender(外装年月, "yyyy/MM", pfrmCalender)

        If Trim(外装年月.Text) = "" Then
            外装年月_年.Text = ""
            外装年月_月.Text = ""
        ElseIf IsDate(外装年月.Text & "/01") = False Then
            ' An invalid value leaves 外装年月_年 and 外装年月_月 unchanged.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            外装年月.SelectAll()
            外装年月.Focus()
        Else
            外装年月_年.Text = Format(CDate(外装年月.Text & "/01"), "yyyy")
            外装年月_月.Text = Format(CDate(外装年月.Text & "/01"), "MM")
            外装年月_年.Modified = True
            外装年月_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Typed-entry version of the 外装年月 split, run on focus loss.
    ''' </summary>
    Private Sub 外装年月_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 外装年月.LostFocus
        If Trim(外装年月.Text) = "" Then
            外装年月_年.Text = ""
            外装年月_月.Text = ""
        ElseIf IsDate(外装年月.Text & "/01") = False Then
            ' Returns focus to the box until the value is valid or blank.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            外装年月.SelectAll()
            外装年月.Focus()
        Else
            外装年月_年.Text = Format(CDate(外装年月.Text & "/01"), "yyyy")
            外装年月_月.Text = Format(CDate(外装年月.Text & "/01"), "MM")
            外装年月_年.Modified = True
            外装年月_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Year-month picker for 増改築年月; for example, "2018/11" becomes "2018/11/01" for the check and
    ''' splits into "2018" and "11".
    ''' </summary>
    Private Sub but増改築年月_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but増改築年月.Click
        Dim wDtm As String = CStr(増改築年月.Text)
        Dim pfrmCalender As New frmCalender
        ' The calendar writes the chosen value into 増改築年月 before it is validated.
        SetCalender(増改築年月, "yyyy/MM", pfrmCalender)

        If Trim(増改築年月.Text) = "" Then
            増改築年月_年.Text = ""
            増改築年月_月.Text = ""
        ElseIf IsDate(増改築年月.Text & "/01") = False Then
            ' On failure the split boxes keep their prior values.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            増改築年月.SelectAll()
            増改築年月.Focus()
        Else
            増改築年月_年.Text = Format(CDate(増改築年月.Text & "/01"), "yyyy")
            増改築年月_月.Text = Format(CDate(増改築年月.Text & "/01"), "MM")
            増改築年月_年.Modified = True
            増改築年月_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Typed-entry version of the 増改築年月 split, run on focus loss.
    ''' </summary>
    Private Sub 増改築年月_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 増改築年月.LostFocus
        If Trim(増改築年月.Text) = "" Then
            増改築年月_年.Text = ""
            増改築年月_月.Text = ""
        ElseIf IsDate(増改築年月.Text & "/01") = False Then
            ' Sends focus back until the value parses or is cleared.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            増改築年月.SelectAll()
            増改築年月.Focus()
        Else
            増改築年月_年.Text = Format(CDate(増改築年月.Text & "/01"), "yyyy")
            増改築年月_月.Text = Format(CDate(増改築年月.Text & "/01"), "MM")
            増改築年月_年.Modified = True
            増改築年月_月.Modified = True
        End If
    End Sub
    ''' <summary>
    ''' The walk, bus, stop-walk and car boxes of both route groups, plus 借地料, 建ぺい率 and 容積率, use
    ''' CheckNumKeyPress1; the distance, slope, road and private-road boxes use CheckNumKeyPress2.
    ''' </summary>
    Private Sub 徒歩１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 徒歩１.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    ''' <summary>
    ''' Each numeric box also passes itself to CheckNumLostFocus, which runs when focus leaves it.
    ''' </summary>
    Private Sub 徒歩１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 徒歩１.LostFocus
        CheckNumLostFocus(徒歩１)
    End Sub
    Private Sub バス１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バス１.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub バス１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バス１.LostFocus
        CheckNumLostFocus(バス１)
    End Sub
	Private Sub 停歩１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 停歩１.KeyPress
        CheckNumKeyPress1(e)
	End Sub
	Private Sub 停歩１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停歩１.LostFocus
        CheckNumLostFocus(停歩１)
	End Sub
	Private Sub 車１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 車１.KeyPress
        CheckNumKeyPress1(e)
	End Sub
	Private Sub 車１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 車１.LostFocus
        CheckNumLostFocus(車１)
	End Sub
	''' <summary>
	''' Distance uses the second key-press check, like the other length and area boxes below.
	''' </summary>
	Private Sub 距離１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 距離１.KeyPress
        CheckNumKeyPress2(e)
	End Sub
	Private Sub 距離１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 距離１.LostFocus
        CheckNumLostFocus(距離１)
    End Sub
    ''' <summary>
    ''' Group 2 access boxes use the same check pairing as group 1.
    ''' </summary>
    Private Sub 徒歩２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 徒歩２.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 徒歩２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 徒歩２.LostFocus
        CheckNumLostFocus(徒歩２)
    End Sub
    Private Sub バス２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バス２.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub バス２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バス２.LostFocus
        CheckNumLostFocus(バス２)
    End Sub
	Private Sub 停歩２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 停歩２.KeyPress
        CheckNumKeyPress1(e)
	End Sub
	Private Sub 停歩２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停歩２.LostFocus
        CheckNumLostFocus(停歩２)
	End Sub
	Private Sub 車２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 車２.KeyPress
        CheckNumKeyPress1(e)
	End Sub
	Private Sub 車２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 車２.LostFocus
        CheckNumLostFocus(車２)
	End Sub
    ''' <summary>
    ''' Distance in group 2 also uses CheckNumKeyPress2.
    ''' </summary>
    Private Sub 距離２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 距離２.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 距離２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 距離２.LostFocus
        CheckNumLostFocus(距離２)
    End Sub
    ''' <summary>
    ''' The slope box and the road width, frontage and height boxes that follow all use
    ''' CheckNumKeyPress2 and CheckNumLostFocus.
    ''' </summary>
    Private Sub 地勢_傾斜地_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 地勢_傾斜地.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 地勢_傾斜地_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 地勢_傾斜地.LostFocus
        CheckNumLostFocus(地勢_傾斜地)
    End Sub
    Private Sub 接道幅員１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道幅員１.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道幅員１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道幅員１.LostFocus
        CheckNumLostFocus(接道幅員１)
    End Sub
    Private Sub 接道接面幅１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道接面幅１.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道接面幅１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道接面幅１.LostFocus
        CheckNumLostFocus(接道接面幅１)
    End Sub
    Private Sub 接道高低１_ｍ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道高低１_ｍ.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道高低１_ｍ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道高低１_ｍ.LostFocus
        CheckNumLostFocus(接道高低１_ｍ)
    End Sub
    Private Sub 接道幅員２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道幅員２.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道幅員２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道幅員２.LostFocus
        CheckNumLostFocus(接道幅員２)
    End Sub
    Private Sub 接道接面幅２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道接面幅２.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道接面幅２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道接面幅２.LostFocus
        CheckNumLostFocus(接道接面幅２)
    End Sub
    Private Sub 接道高低２_ｍ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道高低２_ｍ.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 接道高低２_ｍ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道高低２_ｍ.LostFocus
        CheckNumLostFocus(接道高低２_ｍ)
    End Sub
    ''' <summary>
    ''' The private-road area in m2 and in 坪 are two separate boxes, each checked on its own;
    ''' nothing here converts one into the other.
    ''' </summary>
    Private Sub 私道面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 私道面積_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 私道面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 私道面積_ｍ2.LostFocus
        CheckNumLostFocus(私道面積_ｍ2)
    End Sub
    Private Sub 私道面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 私道面積_坪.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 私道面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 私道面積_坪.LostFocus
        CheckNumLostFocus(私道面積_坪)
    End Sub
    ''' <summary>
    ''' Land-rent uses the first key-press check, like the access-time boxes.
    ''' </summary>
    Private Sub 借地料_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 借地料.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 借地料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 借地料.LostFocus
        CheckNumLostFocus(借地料)
    End Sub
    ''' <summary>
    ''' The building-coverage ratio also uses CheckNumKeyPress1.
    ''' </summary>
    Private Sub 建ぺい率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建ぺい率.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 建ぺい率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建ぺい率.LostFocus
        CheckNumLostFocus(建ぺい率)
    End Sub
    ''' <summary>
    ''' The floor-area ratio uses CheckNumKeyPress1 on key press.
    ''' </summary>
    Private Sub 容積率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 容積率.KeyPress
        CheckNumKeyPress1(e)
    End Sub
#End Region

End Class
