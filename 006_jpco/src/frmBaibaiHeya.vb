''' <summary>
''' Edit screen for one row of the 売買_部屋 table, built on the ComDataAdd base form, whose helpers
''' bind the data and build and run the SQL. The caller sets p_UpdMode and p_UpdDateWhere before the
''' form loads. Load fills the combo boxes, binds the row through SetData in insert or update mode,
''' and hides the calling form. The update button runs an UPDATE or INSERT; after a successful
''' insert, the WHERE text from SetInsertSQL switches the form into update mode for that new row.
''' Copy asks GetNewEdaBan for a fresh 枝番 and puts the form back in insert mode, so the next update
''' saves a new row; delete closes the form once it succeeds. Date and numeric boxes are checked on
''' key press and on lost focus, and each date box is kept in step with its separate year, month and
''' day boxes.
''' </summary>
Public Class frmBaibaiHeya
    Inherits jp.co.act.form.ComDataAdd

    ''' <summary>
    ''' "INSERT" means the shown row is new; any other value is treated as an update. Load reads it,
    ''' so it must be set before the form is shown. A successful insert sets it to "UPDATE", and
    ''' copy sets it back to "INSERT".
    ''' </summary>
    Public p_UpdMode As String
    ''' <summary>
    ''' WHERE text that picks out the edited row. It is passed to SetData at load and appended after
    ''' " WHERE " in the UPDATE. A successful insert replaces it with sql3, and copy clears it.
    ''' </summary>
    Public p_UpdDateWhere As String
    ''' <summary>
    ''' Compared with pCB_BuSyuName at load to choose the screen title and whether the copy button
    ''' is shown.
    ''' </summary>
    Public p_BuSyu As String
    ''' <summary>
    ''' Set at load to either 区画売買情報 or 売買情報, then used as the window title and inside the copy and
    ''' delete confirmation messages.
    ''' </summary>
    Public p_ModeSyu As String
    ''' <summary>
    ''' Reset to 0 on every load and set to 1 only after an insert from this form succeeds.
    ''' </summary>
    Public p_AddMode As Integer

    ''' <summary>
    ''' Table name used by SetData, GetNewEdaBan and every UPDATE, INSERT and DELETE built here.
    ''' </summary>
    Private p_TblName As String = "売買_部屋"
    ''' <summary>
    ''' Calling form, hidden once this form has loaded; it stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private p_Form As System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'フォームが Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Keeps the calling form so Load can hide it.
    ''' </summary>
    Public Sub New(ByVal frm As System.Windows.Forms.Form)
        MyBase.New()

        'フォームが Windows フォーム デザイナで必要です。
        InitializeComponent()

        p_Form = frm

    End Sub

    ''' <summary>
    ''' Order matters here: the controls are collected and the combo lists filled before SetData
    ''' binds the row, and the buttons and title are set up only after binding.
    ''' </summary>
    Private Sub frmBaibaiHeya_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.BackColor = baseScreenColor
        Call jp.co.act.form.COM_DEBUG.PutLog("frmBaibaiHeya_Load:GetFormOject_000：")
        Call GetFormOject(Me, Me.tabIchiran, 1)
        Me.tabIchiran.SelectedIndex = 0
        Call jp.co.act.form.COM_DEBUG.PutLog("frmBaibaiHeya_Load:GetFormOject_999：")
        '****************************************************************
        'コンボボックス設定
        '****************************************************************
        Call SetCombo()
        '****************************************************************
        'データバインドを実行
        '****************************************************************
        Dim db As New jp.co.act.common.COM_DB(dbConnSring)
        ' SetData takes 1 for a new row and 0 for an existing one; any p_UpdMode other than
        ' "INSERT" counts as existing.
        Dim mode As Integer
        If Me.p_UpdMode = "INSERT" Then
            mode = 1
        Else
            mode = 0
        End If
        Dim msg As String
        msg = SetData(mode, Me.p_TblName, Me.p_UpdDateWhere, db.CONN)
        ' A non-empty message from SetData is only shown; loading carries on and the form still
        ' opens.
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
        End If
        ' Each action opens its own COM_DB and disconnects when done, so no connection is held
        ' while the form is idle.
        Call db.DisConnect()
        If mode = 0 Then
            ' An existing row's dates are stored as separate year, month and day parts, so the
            ' combined date boxes are rebuilt from them.
            Call SetSpecialField()
            Me.butUpdate.Text = "更新"
        Else
            ' WinForms sets Modified only on user edits; the key fields are cleared so they start
            ' unchanged for a new row.
            With Me.物件コード
                .Modified = False
            End With
            With Me.枝番
                .Modified = False
            End With
            ' Delete and copy need a saved row, so they stay disabled until an insert succeeds.
            Me.butDelete.Enabled = False
            Me.butCopy.Enabled = False
            Me.butUpdate.Text = "新規登録"
        End If
        ' Only the type matching pCB_BuSyuName shows the copy button; for any other type it is
        ' hidden and the title becomes 売買情報.
        If Me.p_BuSyu = pCB_BuSyuName Then
            Me.butCopy.Text = "区画売買情報の複写"
            Me.p_ModeSyu = "区画売買情報"
            Me.butCopy.Visible = True
        Else
            Me.butCopy.Text = "売買情報の複写"
            Me.p_ModeSyu = "売買情報"
            Me.butCopy.Visible = False
        End If

        Me.Text = Me.p_ModeSyu
        Me.p_AddMode = 0
        If Not IsNothing(Me.p_Form) Then
            Me.p_Form.Visible = False
        End If
        Me.tabIchiran.SelectedIndex = 0
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Joins the parts with "/" and copies the result only when IsDate accepts it. If every part is
    ''' empty the joined text is "//", which IsDate rejects, so the combined box keeps whatever
    ''' binding left in it.
    ''' </summary>
    Private Sub SetSpecialField()
        '販売時期
        If IsDate(Me.販売時期_年.Text & "/" & Me.販売時期_月.Text & "/" & Me.販売時期_日.Text) Then
            Me.販売時期.Text = Me.販売時期_年.Text & "/" & Me.販売時期_月.Text & "/" & Me.販売時期_日.Text
        End If
        '引渡日
        If IsDate(Me.引渡日_年.Text & "/" & Me.引渡日_月.Text & "/" & Me.引渡日_日.Text) Then
            Me.引渡日.Text = Me.引渡日_年.Text & "/" & Me.引渡日_月.Text & "/" & Me.引渡日_日.Text
        End If

    End Sub

    ''' <summary>
    ''' Saves the screen after confirmation, using an UPDATE in update mode and an INSERT in insert
    ''' mode; errors come back as text from UpDateData and are shown in the result box.
    ''' </summary>
    Private Sub butUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUpdate.Click
        Dim msg As String
        Dim sql As String
        Dim sql1 As String
        Dim sql2 As String
        Dim sql3 As String
        Dim WhereStr As String

        sql1 = ""
        sql2 = ""
        sql3 = ""
        WhereStr = ""
        Dim jikou As String
        ' jikou is the action word reused in both the confirmation and the result message.
        If Me.p_UpdMode <> "INSERT" Then
            jikou = "更新"
        Else
            jikou = "新規登録"
        End If
        msg = jikou & "してよろしいですか？"

        ' Cancel leaves before the cursor changes or any SQL is built, so nothing needs restoring.
        If MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If Me.p_UpdMode <> "INSERT" Then
            ' sql1 comes back as the SET list, which is placed between "SET" and the stored WHERE
            ' text.
            SetUpDateSQL(sql1)

            sql = "UPDATE " & Me.p_TblName & " SET " & sql1 & " WHERE " & Me.p_UpdDateWhere
        Else
            ' sql1 receives the column list and sql2 the value list. sql3 receives the WHERE text
            ' for the new row, which is kept below as the form's update condition.
            SetInsertSQL(sql1, sql2, sql3)

            sql = "INSERT INTO  " & Me.p_TblName _
                & " (" & sql1 & ") VALUES (" & sql2 & ")"

        End If

        Dim db As New jp.co.act.common.COM_DB(dbConnSring)
        Dim mode As Integer
        ' UpDateData returns an empty string on success and an error message otherwise.
        msg = UpDateData(sql, db.CONN)
        If msg = "" Then
            msg = jikou & "しました。"
            ' After a successful insert the form becomes an update screen for the row just
            ' written, so pressing the button again updates that row instead of inserting a
            ' duplicate.
            If Me.p_UpdMode = "INSERT" Then
                Me.p_UpdDateWhere = sql3
                Me.butDelete.Enabled = True
                Me.butCopy.Enabled = True
                Me.物件コード.Modified = False
                Me.枝番.Modified = False
                Me.p_UpdMode = "UPDATE"
                Me.butUpdate.Text = "更新"
                Me.p_AddMode = 1
            End If
            ' mode is reused here as the MsgBox style, with information on success and exclamation
            ' on failure.
            mode = MsgBoxStyle.Information Or MsgBoxStyle.OkOnly
        Else
            mode = MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly
        End If
        Call db.DisConnect()
        MsgBox(msg, mode)

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Copy writes nothing to the table itself. It keeps the shown values, gives the row a new 枝番
    ''' under the same 物件コード, and leaves the INSERT to the next press of the update button.
    ''' </summary>
    Private Sub butCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCopy.Click
        Dim msg As String
        Dim result As Integer
        Dim Newbango As String

        msg = "表示中の" & Me.p_ModeSyu & "を複写作成してよろしいですか？"

        If MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim db As New jp.co.act.common.COM_DB(dbConnSring)

        ' GetNewEdaBan returns an error message, or an empty string on success, and passes the new
        ' branch number back through result.
        Newbango = Me.GetNewEdaBan(Me.p_TblName, Trim(Me.物件コード.Text), db.CONN, result)
        ' On error the connection and cursor are restored before leaving, so the form stays in its
        ' current mode.
        If Newbango <> "" Then
            MsgBox(Newbango, MsgBoxStyle.Exclamation)
            Call db.DisConnect()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        Call db.DisConnect()

        Me.枝番.Text = CStr(result)
        ' Clearing the WHERE text and setting INSERT makes butUpdate_Click build an INSERT; delete
        ' and copy stay off until that insert succeeds.
        Me.p_UpdDateWhere = ""
        Me.butDelete.Enabled = False
        Me.butCopy.Enabled = False
        Me.butUpdate.Text = "新規登録"
        Me.p_UpdMode = "INSERT"

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the shown row after confirmation and closes the form only if the delete succeeded.
    ''' </summary>
    Private Sub butDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDelete.Click
        Dim msg As String

        msg = "表示中の" & Me.p_ModeSyu & "を削除してよろしいですか？"

        If MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Sql As String
        Dim db As New jp.co.act.common.COM_DB(dbConnSring)
        Dim Where As String
        Dim Mode As Integer

        ' MakeDeleteSql supplies the condition; this WHERE text is built separately from
        ' p_UpdDateWhere.
        Call Me.MakeDeleteSql(Where)
        Sql = "DELETE FROM " & Me.p_TblName & " WHERE " & Where

        msg = UpDateData(Sql, db.CONN)
        If msg = "" Then
            msg = "削除しました。"
            Mode = MsgBoxStyle.Information
        Else
            Mode = MsgBoxStyle.Exclamation
        End If

        Call db.DisConnect()
        MsgBox(msg, Mode)

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The information style is set only on success, so it also serves as the success flag that
        ' closes the form.
        If Mode = MsgBoxStyle.Information Then Me.Close()
    End Sub

    Private Sub butClosed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClosed.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each combo gets its item list from a shared ComSetComb setter. The two 間取 boxes share one
    ''' list, and the provider and own-company 取引態様 boxes share another.
    ''' </summary>
    Private Sub SetCombo()
        Dim SetCom As New jp.co.act.form.ComSetComb
        Call jp.co.act.form.ComSetComb.Set収益区分(Me.収益区分)
        Call jp.co.act.form.ComSetComb.Set土地権利(Me.土地権利)
        Call jp.co.act.form.ComSetComb.Set建物現況(Me.建物現況)

        Call jp.co.act.form.ComSetComb.Set間取(Me.間取１)
        Call jp.co.act.form.ComSetComb.Set間取(Me.間取２)
        Call jp.co.act.form.ComSetComb.Set専有面積基準(Me.専有面積基準)

        Call jp.co.act.form.ComSetComb.Set管理形態(Me.管理形態)

        Call jp.co.act.form.ComSetComb.Set販売時期条件(Me.販売時期条件)
        Call jp.co.act.form.ComSetComb.Set取引態様1(Me.提供会社取引態様)
        Call jp.co.act.form.ComSetComb.Set提供会社手数料2(Me.提供会社手数料)
        Call jp.co.act.form.ComSetComb.Set提供会社取引状況(Me.提供会社取引状況)
        Call jp.co.act.form.ComSetComb.Set取引態様1(Me.当社の取引態様)
        Call jp.co.act.form.ComSetComb.Set自社手数料(Me.当社の手数料)
        Call jp.co.act.form.ComSetComb.Set引渡条件1(Me.引渡条件)

    End Sub

    ''' <summary>
    ''' Text set by code does not raise Modified, so it is set by hand to mark the date chosen in
    ''' the calendar as changed.
    ''' </summary>
    Private Sub but物件公開日_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but物件公開日.Click
        Dim cal As New frmCalender
        Call SetCalender(Me.物件公開日, "yyyy/MM/dd", cal)
        With 物件公開日
            .Modified = True
        End With
    End Sub

    ''' <summary>
    ''' An empty value is allowed. Text that IsDate rejects triggers a warning, then focus goes back
    ''' to the box with its text selected so it can be fixed.
    ''' </summary>
    Private Sub 物件公開日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 物件公開日.LostFocus
        If Trim(Me.物件公開日.Text) <> "" Then
            If IsDate(Me.物件公開日.Text) Then
            Else
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                Me.物件公開日.SelectAll()
                Me.物件公開日.Focus()
                Exit Sub
            End If
        End If
    End Sub

    '//////////////////////////
    '日付
    '//////////////////////////
    Private Sub but販売時期_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but販売時期.Click
        ' Shows the calendar, then splits the chosen date into the year, month and day boxes that
        ' the stored row uses, the reverse of SetSpecialField.
        Dim cal As New frmCalender

        '現在入力されている日付を配置した状態でカレンダー画面を表示
        Call SetCalender(Me.販売時期, "yyyy/MM/dd", cal)
        ' Clearing the date also clears all three parts, so the row does not keep an old date.
        If Trim(Me.販売時期.Text) = "" Then
            Me.販売時期_年.Text = ""
            Me.販売時期_月.Text = ""
            Me.販売時期_日.Text = ""
            Exit Sub
        End If
        If IsDate(Me.販売時期.Text) Then
            ' The parts are written zero-padded as yyyy, MM and dd, and marked modified by hand
            ' because code changes do not set the flag.
            Me.販売時期_年.Text = Format(CDate(Me.販売時期.Text), "yyyy")
            Me.販売時期_月.Text = Format(CDate(Me.販売時期.Text), "MM")
            Me.販売時期_日.Text = Format(CDate(Me.販売時期.Text), "dd")
            Me.販売時期_年.Modified = True
            Me.販売時期_月.Modified = True
            Me.販売時期_日.Modified = True
        Else
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            Me.販売時期.SelectAll()
            Me.販売時期.Focus()
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Does the same split as the calendar button for a typed date, so the parts match the box
    ''' whenever focus leaves it.
    ''' </summary>
    Private Sub 販売時期_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 販売時期.LostFocus
        If Trim(Me.販売時期.Text) = "" Then
            Me.販売時期_年.Text = ""
            Me.販売時期_月.Text = ""
            Me.販売時期_日.Text = ""
            Exit Sub
        End If
        If IsDate(Me.販売時期.Text) Then
            Me.販売時期_年.Text = Format(CDate(Me.販売時期.Text), "yyyy")
            Me.販売時期_月.Text = Format(CDate(Me.販売時期.Text), "MM")
            Me.販売時期_日.Text = Format(CDate(Me.販売時期.Text), "dd")
            Me.販売時期_年.Modified = True
            Me.販売時期_月.Modified = True
            Me.販売時期_日.Modified = True
        Else
            ' Invalid text leaves the three parts unchanged and sends focus back to the box.
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            Me.販売時期.SelectAll()
            Me.販売時期.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub but引渡日_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but引渡日.Click
        ' Same flow as the 販売時期 calendar button, applied to the 引渡日 box and its three part boxes.
        Dim cal As New frmCalender

        '現在入力されている日付を配置した状態でカレンダー画面を表示
        Call SetCalender(Me.引渡日, "yyyy/MM/dd", cal)
        If Trim(Me.引渡日.Text) = "" Then
            Me.引渡日_年.Text = ""
            Me.引渡日_月.Text = ""
            Me.引渡日_日.Text = ""
            Exit Sub
        End If
        If IsDate(Me.引渡日.Text) Then
            Me.引渡日_年.Text = Format(CDate(Me.引渡日.Text), "yyyy")
            Me.引渡日_月.Text = Format(CDate(Me.引渡日.Text), "MM")
            Me.引渡日_日.Text = Format(CDate(Me.引渡日.Text), "dd")
            Me.引渡日_年.Modified = True
            Me.引渡日_月.Modified = True
            Me.引渡日_日.Modified = True
        Else
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            Me.引渡日.SelectAll()
            Me.引渡日.Focus()
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Same split and checks as 販売時期_LostFocus, keeping the 引渡日 parts in step with typed text.
    ''' </summary>
    Private Sub 引渡日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 引渡日.LostFocus
        If Trim(Me.引渡日.Text) = "" Then
            Me.引渡日_年.Text = ""
            Me.引渡日_月.Text = ""
            Me.引渡日_日.Text = ""
            Exit Sub
        End If
        If IsDate(Me.引渡日.Text) Then
            Me.引渡日_年.Text = Format(CDate(Me.引渡日.Text), "yyyy")
            Me.引渡日_月.Text = Format(CDate(Me.引渡日.Text), "MM")
            Me.引渡日_日.Text = Format(CDate(Me.引渡日.Text), "dd")
            Me.引渡日_年.Modified = True
            Me.引渡日_月.Modified = True
            Me.引渡日_日.Modified = True
        Else
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            Me.引渡日.SelectAll()
            Me.引渡日.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each numeric box filters keys with either CheckNumKeyPress2 or CheckNumKeyPress1 and is
    ''' checked with CheckNumLostFocus; the choice of key filter is the only difference between
    ''' these handler pairs.
    ''' </summary>
    Private Sub 価格_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 価格.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 価格_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 価格.LostFocus
        Call Me.CheckNumLostFocus(Me.価格)
    End Sub

    Private Sub 坪単価_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 坪単価.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 坪単価_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 坪単価.LostFocus
        Call Me.CheckNumLostFocus(Me.坪単価)
    End Sub

    Private Sub 土地面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 土地面積_ｍ2.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 土地面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 土地面積_ｍ2.LostFocus
        Call Me.CheckNumLostFocus(Me.土地面積_ｍ2)
    End Sub

    Private Sub 土地面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 土地面積_坪.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 土地面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 土地面積_坪.LostFocus
        Call Me.CheckNumLostFocus(Me.土地面積_坪)
    End Sub

    ''' <summary>
    ''' This and the following fee, room-count, rent and floor boxes use the CheckNumKeyPress1
    ''' filter.
    ''' </summary>
    Private Sub 修繕積立費_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 修繕積立費.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 修繕積立費_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修繕積立費.LostFocus
        Call Me.CheckNumLostFocus(Me.修繕積立費)
    End Sub

    Private Sub 駐車場料金_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 駐車場料金.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 駐車場料金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 駐車場料金.LostFocus
        Call Me.CheckNumLostFocus(Me.駐車場料金)
    End Sub

    Private Sub 管理費_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 管理費.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 管理費_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 管理費.LostFocus
        Call Me.CheckNumLostFocus(Me.管理費)
    End Sub

    Private Sub 修繕積立基金_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 修繕積立基金.KeyPress
        Call Me.CheckNumKeyPress1(e)

    End Sub

    Private Sub 修繕積立基金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 修繕積立基金.LostFocus
        Call Me.CheckNumLostFocus(Me.修繕積立基金)
    End Sub

    Private Sub 間取１部屋数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 間取１部屋数.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 間取１部屋数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 間取１部屋数.LostFocus
        Call Me.CheckNumLostFocus(Me.間取１部屋数)

    End Sub

    Private Sub 間取２部屋数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 間取２部屋数.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 間取２部屋数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 間取２部屋数.LostFocus
        Call Me.CheckNumLostFocus(Me.間取２部屋数)
    End Sub

    Private Sub 年間賃料_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 年間賃料.KeyPress
        Call Me.CheckNumKeyPress1(e)

    End Sub

    Private Sub 年間賃料_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 年間賃料.LostFocus
        Call Me.CheckNumLostFocus(Me.年間賃料)

    End Sub

    Private Sub 部屋の階_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 部屋の階.KeyPress
        Call Me.CheckNumKeyPress1(e)


    End Sub

    Private Sub 部屋の階_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 部屋の階.LostFocus
        Call Me.CheckNumLostFocus(Me.部屋の階)

    End Sub

    ''' <summary>
    ''' The area boxes from here on, except the 共有持分 numerator and denominator, use the
    ''' CheckNumKeyPress2 filter like 価格 and 坪単価.
    ''' </summary>
    Private Sub 専有面積_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 専有面積_ｍ2.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 専有面積_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 専有面積_ｍ2.LostFocus
        Call Me.CheckNumLostFocus(Me.専有面積_ｍ2)
    End Sub

    Private Sub 専有面積_坪_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 専有面積_坪.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 専有面積_坪_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 専有面積_坪.LostFocus
        Call Me.CheckNumLostFocus(Me.専有面積_坪)
    End Sub

    ''' <summary>
    ''' Both parts of the 共有持分 fraction use the CheckNumKeyPress1 filter.
    ''' </summary>
    Private Sub 共有持分_分子_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 共有持分_分子.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 共有持分_分子_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 共有持分_分子.LostFocus
        Call Me.CheckNumLostFocus(Me.共有持分_分子)
    End Sub

    Private Sub 共有持分_分母_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 共有持分_分母.KeyPress
        Call Me.CheckNumKeyPress1(e)
    End Sub

    Private Sub 共有持分_分母_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 共有持分_分母.LostFocus
        Call Me.CheckNumLostFocus(Me.共有持分_分母)
    End Sub

    Private Sub バルコニー面積_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles バルコニー面積.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub バルコニー面積_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles バルコニー面積.LostFocus
        Call Me.CheckNumLostFocus(Me.バルコニー面積)
    End Sub

    Private Sub ルーフバルコニー面積_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ルーフバルコニー面積.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub ルーフバルコニー面積_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ルーフバルコニー面積.LostFocus
        Call Me.CheckNumLostFocus(Me.ルーフバルコニー面積)
    End Sub

    ''' <summary>
    ''' 専用庭 is checked the same way as the balcony areas, with the CheckNumKeyPress2 filter and
    ''' CheckNumLostFocus.
    ''' </summary>
    Private Sub 専用庭_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 専用庭.KeyPress
        Call Me.CheckNumKeyPress2(e)
    End Sub

    Private Sub 専用庭_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 専用庭.LostFocus
        Call Me.CheckNumLostFocus(Me.専用庭)
    End Sub
End Class
