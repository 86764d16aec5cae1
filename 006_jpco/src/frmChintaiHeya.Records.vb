Imports jp.co.act.common
Imports System.Data.Odbc

Partial Public Class frmChintaiHeya
    Inherits jp.co.act.form.ComDataAdd

    ''' <summary>
    ''' Load runs in a fixed order: it collects the form's controls, fills the combos, and reads the
    ''' row through one connection that is closed right after SetData. It then sets the buttons by
    ''' mode. frmChintaiTatemono's butNew_Click and butHeya_Click set p_UpdMode, p_UpdDateWhere and,
    ''' for a new room, the key boxes before calling ShowDialog, so those values are already in
    ''' place when this runs.
    ''' </summary>
    Private Sub frmChintaiHeya_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        jp.co.act.form.COM_DEBUG.PutLog("frmChintaiHeya_Load:GetFormOject_000：")
        '画面内のｵﾌﾞｼﾞｪｸﾄをp_ChildControlsに格納する
        Call Me.GetFormOject(Me, Me.tabIchiran, 1)
        Me.tabIchiran.SelectedIndex = 0
        jp.co.act.form.COM_DEBUG.PutLog("frmChintaiHeya_Load:GetFormOject_999：")
        ' コンボボックスのセット関数をコール
        Call Me.SetCombo()
        Dim objDB As New COM_DB(dbConnSring)
        Dim intAddMode As Integer
        Dim str物件コード As String
        ' 更新モードが新規登録以外だったら登録データを表示
        If p_UpdMode <> "INSERT" Then
            intAddMode = 0
        Else
            intAddMode = 1
        End If
        '登録データを表示
        str物件コード = Me.SetData(intAddMode, p_TblName, p_UpdDateWhere, objDB.CONN)
        ' A non-empty result is only shown as a warning. Load still goes on, closes the connection
        ' and sets the buttons.
        If str物件コード <> "" Then
            MsgBox(str物件コード, MsgBoxStyle.Exclamation)
        End If
        objDB.DisConnect()
        ' Only a loaded row has separate year and month values to join into the 引渡時期 and 契約期間
        ' display boxes.
        If intAddMode = 0 Then
            SetSpecialField()
            Me.butUpdate.Text = "更新"
        Else
            ' ボタンの使用制限-----
            Me.物件コード.Modified = False
            ' A new room has no saved row yet, so Delete and Copy stay off until butUpdate_Click
            ' inserts it and turns them back on.
            Me.枝番.Modified = False
            Me.butDelete.Enabled = False
            Me.butCopy.Enabled = False
            Me.butUpdate.Text = "新規登録"
        End If
        ' p_AddMode starts at 0 on every load, and butUpdate_Click sets it to 1 after a successful
        ' insert. After ShowDialog returns, frmChintaiTatemono reads it and clears its own 枝番 when
        ' it is 1.
        p_AddMode = 0
        ' p_Form is hidden only when one has been set.
        If IsNothing(p_Form) = False Then
            p_Form.Visible = False
        End If
        Me.tabIchiran.SelectedIndex = 0
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#Region " Data表示関連サブルーチン群 "
    ''' <summary>
    ''' Joins the stored year and month parts into the single display boxes. The day "/01" is added
    ''' only so IsDate can check the pair, and the box shows just year/month. A pair such as month
    ''' 13 fails the check, and the box keeps whatever SetData put there.
    ''' </summary>
    Private Sub SetSpecialField()
        '------------------------------------------------------------------------------------------------
        '   Data表示時個別設定フォーム更新
        '------------------------------------------------------------------------------------------------

        If IsDate(Me.引渡時期_年.Text & "/" & Me.引渡時期_月.Text & "/01") = True Then
            Me.引渡時期.Text = Me.引渡時期_年.Text & "/" & Me.引渡時期_月.Text
        End If
        If IsDate(Me.契約期間_年.Text & "/" & Me.契約期間_月.Text & "/01") = True Then
            Me.契約期間.Text = Me.契約期間_年.Text & "/" & Me.契約期間_月.Text
        End If

    End Sub
#End Region
#Region " ユーザーサブルーチン群 "
    ''' <summary>
    ''' Asks for confirmation, builds an UPDATE or INSERT for p_TblName and runs it on a fresh
    ''' connection. After a successful insert it switches the form into update mode on the new row,
    ''' so a second click updates that row instead of inserting it again.
    ''' </summary>
    Private Sub butUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpdate.Click
        '------------------------------------------------------------------------------------------------
        '   更新ボタン押下
        '------------------------------------------------------------------------------------------------
        Dim msg As String
        Dim upd_str As String = ""
        Dim ins_str1 As String = ""
        Dim ins_str2 As String = ""
        Dim ins_where As String = ""
        Dim sql As String
        Dim objDB As COM_DB
        Dim now_mode As String = ""
        Dim intMes As Integer

        '   更新の場合メッセージ表示
        If p_UpdMode <> "INSERT" Then
            now_mode = "更新"
        Else
            now_mode = "新規登録"
        End If
        msg = now_mode & "してよろしいですか？"
        ' Cancel leaves before the cursor changes or any connection opens, so there is nothing to
        ' undo.
        If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' 更新時の処理
        If p_UpdMode <> "INSERT" Then
            ' The UPDATE has no filter other than p_UpdDateWhere, so that string must hold the
            ' current row's key condition.
            Call SetUpDateSQL(upd_str)
            sql = "UPDATE " & p_TblName & " SET " & upd_str & " WHERE " & p_UpdDateWhere
        Else
            '新規登録
            Call SetInsertSQL(ins_str1, ins_str2, ins_where)
            ' SetInsertSQL is given three strings: the column list, the value list, and ins_where.
            ' ins_where is kept as the new row's key filter for later updates.
            sql = "INSERT INTO  " & p_TblName & " (" & ins_str1 & ") VALUES (" & ins_str2 & ")"
        End If
        ' The connection is opened only after the SQL is built, and both result paths reach
        ' DisConnect below.
        objDB = New COM_DB(dbConnSring)
        ' An empty return is treated as success. Any other text is shown as the failure message
        ' with the exclamation icon.
        msg = UpDateData(sql, objDB.CONN)
        If msg = "" Then
            msg = now_mode & "しました。"
            ' Only a successful insert changes the mode. A failed insert stays in INSERT mode, so
            ' clicking again retries the insert.
            If p_UpdMode = "INSERT" Then
                ' モードを更新に変更する
                p_UpdDateWhere = ins_where
                ' ボタンの使用制限解除
                Me.butDelete.Enabled = True
                Me.butCopy.Enabled = True
                Me.物件コード.Modified = False
                Me.枝番.Modified = False
                p_UpdMode = "UPDATE"
                Me.butUpdate.Text = "更新"
                p_AddMode = 1
            End If
            ' 64 is the information icon and 48 the exclamation icon. The same codes are used in
            ' butDelete_Click.
            intMes = 64
        Else
            intMes = 48
        End If
        objDB.DisConnect()
        MsgBox(msg, intMes)
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares a copy without writing anything. It takes the next 枝番 for the shown 物件コード, clears
    ''' the update filter and switches to INSERT, while every other field keeps its shown value. The
    ''' copy is saved only when butUpdate_Click runs the INSERT.
    ''' </summary>
    Private Sub butCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCopy.Click
        '------------------------------------------------------------------------------------------------
        '   複写ボタン押下
        '------------------------------------------------------------------------------------------------
        Dim msg As String
        Dim intBANGO As Integer
        Dim objDB As COM_DB

        msg = "表示中の" & p_ModeSyu & "を複写作成してよろしいですか？"
        If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        objDB = New COM_DB(dbConnSring)
        ' The code is trimmed before the lookup. intBANGO receives the new branch number that is
        ' written to 枝番 below.
        msg = Me.GetNewEdaBan(p_TblName, Trim(Me.物件コード.Text), objDB.CONN, intBANGO)
        ' On failure the connection is closed and the form keeps its row, key and update mode.
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
            objDB.DisConnect()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' The connection is needed only for the number lookup, so it is closed before the form
        ' switches to insert mode.
        objDB.DisConnect()
        ' 複写の場合
        Me.枝番.Text = intBANGO
        ' モードを新規登録に変更する
        p_UpdDateWhere = ""
        ' ボタンの使用制限-----
        Me.butDelete.Enabled = False
        ' As in insert-mode load, Delete and Copy stay off until the copy has been registered.
        Me.butCopy.Enabled = False
        Me.butUpdate.Text = "新規登録"
        ' From here, butUpdate_Click builds an INSERT using 物件コード with the new 枝番.
        p_UpdMode = "INSERT"
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes only the shown room from p_TblName, using the filter from MakeDeleteSql, and closes
    ''' the form on success. frmChintaiTatemono reloads its grid after ShowDialog returns, so the
    ''' removed room disappears there.
    ''' </summary>
    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        '------------------------------------------------------------------------------------------------
        '   削除ボタン押下
        '------------------------------------------------------------------------------------------------
        Dim msg As String
        Dim sql As String
        Dim where As String
        Dim objDB As COM_DB
        Dim intMes As Integer

        msg = "表示中の" & p_ModeSyu & "を削除してよろしいですか？"
        If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        objDB = New COM_DB(dbConnSring)
        ' The WHERE text comes entirely from MakeDeleteSql, and the DELETE has no other condition.
        Call MakeDeleteSql(where)
        sql = "DELETE FROM " & p_TblName & " WHERE " & where
        msg = UpDateData(sql, objDB.CONN)
        If msg = "" Then
            msg = "削除しました。"
            intMes = 64
        Else
            intMes = 48
        End If
        objDB.DisConnect()
        MsgBox(msg, intMes)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The form closes only after a successful delete. On failure it stays open with the row
        ' still shown.
        If intMes = 64 Then Me.Close()
    End Sub

    ''' <summary>
    ''' Closing leaves p_AddMode as it is, so a room inserted earlier in this session is still
    ''' reported to the caller.
    ''' </summary>
    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        '------------------------------------------------------------------------------------------------
        '   閉じるボタン押下
        '------------------------------------------------------------------------------------------------
        Me.Close()
    End Sub
#End Region

#Region " コンボボックスセットサブルーチン群 "

    ''' <summary>
    ''' Load calls this before SetData. Each combo is filled through a shared ComSetComb method that
    ''' matches its field. The fee unit boxes use Set単位1, except 敷引_単位, which uses Set単位3, and
    ''' 償却金_単位, which uses Set単位2.
    ''' </summary>
    Private Sub SetCombo()
        '------------------------------------------------------------------------------------------------
        '   コンボボックスセット処理
        '------------------------------------------------------------------------------------------------
        Dim ComSetCom As New jp.co.act.form.ComSetComb

        Call jp.co.act.form.ComSetComb.Set単位1(権利金_単位)
        Call jp.co.act.form.ComSetComb.Set単位1(礼金_単位)
        Call jp.co.act.form.ComSetComb.Set単位1(保証金_単位)
        Call jp.co.act.form.ComSetComb.Set単位1(敷金_単位)
        Call jp.co.act.form.ComSetComb.Set単位3(敷引_単位)
        Call jp.co.act.form.ComSetComb.Set単位2(償却金_単位)
        Call jp.co.act.form.ComSetComb.Set単位1(更新料_単位)
        Call jp.co.act.form.ComSetComb.Set単位1(仲介料_単位)
        Call jp.co.act.form.ComSetComb.Set借地権種類(借地権種類)
        Call jp.co.act.form.ComSetComb.Set間取(間取)
        Call jp.co.act.form.ComSetComb.Set取引態様2(Me.提供会社取引態様)
        Call jp.co.act.form.ComSetComb.Set取引態様2(Me.取引態様)
        Call jp.co.act.form.ComSetComb.Set提供会社手数料2(Me.提供会社手数料)
        Call jp.co.act.form.ComSetComb.Set引渡条件2(Me.引渡条件)
        Call jp.co.act.form.ComSetComb.Set旬(Me.引渡時期_旬)
        Call jp.co.act.form.ComSetComb.Set現況(Me.現況)
    End Sub
#End Region

#Region " 日付スピンボタンクリックイベント "
    ''' <summary>
    ''' SetCalender shows the calendar and writes the chosen date as "yyyy/MM/dd". On cancel the box
    ''' keeps its text. Modified is set afterwards whichever way the dialog closed.
    ''' </summary>
    Private Sub but物件公開日_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but物件公開日.Click
        Dim frm As New frmCalender
        Call Me.SetCalender(物件公開日, "yyyy/MM/dd", frm)
        物件公開日.Modified = True
    End Sub
    ''' <summary>
    ''' An empty box is allowed. Text that is not a date raises a message, and focus returns with
    ''' the text selected. The value itself is never changed here.
    ''' </summary>
    Private Sub 物件公開日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 物件公開日.LostFocus
        If Trim(物件公開日.Text) <> "" Then
            If IsDate(物件公開日.Text) = False Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                物件公開日.SelectAll()
                物件公開日.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The calendar gives "yyyy/MM", which is split into the 年 and 月 boxes that hold the stored
    ''' values. A month typed as 3 comes back as 03, because Format uses "MM" on the date built with
    ''' "/01". An empty box clears both parts.
    ''' </summary>
    Private Sub but引渡時期_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but引渡時期.Click
        Dim frm As New frmCalender
        Call Me.SetCalender(引渡時期, "yyyy/MM", frm)
        If Trim(引渡時期.Text) = "" Then
            引渡時期_年.Text = ""
            引渡時期_月.Text = ""

        Else
            ' The "/01" day makes a year/month string checkable. A value like month 13 fails, and
            ' the parts keep their old values.
            If IsDate(引渡時期.Text & "/01") = False Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                引渡時期.SelectAll()
                引渡時期.Focus()
            Else
                引渡時期_年.Text = Format(CDate(引渡時期.Text & "/01"), "yyyy")
                引渡時期_月.Text = Format(CDate(引渡時期.Text & "/01"), "MM")
                引渡時期_年.Modified = True
                引渡時期_月.Modified = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed input is split the same way as a date picked from the calendar, so the 年 and 月 boxes
    ''' follow 引渡時期 however it was entered.
    ''' </summary>
    Private Sub 引渡時期_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 引渡時期.LostFocus
        If Trim(引渡時期.Text) = "" Then
            引渡時期_年.Text = ""
            引渡時期_月.Text = ""

        Else
            If IsDate(引渡時期.Text & "/01") = False Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                引渡時期.SelectAll()
                引渡時期.Focus()
            Else
                引渡時期_年.Text = Format(CDate(引渡時期.Text & "/01"), "yyyy")
                引渡時期_月.Text = Format(CDate(引渡時期.Text & "/01"), "MM")
                引渡時期_年.Modified = True
                引渡時期_月.Modified = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same split as for 引渡時期, applied to the 契約期間 pair. Only the box and its two part boxes
    ''' differ.
    ''' </summary>
    Private Sub but契約期間_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmCalender
        Call Me.SetCalender(契約期間, "yyyy/MM", frm)
        If Trim(契約期間.Text) = "" Then
            契約期間_年.Text = ""
            契約期間_月.Text = ""

        Else
            If IsDate(契約期間.Text & "/01") = False Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                契約期間.SelectAll()
                契約期間.Focus()
            Else
                契約期間_年.Text = Format(CDate(契約期間.Text & "/01"), "yyyy")
                契約期間_月.Text = Format(CDate(契約期間.Text & "/01"), "MM")
                契約期間_年.Modified = True
                契約期間_月.Modified = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps 契約期間_年 and 契約期間_月 in step with text typed into 契約期間, with the same empty and invalid
    ''' cases as 引渡時期.
    ''' </summary>
    Private Sub 契約期間_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 契約期間.LostFocus
        If Trim(契約期間.Text) = "" Then
            契約期間_年.Text = ""
            契約期間_月.Text = ""

        Else
            If IsDate(契約期間.Text & "/01") = False Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                契約期間.SelectAll()
                契約期間.Focus()
            Else
                契約期間_年.Text = Format(CDate(契約期間.Text & "/01"), "yyyy")
                契約期間_月.Text = Format(CDate(契約期間.Text & "/01"), "MM")
                契約期間_年.Modified = True
                契約期間_月.Modified = True
            End If
        End If
    End Sub
#End Region
#Region " 賃料_KeyPressイベント "
    ''' <summary>
    ''' 賃料, 共益費, 管理費, 駐車場料金, 火災保険料期間_年, 火災保険料, 部屋の階 and 間取部屋数 filter keys with CheckNumKeyPress1.
    ''' Every other numeric box in this file uses CheckNumKeyPress2.
    ''' </summary>
    Private Sub 賃料_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 賃料.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    ''' <summary>
    ''' The LostFocus check is given the control itself, so CheckNumLostFocus can read and reset
    ''' that box.
    ''' </summary>
    Private Sub 賃料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 賃料.LostFocus
        '賃料、共益費、管理費
        Call Me.CheckNumLostFocus(賃料)
    End Sub
#End Region

#Region " 共益費_KeyPressイベント "
    Private Sub 共益費_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 共益費.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 共益費_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 共益費.LostFocus
        '賃料、共益費、管理費
        Call Me.CheckNumLostFocus(共益費)
    End Sub
#End Region

#Region " 管理費_KeyPressイベント "
    Private Sub 管理費_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 管理費.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 管理費_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 管理費.LostFocus
        '賃料、共益費、管理費
        Call Me.CheckNumLostFocus(管理費)
    End Sub
#End Region
#Region " 権利金_LostFocusイベント "
    ''' <summary>
    ''' The fee amounts from 権利金 through 償却金 use CheckNumKeyPress2. Each has a matching 単位 combo
    ''' filled in SetCombo.
    ''' </summary>
    Private Sub 権利金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 権利金.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 権利金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 権利金.LostFocus
        Call Me.CheckNumLostFocus(権利金)
    End Sub
#End Region

#Region " 礼金_LostFocusイベント "
    Private Sub 礼金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 礼金.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 礼金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 礼金.LostFocus
        Call Me.CheckNumLostFocus(礼金)
    End Sub
#End Region

#Region " 保証金_LostFocusイベント "
    Private Sub 保証金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 保証金.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 保証金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保証金.LostFocus
        Call Me.CheckNumLostFocus(保証金)
    End Sub
#End Region

#Region " 敷金_LostFocusイベント "
    Private Sub 敷金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 敷金.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 敷金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 敷金.LostFocus

        Call Me.CheckNumLostFocus(敷金)
    End Sub
#End Region

#Region " 更新料_LostFocusイベント "
    Private Sub 更新料_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 更新料.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 更新料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 更新料.LostFocus

        Call Me.CheckNumLostFocus(更新料)
    End Sub
#End Region

#Region " 仲介料_LostFocusイベント "
    Private Sub 仲介料_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 仲介料.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 仲介料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 仲介料.LostFocus

        Call Me.CheckNumLostFocus(仲介料)
    End Sub
#End Region

#Region " 敷引_LostFocusイベント "
    Private Sub 敷引_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 敷引.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 敷引_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 敷引.LostFocus

        Call Me.CheckNumLostFocus(敷引)
    End Sub
#End Region

#Region " 償却金_LostFocusイベント "
    Private Sub 償却金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 償却金.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 償却金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 償却金.LostFocus

        Call Me.CheckNumLostFocus(償却金)
    End Sub
#End Region

#Region " 駐車場料金_LostFocusイベント "
    ''' <summary>
    ''' 駐車場料金 is a fee, but it uses CheckNumKeyPress1 like 賃料, not the CheckNumKeyPress2 used by the
    ''' other fees.
    ''' </summary>
    Private Sub 駐車場料金_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 駐車場料金.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 駐車場料金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 駐車場料金.LostFocus
        Call Me.CheckNumLostFocus(駐車場料金)
    End Sub
#End Region

#Region " 火災保険料期間_年_LostFocusイベント "
    ''' <summary>
    ''' The insurance period and premium both use CheckNumKeyPress1.
    ''' </summary>
    Private Sub 火災保険料期間_年_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 火災保険料期間_年.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 火災保険料期間_年_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 火災保険料期間_年.LostFocus
        Call Me.CheckNumLostFocus(火災保険料期間_年)
    End Sub
#End Region

#Region " 火災保険料_LostFocusイベント "
    Private Sub 火災保険料_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 火災保険料.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 火災保険料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 火災保険料.LostFocus
        Call Me.CheckNumLostFocus(火災保険料)
    End Sub
#End Region

#Region " 部屋の階_LostFocusイベント "
    ''' <summary>
    ''' The floor and room-count boxes use the CheckNumKeyPress1 filter.
    ''' </summary>
    Private Sub 部屋の階_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 部屋の階.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 部屋の階_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 部屋の階.LostFocus
        Call Me.CheckNumLostFocus(部屋の階)
    End Sub
#End Region

#Region " 間取部屋数_LostFocusイベント "
    Private Sub 間取部屋数_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 間取部屋数.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub
    Private Sub 間取部屋数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 間取部屋数.LostFocus
        Call Me.CheckNumLostFocus(間取部屋数)
    End Sub
#End Region

#Region " ck_LostFocusイベント "
    ''' <summary>
    ''' Both floor-area boxes, square metres and 坪, use CheckNumKeyPress2, as do the other area
    ''' boxes below.
    ''' </summary>
    Private Sub 建物専有面積_ｍ2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物専有面積_ｍ2.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 建物専有面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物専有面積_ｍ2.LostFocus
        Call Me.CheckNumLostFocus(建物専有面積_ｍ2)
    End Sub
#End Region

#Region " cj_LostFocusイベント "
    Private Sub 建物専有面積_坪_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物専有面積_坪.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 建物専有面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物専有面積_坪.LostFocus
        Call Me.CheckNumLostFocus(建物専有面積_坪)
    End Sub
#End Region

#Region " 坪単価_LostFocusイベント "
    Private Sub 坪単価_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 坪単価.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 坪単価_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 坪単価.LostFocus
        Call Me.CheckNumLostFocus(坪単価)
    End Sub
#End Region

#Region " バルコニー面積_LostFocusイベント "
    Private Sub バルコニー面積_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バルコニー面積.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub バルコニー面積_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バルコニー面積.LostFocus
        Call Me.CheckNumLostFocus(バルコニー面積)
    End Sub
#End Region

#Region " ベランダ面積_LostFocusイベント "
    Private Sub ベランダ面積_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ベランダ面積.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub ベランダ面積_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ベランダ面積.LostFocus
        Call Me.CheckNumLostFocus(ベランダ面積)
    End Sub
#End Region

#Region " テラス面積_LostFocusイベント "
    Private Sub テラス面積_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles テラス面積.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub テラス面積_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles テラス面積.LostFocus
        Call Me.CheckNumLostFocus(テラス面積)
    End Sub
#End Region

#Region " 専用庭_LostFocusイベント "
    Private Sub 専用庭_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 専用庭.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 専用庭_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 専用庭.LostFocus
        Call Me.CheckNumLostFocus(専用庭)
    End Sub
#End Region

#Region " 契約期間_年_LostFocusイベント "
    ''' <summary>
    ''' 契約期間_年 and 契約期間_月 get a numeric key filter here, while their joined text is checked as a
    ''' date in the 契約期間 handlers above.
    ''' </summary>
    Private Sub 契約期間_年_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 契約期間_年.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 契約期間_年_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 契約期間_年.LostFocus

        Call Me.CheckNumLostFocus(契約期間_年)
    End Sub
#End Region

#Region " 契約期間_月_LostFocusイベント "
    Private Sub 契約期間_月_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 契約期間_月.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 契約期間_月_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 契約期間_月.LostFocus

        Call Me.CheckNumLostFocus(契約期間_月)
    End Sub
#End Region

#Region " 手数料負担割合_貸主_LostFocusイベント "
    ''' <summary>
    ''' The four commission split boxes all use CheckNumKeyPress2 and CheckNumLostFocus.
    ''' </summary>
    Private Sub 手数料負担割合_貸主_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 手数料負担割合_貸主.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 手数料負担割合_貸主_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 手数料負担割合_貸主.LostFocus
        Call Me.CheckNumLostFocus(手数料負担割合_貸主)
    End Sub
#End Region

#Region " 手数料負担割合_借主_LostFocusイベント "
    Private Sub 手数料負担割合_借主_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 手数料負担割合_借主.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 手数料負担割合_借主_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 手数料負担割合_借主.LostFocus
        Call Me.CheckNumLostFocus(手数料負担割合_借主)
    End Sub
#End Region

#Region " 手数料分配割合_元付_LostFocusイベント "
    Private Sub 手数料分配割合_元付_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 手数料分配割合_元付.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 手数料分配割合_元付_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 手数料分配割合_元付.LostFocus
        Call Me.CheckNumLostFocus(手数料分配割合_元付)
    End Sub
#End Region

#Region " 手数料分配割合_客付_LostFocusイベント "
    ''' <summary>
    ''' This is the last numeric pair. Like the others, it only filters keys and checks the box when
    ''' focus leaves.
    ''' </summary>
    Private Sub 手数料分配割合_客付_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 手数料分配割合_客付.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 手数料分配割合_客付_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 手数料分配割合_客付.LostFocus
        Call Me.CheckNumLostFocus(手数料分配割合_客付)
    End Sub
#End Region

End Class
