' Handles input on this form for the two nearest-station groups, the 物件種目 list, the 築年 year/month
' split and the numeric fields. The station button opens frmStation as a modal dialog, seeds it
' from the group-2 fields and copies the choice back into them. Each clear button empties a whole
' group of ten access fields. After a calendar pick or on leaving the field, 築年 is checked and
' split into 築年_年 and 築年_月. Each numeric field has a KeyPress handler that passes the event to
' CheckNumKeyPress1 or CheckNumKeyPress2, and a LostFocus handler that passes the control itself
' to CheckNumLostFocus.
Partial Public Class frmChintaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region "   ComKenInputChechクラスに移行"
    '''<summary>沿線２検索ボタン</summary>
    Private Sub but沿線２_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線２.Click
        ' A new dialog is created on each click and disposed at the end, so nothing carries over
        ' between clicks except what is copied through its properties.
        Dim objfrmStation As New frmStation
        ' strEki stays empty only when the dialog reports 指定なし, so that choice shows no " 駅"
        ' suffix in 最寄駅２; any other station value adds it.
        Dim strEki As String = ""

        '格納処理
        If Trim(沿線２.Text) <> "" Then
            ' The dialog is seeded only when a line is already entered; with a blank 沿線２, none of
            ' the three properties is set before it opens.
            objfrmStation.p_Ken = 沿線都道府県２.Text
            objfrmStation.p_Line = 沿線２.Text
            objfrmStation.p_SetStation = 駅２.Text
        End If

        objfrmStation.ShowDialog(Me)

        '駅の存在
        If objfrmStation.p_SetStation <> "指定なし" Then strEki = " 駅"

        '路線名
        If objfrmStation.p_Line <> "" Then

            沿線都道府県２.Text = objfrmStation.p_Ken
            沿線２.Text = objfrmStation.p_Line
            駅２.Text = objfrmStation.p_SetStation
            最寄駅２.Text = "" & objfrmStation.p_Line & "　" & 駅２.Text & strEki
            '更新フラグを立てる
            沿線都道府県２.Modified = True
            沿線２.Modified = True
            駅２.Modified = True
            最寄駅２.Modified = True
        End If

        ' Dispose comes only after every property has been read back, since the values are taken
        ' from this dialog object.
        objfrmStation.Dispose()

    End Sub

    ''' <summary>
    ''' Empties all ten access fields of group 1 and raises each Modified flag, so the emptied
    ''' values count as edits rather than untouched fields.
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

        '更新フラグを立てる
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
    ''' Mirrors the group-1 clear for the group-2 controls; the two lists of ten fields must be kept
    ''' in step when a field is added.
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
        '更新フラグを立てる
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

    Private Sub 物件種別_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 物件種別.SelectedIndexChanged
        Dim objCom As New jp.co.act.form.ComSetComb
        ' Only the three texts below change the list; any other 物件種別 text leaves 物件種目 and its
        ' style as they were.
        Select Case 物件種別.Text
            Case "居住用"
                ' 居住用 and 事業用 fill the list from different shared setters, and both set
                ' DropDownList, so only listed items can be chosen.
                jp.co.act.form.ComSetComb.Set物件種目1(物件種目)
                物件種目.DropDownStyle = ComboBoxStyle.DropDownList
            Case "事業用"
                jp.co.act.form.ComSetComb.Set物件種目2(物件種目)
                物件種目.DropDownStyle = ComboBoxStyle.DropDownList
            Case "その他"
                ' For その他 the style is DropDown, so the user may also type a value that is not in
                ' the list.
                jp.co.act.form.ComSetComb.Set物件種目3(物件種目)
                物件種目.DropDownStyle = ComboBoxStyle.DropDown
        End Select

    End Sub
    ''' <summary>
    ''' Opens the calendar in yyyy/MM form and then runs the same blank, validate and split steps as
    ''' 築年_LostFocus; the two must be changed together.
    ''' </summary>
    Private Sub but築年_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but築年.Click
        Dim now As String = 築年.Text

        Dim frmCal As New frmCalender
        ' The checks below read 築年.Text after SetCalender returns, so they see whatever the
        ' calendar left in the field.
        SetCalender(築年, "yyyy/MM", frmCal)

        ' A blank entry clears year and month but leaves their Modified flags unset, unlike the
        ' valid path below.
        If Trim(築年.Text) = "" Then    'NO20NO(8)
            築年_年.Text = ""
            築年_月.Text = ""
        Else
            ' Appending /01 turns a year/month entry into a full date for IsDate. For example,
            ' 2005/3 becomes 2005/3/01, which is valid and splits into 2005 and 03 below.
            If Not IsDate(築年.Text & "/01") Then
                ' Style 48 shows the exclamation icon. The field is then selected and refocused,
                ' and 築年_年 and 築年_月 keep their previous values.
                MsgBox("入力が正しくありません。", 48)
                築年.SelectAll()
                築年.Focus()
                Exit Sub
            End If

            築年_年.Text = Format(CDate(築年.Text & "/01"), "yyyy")
            築年_月.Text = Format(CDate(築年.Text & "/01"), "MM")
            築年_年.Modified = True
            築年_月.Modified = True

        End If
    End Sub

    ''' <summary>
    ''' Applies the same split whenever 築年 loses focus, so typed entries are handled as well as
    ''' calendar picks.
    ''' </summary>
    Private Sub 築年_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 築年.LostFocus
        If Trim(築年.Text) = "" Then    'NO20NO(8)
            築年_年.Text = ""
            築年_月.Text = ""
        Else
            If Not IsDate(築年.Text & "/01") Then
                MsgBox("入力が正しくありません。", 48)
                築年.SelectAll()
                築年.Focus()
                ' Focus was just called from inside LostFocus to send the user back. Returning
                ' here skips the split, so an invalid entry never reaches 築年_年 or 築年_月.
                Exit Sub
            End If

            築年_年.Text = Format(CDate(築年.Text & "/01"), "yyyy")
            築年_月.Text = Format(CDate(築年.Text & "/01"), "MM")
            築年_年.Modified = True
            築年_月.Modified = True
        End If

    End Sub

    '建物設備関連    ******************************************************
    Private Sub 階建_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 階建.KeyPress
        'チェックキーイベント
        Me.CheckNumKeyPress1(e)
    End Sub

    ''' <summary>
    ''' CheckNumLostFocus takes the control, not the event args, so a copied handler must pass its
    ''' own field or it will check the wrong one.
    ''' </summary>
    Private Sub 階建_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 階建.LostFocus
        Me.CheckNumLostFocus(階建)
    End Sub

    ''' <summary>
    ''' The below-ground floor count uses the same CheckNumKeyPress1 filter as 階建.
    ''' </summary>
    Private Sub 階建_地下_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 階建_地下.KeyPress
        'チェックキーイベント
        Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 階建_地下_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 階建_地下.LostFocus
        Me.CheckNumLostFocus(階建_地下)
    End Sub

    '徒歩１キーイベント
    Private Sub 徒歩１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 徒歩１.KeyPress
        ' 徒歩１, バス１, 停歩１ and 車１ use CheckNumKeyPress1; in this group, only 距離１ uses
        ' CheckNumKeyPress2.
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 徒歩１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 徒歩１.LostFocus
        Me.CheckNumLostFocus(徒歩１)
    End Sub

    Private Sub バス１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バス１.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub バス１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バス１.LostFocus
        Me.CheckNumLostFocus(バス１)
    End Sub
    Private Sub 停歩１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 停歩１.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 停歩１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停歩１.LostFocus
        Me.CheckNumLostFocus(停歩１)
    End Sub
    Private Sub 車１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 車１.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 車１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 車１.LostFocus
        Me.CheckNumLostFocus(車１)
    End Sub
    Private Sub 距離１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 距離１.KeyPress
        ' 距離１ uses CheckNumKeyPress2, the variant the road-width handlers below call for decimal
        ' input, so distances can carry a fraction.
        Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 距離１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 距離１.LostFocus
        Me.CheckNumLostFocus(距離１)
    End Sub

    '徒歩２キーイベント
    Private Sub 徒歩２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 徒歩２.KeyPress
        ' The group-2 handlers mirror group 1 field for field; a change to one group's key filter
        ' should be made in the other.
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 徒歩２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 徒歩２.LostFocus
        Me.CheckNumLostFocus(徒歩２)
    End Sub

    Private Sub バス２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バス２.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub バス２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バス２.LostFocus
        Me.CheckNumLostFocus(バス２)
    End Sub
    Private Sub 停歩２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 停歩２.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 停歩２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停歩２.LostFocus
        Me.CheckNumLostFocus(停歩２)
    End Sub
    Private Sub 車２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 車２.KeyPress
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 車２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 車２.LostFocus
        Me.CheckNumLostFocus(車２)
    End Sub
    Private Sub 距離２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 距離２.KeyPress
        ' As in group 1, 距離２ is the only group-2 access field on the decimal-allowing filter.
        Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 距離２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 距離２.LostFocus
        Me.CheckNumLostFocus(距離２)
    End Sub

    Private Sub 駐車台数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 駐車台数.KeyPress
        ' 駐車台数 uses CheckNumKeyPress1, the same filter as 階建 and the time fields.
        Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 駐車台数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 駐車台数.LostFocus
        Me.CheckNumLostFocus(駐車台数)
    End Sub

    '接道関連   *******************************************
    Private Sub 接道幅員１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道幅員１.KeyPress
        '小数点可入力キーイベントを呼ぶ
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 接道幅員１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道幅員１.LostFocus
        '小数点対応LostFocusチェックを呼ぶ
        Me.CheckNumLostFocus(接道幅員１)
    End Sub
    '接道関連   *******************************************
    Private Sub 接道接面幅１_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道接面幅１.KeyPress
        '小数点可入力キーイベントを呼ぶ
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 接道接面幅１_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道接面幅１.LostFocus
        '小数点対応LostFocusチェックを呼ぶ
        Me.CheckNumLostFocus(接道接面幅１)
    End Sub

    '接道関連   *******************************************
    Private Sub 接道幅員２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道幅員２.KeyPress
        '小数点可入力キーイベントを呼ぶ
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 接道幅員２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道幅員２.LostFocus
        '小数点対応LostFocusチェックを呼ぶ
        Me.CheckNumLostFocus(接道幅員２)
    End Sub
    '接道関連   *******************************************
    Private Sub 接道接面幅２_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 接道接面幅２.KeyPress
        '小数点可入力キーイベントを呼ぶ
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 接道接面幅２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 接道接面幅２.LostFocus
        '小数点対応LostFocusチェックを呼ぶ
        Me.CheckNumLostFocus(接道接面幅２)
    End Sub

    ''' <summary>
    ''' The land, private-road and building area fields all use the decimal-allowing key check, with
    ''' CheckNumLostFocus on leave.
    ''' </summary>
    Private Sub 土地面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 土地面積_ｍ2.KeyPress
        ' Each area field gets the key filter on typing and CheckNumLostFocus on leaving.
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 土地面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 土地面積_ｍ2.LostFocus
        Me.CheckNumLostFocus(土地面積_ｍ2)
    End Sub

    Private Sub 土地面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 土地面積_坪.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    ''' <summary>
    ''' The ｍ2 and 坪 fields of each area are checked independently; nothing here converts one unit
    ''' into the other.
    ''' </summary>
    Private Sub 土地面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 土地面積_坪.LostFocus
        Me.CheckNumLostFocus(土地面積_坪)
    End Sub

    Private Sub 建物面積１_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積１_ｍ2.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 建物面積１_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積１_ｍ2.LostFocus
        Me.CheckNumLostFocus(建物面積１_ｍ2)
    End Sub

    Private Sub 建物面積１_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積１_坪.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 建物面積１_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積１_坪.LostFocus
        Me.CheckNumLostFocus(建物面積１_坪)
    End Sub

    Private Sub 建物面積２_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積２_ｍ2.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 建物面積２_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積２_ｍ2.LostFocus
        Me.CheckNumLostFocus(建物面積２_ｍ2)
    End Sub

    Private Sub 建物面積２_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積２_坪.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 建物面積２_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積２_坪.LostFocus
        Me.CheckNumLostFocus(建物面積２_坪)
    End Sub

    Private Sub 私道面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 私道面積_ｍ2.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 私道面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 私道面積_ｍ2.LostFocus
        Me.CheckNumLostFocus(私道面積_ｍ2)
    End Sub

    Private Sub 私道面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 私道面積_坪.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 私道面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 私道面積_坪.LostFocus
        Me.CheckNumLostFocus(私道面積_坪)
    End Sub

    ''' <summary>
    ''' 建ぺい率 and 容積率 also use CheckNumKeyPress2, so ratio values may carry a decimal part like the
    ''' areas.
    ''' </summary>
    Private Sub 建ぺい率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建ぺい率.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 建ぺい率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建ぺい率.LostFocus
        Me.CheckNumLostFocus(建ぺい率)
    End Sub

    Private Sub 容積率_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 容積率.KeyPress
        Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 容積率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 容積率.LostFocus
        ' Like every LostFocus handler here, this one passes its own control to the shared check.
        Me.CheckNumLostFocus(容積率)
    End Sub
#End Region
End Class
