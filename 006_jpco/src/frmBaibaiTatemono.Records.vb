Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.SqlClient
Imports jp.co.act.form

Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region "フィールド定義(Designer)"

#End Region

#Region "単項目チェック"

    '容積率

    Private Sub 容積率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 容積率.LostFocus
        ' In this file 容積率 gets only the LostFocus check, not the KeyPress filter that the
        ' neighbouring numeric fields use.
        CheckNumLostFocus(容積率)
    End Sub

    '建築階数

    Private Sub 建築階数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築階数.KeyPress
        ' The count fields use CheckNumKeyPress1: floors above and below ground, total units,
        ' units for sale and parking spaces. Put a new count field on the same helper so its keys
        ' are filtered alike.
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 建築階数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築階数.LostFocus
        ' KeyPress sees only typed characters, so text that arrives by paste or is set from code
        ' is checked here when focus leaves the field.
        CheckNumLostFocus(建築階数)
    End Sub

    '建築階数(地下)

    Private Sub 建築階数_地下_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築階数_地下.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 建築階数_地下_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築階数_地下.LostFocus
        CheckNumLostFocus(建築階数_地下)
    End Sub

    '建物面積１階
    Private Sub 建物面積１階_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積１階_ｍ2.KeyPress
        ' The area fields and the yield field use CheckNumKeyPress2 rather than CheckNumKeyPress1.
        CheckNumKeyPress2(e)
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to 建物面積１階_ｍ2's LostFocus.
    ''' </summary>
    Private Sub 建物面積１階_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積１階_ｍ2.LostFocus
        CheckNumLostFocus(建物面積１階_ｍ2)
    End Sub

    '建物面積２階(単項目チェック)
    Private Sub 建物面積２階_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積２階_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建物面積２階_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積２階_ｍ2.LostFocus
        CheckNumLostFocus(建物面積２階_ｍ2)
    End Sub

    'その他
    Private Sub その他_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles その他_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub その他_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles その他_ｍ2.LostFocus
        CheckNumLostFocus(その他_ｍ2)
    End Sub

    '総戸数
    Private Sub 総戸数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 総戸数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 総戸数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 総戸数.LostFocus
        CheckNumLostFocus(総戸数)
    End Sub

    '現行利回り_%
    Private Sub 現行利回り_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 現行利回り.KeyPress
        ' The yield is filtered with CheckNumKeyPress2, the same filter as the areas, not with the
        ' count filter CheckNumKeyPress1.
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 現行利回り_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 現行利回り.LostFocus
        CheckNumLostFocus(現行利回り)
    End Sub

    '販売戸数
    Private Sub 販売戸数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 販売戸数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 販売戸数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 販売戸数.LostFocus
        CheckNumLostFocus(販売戸数)
    End Sub

    '駐車可能台数
    Private Sub 駐車可能台数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 駐車可能台数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 駐車可能台数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 駐車可能台数.LostFocus
        CheckNumLostFocus(駐車可能台数)
    End Sub

#End Region

    ''' <summary>
    ''' These four fields use the same pair of checks as the area fields: CheckNumKeyPress2 on each
    ''' key and CheckNumLostFocus on leaving.
    ''' </summary>
    Private Sub 建築面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築面積_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建築面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築面積_ｍ2.LostFocus
        CheckNumLostFocus(建築面積_ｍ2)
    End Sub
    Private Sub 建築面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築面積_坪.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建築面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築面積_坪.LostFocus
        CheckNumLostFocus(建築面積_坪)
    End Sub
    Private Sub 建築延床面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築延床面積_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建築延床面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築延床面積_ｍ2.LostFocus
        CheckNumLostFocus(建築延床面積_ｍ2)
    End Sub
    Private Sub 建築延床面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築延床面積_坪.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建築延床面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築延床面積_坪.LostFocus
        CheckNumLostFocus(建築延床面積_坪)
    End Sub

    Private Sub 建築面積_ｍ2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 建築面積_ｍ2.TextChanged

    End Sub

    Private Sub 建築面積_公簿_現況_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 建築面積_公簿_現況.SelectedIndexChanged

    End Sub

#Region "フォームロード・ボタンクリック処理（賃貸の frmChintaiTatemono と同じ手順で 売買_建物 / 売買_部屋 を扱う）"

    Private Sub frmBaibaiTatemono_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One connection, opened below, serves the prefecture combo, SetData and, for a new row,
        ' GetNewCd. It is closed once near the end, so a return added before DisConnect would
        ' leave it open.
        Dim db As jp.co.act.common.COM_DB
        Dim Wk_ErrMSG As String
        Dim NewCd As Long

        Me.BackColor = baseScreenColor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The last tab (区画 list and 枝番) holds no building column.
        GetFormOject(Me, Me.tabIchiran, 2)
        ' The form always opens on the first tab, whichever tab the designer left selected.
        tabIchiran.SelectedIndex = 0
        ' SetCombo runs before SetData, so the combo boxes already hold their items when the row's
        ' values are put into the fields.
        SetCombo()
        SetDbField()
        ' 枝番 is the only control registered as a search key, in a one-element array.
        ReDim pCB_SearchKey(0)
        pCB_SearchKey(0) = Me.枝番

        db = New jp.co.act.common.COM_DB(dbConnSring)
        ReDim pCDA_cmb(0)
        pCDA_cmb(0) = p_cmbCCB
        ' Fills 所在地_都道府県 from T_都道府県マスタ. A failure comes back as a message, not an exception, and
        ' the load carries on after showing it.
        Wk_ErrMSG = pCDA_cmb(0).SetDBCombo(Me.所在地_都道府県, "T_都道府県マスタ", "都道府県ＩＤ", "名称", "都道府県ＩＤ", db.CONN)
        If Wk_ErrMSG <> "" Then MsgBox(Wk_ErrMSG, 48)

        ' Loading 物件種類 lays the form out for the kind (物件種類_SelectedIndexChanged).
        Wk_ErrMSG = SetData(IIf(Me.p_UpdMode <> "INSERT", 0, 1), Me.p_TblName, p_UpdDateWhere, db.CONN)
        If Wk_ErrMSG <> "" Then MsgBox(Wk_ErrMSG, 48)

        If Me.p_UpdMode <> "INSERT" Then
            ' Only an existing row has year, month and day columns to join. The grid is listed
            ' with pMode 0, so an empty 区画 list raises no message.
            SetSpecialField()
            butUpdate.Text = "更新"
            ExecuteSearch(0)
        Else
            ' The next free 物件コード is fetched on the same connection and zero-padded to the field's
            ' MaxLength by the format string of repeated "0". For example, MaxLength 6 and NewCd
            ' 42 give "000042".
            Wk_ErrMSG = Me.GetNewCd(Me.p_TblName, Me.物件コード.Name, db.CONN, NewCd)
            If Wk_ErrMSG <> "" Then MsgBox(Wk_ErrMSG, 48)
            物件コード.Text = Format(NewCd, New String("0", 物件コード.MaxLength))
            SetSavedButtons(False)
        End If
        db.DisConnect()

        ' The calling form, when there is one, is hidden. Nothing in this file shows it again.
        If Not IsNothing(p_Form) Then p_Form.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ' The year, month and day columns shown as one date field.
    Private Sub SetSpecialField()
        ' A year and month that make a valid date with day 01 are shown in 築年 as 年/月. An empty or
        ' out-of-range month fails IsDate and leaves 築年 as it was.
        If IsDate(築年_年.Text & "/" & 築年_月.Text & "/01") Then 築年.Text = 築年_年.Text & "/" & 築年_月.Text
        If IsDate(外装年月_年.Text & "/" & 外装年月_月.Text & "/01") Then 外装年月.Text = 外装年月_年.Text & "/" & 外装年月_月.Text
        If IsDate(増改築年月_年.Text & "/" & 増改築年月_月.Text & "/01") Then 増改築年月.Text = 増改築年月_年.Text & "/" & 増改築年月_月.Text
        ' 完成予定日 keeps its own day, so the day field must also be valid for the joined text to be
        ' shown.
        If IsDate(完成予定日_年.Text & "/" & 完成予定日_月.Text & "/" & 完成予定日_日.Text) Then
            完成予定日.Text = 完成予定日_年.Text & "/" & 完成予定日_月.Text & "/" & 完成予定日_日.Text
        End If
    End Sub

    ' The buttons that need a saved building row; off until it is registered.
    Private Sub SetSavedButtons(ByVal pSaved As Boolean)
        butNew.Enabled = pSaved
        butAllDisp.Enabled = pSaved
        butDelete.Enabled = pSaved
        butCopy.Enabled = pSaved
        butHeya.Enabled = pSaved
        butUpdate.Text = IIf(pSaved, "更新", "新規登録")
    End Sub

    Private Sub butUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUpdate.Click
        Dim db As jp.co.act.common.COM_DB
        Dim mSql As String
        Dim tSql As String = ""
        Dim vSql As String = ""
        Dim wSql As String = ""
        Dim wk_uDate As String = ""
        Dim BufErrMSG As String
        ' wk_Msg is fixed here from the mode at the time of the click. It serves both the question
        ' "…してよろしいですか？" and the result "…しました。".
        Dim wk_Msg As String = IIf(Me.p_UpdMode <> "INSERT", "更新", "新規登録")

        ' 33 is OK/Cancel with the question icon. Cancel returns before the cursor changes or a
        ' connection opens.
        If MsgBox(wk_Msg & "してよろしいですか？", 33) = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If Me.p_UpdMode <> "INSERT" Then
            ' The SET list is built from the form's fields, and 物件更新日 is added to it. wk_uDate,
            ' passed in empty, is later written to 物件更新日 as these calls leave it.
            SetUpDateSQL(tSql)
            AddUpdateField(tSql, "物件更新日", wk_uDate)
            mSql = "UPDATE " & Me.p_TblName & " SET " & tSql & " WHERE " & p_UpdDateWhere
        Else
            ' Besides the column and value lists, SetInsertSQL fills wSql, the key condition of
            ' the new row. wSql is used for the duplicate check and, after a successful insert, as
            ' p_UpdDateWhere.
            SetInsertSQL(tSql, vSql, wSql)
            AddInsertField(tSql, vSql, "物件登録日", "物件更新日", wk_uDate)
            mSql = "INSERT INTO  " & Me.p_TblName & " (" & tSql & ") VALUES (" & vSql & ")"
        End If
        db = New jp.co.act.common.COM_DB(dbConnSring)

        If Me.p_UpdMode = "INSERT" Then
            ' Only an insert is checked for an existing row with the same key. A hit or an error
            ' closes the connection and stops before anything is written.
            BufErrMSG = CheckDuplicate("SELECT COUNT(*) As CNT FROM " & Me.p_TblName & " WHERE " & wSql, db.CONN)
            If BufErrMSG <> "" Then
                db.DisConnect()
                MsgBox(BufErrMSG, 48)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        ' The connection is closed before any message box is shown, whatever the result.
        BufErrMSG = UpDateData(mSql, db.CONN)
        db.DisConnect()
        If BufErrMSG = "" Then
            If Me.p_UpdMode = "INSERT" Then
                ' From now on the saved row is updated.
                物件登録日.Text = wk_uDate
                ' wSql, the key condition of the row just inserted, becomes the WHERE of the next
                ' UPDATE.
                p_UpdDateWhere = wSql
                物件コード.Modified = False
                p_UpdMode = "UPDATE"
                SetSavedButtons(True)
            End If
            物件更新日.Text = wk_uDate
            ' wk_Msg still holds the wording chosen before the save. A first save therefore
            ' reports 新規登録しました。 even though the mode is now UPDATE.
            MsgBox(wk_Msg & "しました。", 64)
        Else
            MsgBox(BufErrMSG, 48)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub butCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCopy.Click
        Dim db As jp.co.act.common.COM_DB
        Dim NewCd As Long
        Dim BufErrMSG As String

        If MsgBox("表示中の物件 建物情報を複写作成してよろしいですか？", 33) = MsgBoxResult.Cancel Then Exit Sub
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        db = New jp.co.act.common.COM_DB(dbConnSring)
        ' The new code is fetched before anything on screen changes. On an error the form keeps
        ' showing the source building unchanged.
        BufErrMSG = Me.GetNewCd(Me.p_TblName, Me.物件コード.Name, db.CONN, NewCd)
        db.DisConnect()
        If BufErrMSG <> "" Then
            MsgBox(BufErrMSG, 48)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            ' Clearing p_UpdDateWhere detaches the form from the source row, so no later save can
            ' reach it.
            p_UpdDateWhere = ""
        End If

        ' The copy keeps what is shown under a new code, without dates and rooms, until it is registered.
        物件コード.Text = Format(NewCd, New String("0", 物件コード.MaxLength))
        物件登録日.Text = ""
        物件更新日.Text = ""
        物件コード.Modified = True
        枝番.Text = ""
        SetSavedButtons(False)
        If BufErrMSG = "" Then
            ' ExecuteSearch runs while p_UpdMode is still the old mode, so its WHERE on 物件コード uses
            ' the new code. The grid and p_HeyaRecCnt then follow the copy, not the source.
            ExecuteSearch(0)
            ' From here butUpdate inserts, with the duplicate check on the new key.
            Me.p_UpdMode = "INSERT"
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub butDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDelete.Click
        Dim db As jp.co.act.common.COM_DB
        Dim Msg As String
        ' 32 is the question icon. When rooms exist it becomes 48, the exclamation icon, and the 1
        ' added below makes the box OK/Cancel.
        Dim MsgStyle As Integer = 32
        Dim BufErrMSG As String
        Dim Table_Heya As String = "売買_部屋"

        Msg = "表示中の物件 建物情報を削除してよろしいですか？"
        If p_HeyaRecCnt > 0 Then
            ' StrConv with 8 gives full-width text, so a count of 3 is shown as ３.
            Msg = "表示中の物件 建物情報に、部屋情報が " & StrConv(p_HeyaRecCnt, 8) & "件あります。" & vbCrLf & vbCrLf
            Msg = Msg & "物件 建物情報及び、物件 部屋情報を削除してよろしいですか？"
            MsgStyle = 48
        End If
        If MsgBox(Msg, 1 + MsgStyle) = MsgBoxResult.Cancel Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        db = New jp.co.act.common.COM_DB(dbConnSring)
        ' The rooms go first, by the same 物件コード.
        If p_HeyaRecCnt > 0 Then
            ' A failed room delete stops here, before the building row is touched, and names the
            ' table in the message.
            BufErrMSG = DeleteData(Table_Heya, db.CONN)
            If BufErrMSG <> "" Then
                MsgBox(Table_Heya & ":" & BufErrMSG, 48)
                db.DisConnect()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If
        ' Runs on the same connection as the rooms. Only a successful delete closes the form,
        ' after the message.
        BufErrMSG = DeleteData(Me.p_TblName, db.CONN)
        db.DisConnect()
        If BufErrMSG = "" Then
            MsgBox("削除しました。", 64)
        Else
            MsgBox(BufErrMSG, 48)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If BufErrMSG = "" Then MyBase.Close()
    End Sub

    ' Deletes the rows of this building's 物件コード from pTblName; returns the error message, or "".
    Private Function DeleteData(ByVal pTblName As String, ByVal pCONN As System.Data.Odbc.OdbcConnection) As String
        Try
            ' ODBC binds ? by position, so the parameter name given below is only a label.
            Dim cmd As New System.Data.Odbc.OdbcCommand("DELETE FROM " & pTblName & " WHERE 物件コード = ?", pCONN)
            cmd.Parameters.AddWithValue("@物件コード", Me.物件コード.Text)
            cmd.ExecuteNonQuery()
            Return ""
        Catch ex As Exception
            ' Any failure is returned as its message text. Callers test for "" to tell success.
            Return ex.Message
        End Try
    End Function

    Private Sub butClosed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClosed.Click
        MyBase.Close()
    End Sub

    ' The 区画 list of this building (filtered by 枝番 when it is set); p_HeyaRecCnt counts all its rooms.
    Private Sub ExecuteSearch(ByVal pMode As Integer)
        Dim db As New jp.co.act.common.COM_DB(dbConnSring)
        Dim wMaxCount As Long = 0
        Dim WhereString As String = ""
        Dim WhereValue As Object = Nothing
        Dim CheckMSG As String

        ' When inserting, no condition or value is passed to SetGrid.
        If Me.p_UpdMode <> "INSERT" Then
            WhereString = Me.物件コード.Name & " = ?"
            WhereValue = Me.物件コード.Text
        End If
        ' p_GridRecCnt stays 0 while the grid loads. It is set to the row count only at the end,
        ' and butHeya uses it to choose between a new 区画 and opening the current one.
        p_GridRecCnt = 0
        CheckMSG = SetGrid(Me.DataGrid, db.CONN, wMaxCount, WhereString, "", WhereValue)
        If CheckMSG <> "" Then MsgBox(CheckMSG, 48)
        ' The room count ignores the 枝番 filter, so butDelete's warning covers every room of the
        ' building.
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT COUNT(*) FROM 売買_部屋 WHERE 物件コード = ?", db.CONN)
        cmd.Parameters.AddWithValue("@物件コード", Me.物件コード.Text)
        p_HeyaRecCnt = CLng(cmd.ExecuteScalar())
        db.DisConnect()
        ' Each call in this file passes pMode 0, so the no-data message is not shown from here.
        If pMode = 1 And wMaxCount = 0 Then MsgBox("表示データが存在しません。", 64)
        p_GridRecCnt = wMaxCount
    End Sub

    ' 区画（売買情報）新規登録: the next 枝番 of this building in 売買_部屋.
    Private Sub butNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNew.Click
        Dim db As New jp.co.act.common.COM_DB(dbConnSring)
        Dim NewEdaBan As Integer
        ' The next 枝番 is looked up for the trimmed 物件コード. An error shows a message and opens no
        ' form.
        Dim CheckMSG As String = Me.GetNewEdaBan("売買_部屋", Trim(物件コード.Text), db.CONN, NewEdaBan)
        db.DisConnect()
        If CheckMSG <> "" Then
            MsgBox(CheckMSG, 48)
            Exit Sub
        End If

        ' The room form gets this building's code and the new 枝番, both marked Modified, with no
        ' row to update. p_BuSyu carries 物件種類 across.
        Dim newF As New frmBaibaiHeya(Me)
        newF.p_UpdMode = "INSERT"
        newF.物件コード.Text = 物件コード.Text
        newF.枝番.Text = NewEdaBan
        newF.物件コード.Modified = True
        newF.枝番.Modified = True
        newF.p_UpdDateWhere = ""
        newF.p_BuSyu = 物件種類.Text
        ShowHeya(newF)
    End Sub

    ' 区画（売買情報）へ: the chosen row; a building with none yet (a kind without a 区画 list) gets its first.
    Private Sub butHeya_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHeya.Click
        ' A building that is not yet saved has no rooms to open.
        If p_UpdMode = "INSERT" Then Exit Sub
        If p_GridRecCnt = 0 Then
            butNew_Click(sender, e)
            Exit Sub
        End If

        ' The WHERE is built from the key columns of the current grid row. Column i of the grid
        ' must match row i of pCB_FieldName. Char keys are quoted with ' (inner quotes doubled),
        ' Date keys with #, and others are left bare. For example, a Char 物件コード "000042" and a
        ' numeric 枝番 3 give 物件コード = '000042' AND 枝番 = 3.
        Dim mTarget As Long = DataGrid.CurrentCell.RowNumber
        Dim WhereString As String = ""
        Dim usFlag As String = ""
        Dim FiledSign As String = ""
        For i As Integer = 0 To UBound(pCB_FieldName)
            If pCB_FieldName(i, 2) = "Key" Then
                FiledSign = IIf(pCB_FieldName(i, 1) = "Char", "'", IIf(pCB_FieldName(i, 1) = "Date", "#", ""))
                WhereString = WhereString & usFlag & pCB_FieldName(i, 0) & " = " & FiledSign & Replace(CStr(DataGrid.Item(mTarget, i)), "'", "''") & FiledSign
                usFlag = " AND "
            End If
        Next
        Dim StrXproc As New frmBaibaiHeya(Me)
        StrXproc.p_UpdMode = "UPDATE"
        StrXproc.p_UpdDateWhere = WhereString
        StrXproc.p_BuSyu = 物件種類.Text
        ShowHeya(StrXproc)
    End Sub

    Private Sub ShowHeya(ByVal pForm As frmBaibaiHeya)
        ' ShowDialog blocks until the room form closes. p_AddMode is read before Dispose.
        pForm.ShowDialog(Me)
        ' A 区画 added there clears the 枝番 filter.
        If pForm.p_AddMode = 1 Then 枝番.Text = ""
        pForm.Dispose()
        ' This form is made visible again after the dialog. The list is then reloaded so that
        ' added or changed 区画 rows and the room count are shown.
        Me.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ExecuteSearch(0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub butAllDisp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAllDisp.Click
        枝番.Text = ""
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ExecuteSearch(0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub SetCombo()
        ' 建物区分 follows 物件種類 (物件種類_SelectedIndexChanged).
        ComSetComb.Set物件種類(物件種類)
        ComSetComb.Set高度地区(高度地区)
        ComSetComb.Set地勢(地勢)
        ComSetComb.Set地目(地目)
        ComSetComb.Set防火地域(防火地域)
        ComSetComb.Set公簿実測(土地面積基準)
        ' Road frontage 1 and 2 are filled by the same five setters in the same order, and both
        ' area bases use Set公簿実測.
        ComSetComb.Set接道種別(接道種別１)
        ComSetComb.Set東西南北方向(接道方向１)
        ComSetComb.Set有無(接道位置指定１)
        ComSetComb.Set高低(接道高低１)
        ComSetComb.Set接道舗装(接道舗装１)
        ComSetComb.Set接道種別(接道種別２)
        ComSetComb.Set東西南北方向(接道方向２)
        ComSetComb.Set有無(接道位置指定２)
        ComSetComb.Set高低(接道高低２)
        ComSetComb.Set接道舗装(接道舗装２)
        ComSetComb.Set有(私道有無)
        ComSetComb.Set内外(私道内外)
        ComSetComb.Set公簿実測(私道面積基準)
        ComSetComb.Set土地現況(土地現況)
        ComSetComb.Set都市計画(都市計画)
        ComSetComb.Set用途地域(用途地域)
        ComSetComb.Set区画整理(区画整理)
        ComSetComb.Set国土法(国土法)
        ComSetComb.Set建物構造(建物構造)
        ComSetComb.Set有無(エレベーター有無)
        ComSetComb.Set公簿現況(建築面積_公簿_現況)
        ComSetComb.Set駐車場状況1(駐車場状況)
        ComSetComb.Set駐車場タイプ(駐車場タイプ)
    End Sub

#End Region

End Class
