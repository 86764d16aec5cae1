' Drives a form for choosing columns from two database tables into an output list, ordering them,
' storing and recalling named column sets, and writing a CSV file. The keyed constructor fixes the
' table pair and keys. Load then runs GetField for each table, fills both list boxes and the set
' pull-down, and enables the buttons at its end, which an early error return skips. Each database
' handler opens its own COM_DB connection and disconnects on every path. Helper calls return a
' string, and a non-empty one is shown as a warning. lstCsv holds the chosen columns in output
' order for the CSV, save and delete handlers.
Imports System.Data.Odbc
Imports jp.co.act.common
Imports jp.co.act.form

Partial Public Class frmOutPutCsv

    ''' <summary>
    ''' Leaves both table names and both keys at their empty initial values.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub
    ''' <summary>
    ''' pKey chooses the table pair and is kept as the database key; pDefKey is the column set shown
    ''' first.
    ''' </summary>
    Public Sub New(ByVal pKey As String, ByVal pDefKey As String)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

        Select Case pKey
            ' Any key other than "1" or "2" keeps the form title and leaves both table names
            ' empty, though p_DBKey is still stored.
            Case "1"
                '賃貸
                Me.Text = "CSV出力【賃貸】"
                p_TblName1 = "賃貸_建物"
                p_TblName2 = "賃貸_部屋"
            Case "2"
                '売買
                Me.Text = "CSV出力【売買】"
                p_TblName1 = "売買_建物"
                p_TblName2 = "売買_部屋"
        End Select
        p_DBKey = pKey
        p_DefKey = pDefKey

    End Sub

    ''' <summary>
    ''' The two table names are sent to GetField on load and to OutPutCsv on export.
    ''' </summary>
    Private p_TblName1 As String = ""
    Private p_TblName2 As String = ""
    Private p_DBKey As String = ""
    Private p_DefKey As String = ""

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmOutPutCsv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor

        Dim db As COM_DB
        Dim i As Integer
        Dim s As String
        ' The upper bound 1 gives two slots, so the index i below, 0 or 1, matches each table's
        ' position.
        Dim arrTblName(1) As String

        arrTblName(0) = p_TblName1
        arrTblName(1) = p_TblName2

        Me.Cursor = Cursors.WaitCursor

        db = New COM_DB(dbConnSring)

        For i = 0 To 1
            s = GetField(i, arrTblName(i), db.CONN)
            ' The first failing table stops the load, so the second is not read if the first
            ' fails.
            If s <> "" Then
                MsgBox(s, MsgBoxStyle.Exclamation)
                db.DisConnect()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next

        lstDb.Items.Clear()
        lstCsv.Items.Clear()

        ' Both lists are cleared first because SetListBox is given them to fill for the current
        ' set key.
        s = SetListBox(Me.lstDb, Me.lstCsv, p_DefKey, p_DBKey, db.CONN)
        If s <> "" Then
            MsgBox(s, MsgBoxStyle.Exclamation)
            db.DisConnect()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        SetPullDown(defName, p_DBKey, db.CONN)
        ' The text is set after the pull-down is refilled so the box shows the set passed in.
        defName.Text = p_DefKey

        db.DisConnect()

        butSet.Enabled = True
        ButSetAll.Enabled = True
        butBack.Enabled = True
        butBackAll.Enabled = True
        butUp.Enabled = True
        butDown.Enabled = True

        butCSV.Enabled = True

        ' Defaults to the third delimiter entry; this index goes to OutPutCsv as is.
        cmbKugiri.SelectedIndex = 2

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub butCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCSV.Click
        Dim Msg As String = "CSV出力してよろしいですか？"
        Dim rsltMsg As String = "CSV出力しました。"

        ' Nothing is exported when no column has been chosen.
        If lstCsv.Items.Count = 0 Then Exit Sub

        Dim fName As String

        fName = SaveFile()
        If fName = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim db1 As COM_DB, db2 As COM_DB

        ' OutPutCsv takes two separate connections, and both are closed on the error path and the
        ' success path.
        db1 = New COM_DB(dbConnSring)
        db2 = New COM_DB(dbConnSring)

        Dim sRet As String
        sRet = OutPutCsv(lstCsv, fName, p_TblName1, p_TblName2, chkHeader.Checked, cmbKugiri.SelectedIndex, db1.CONN, db2.CONN)
        If sRet <> "" Then
            db1.DisConnect()
            db2.DisConnect()
            MsgBox(sRet, MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        db1.DisConnect()
        db2.DisConnect()

        MsgBox(rsltMsg, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        If lstCsv.Items.Count = 0 Then Exit Sub

        If MsgBox("登録してよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "") = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Dim db As COM_DB
        Dim dName As String
        Dim rtn As String = ""

        Me.Cursor = Cursors.WaitCursor

        dName = defName.Text
        db = New COM_DB(dbConnSring)
        ' The delete handler calls this with True; here False is passed.
        rtn = SaveField(lstCsv, p_DBKey, dName, False, db.CONN)
        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
        End If
        ' The pull-down is refilled even after an error message, and p_DefKey is then re-read from
        ' its text.
        SetPullDown(defName, p_DBKey, db.CONN)
        p_DefKey = defName.Text
        db.DisConnect()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub defName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles defName.SelectedIndexChanged
        Dim sret As String
        Dim db As New COM_DB(dbConnSring)

        ' Changing the set reloads both lists from the stored set, dropping unsaved changes to
        ' lstCsv.
        p_DefKey = defName.Text
        lstDb.Items.Clear()
        lstCsv.Items.Clear()
        sret = SetListBox(Me.lstDb, Me.lstCsv, p_DefKey, p_DBKey, db.CONN)
        If sret <> "" Then
            MsgBox(sret, MsgBoxStyle.Exclamation)
        End If
        db.DisConnect()

    End Sub

    Private Sub butDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDel.Click
        If lstCsv.Items.Count = 0 Then Exit Sub
        If MsgBox("削除してよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "") = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim db As COM_DB
        Dim dName As String
        Dim rtn As String = ""

        dName = defName.Text
        db = New COM_DB(dbConnSring)
        rtn = SaveField(lstCsv, p_DBKey, dName, True, db.CONN)
        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
        End If
        SetPullDown(defName, p_DBKey, db.CONN)
        p_DefKey = defName.Text
        db.DisConnect()


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub butSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSet.Click
        ' The last argument is 0 when moving toward lstCsv and 1 when moving back to lstDb.
        SetOne(lstDb, lstCsv, 0)
    End Sub

    Private Sub ButSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSetAll.Click
        SetAll(lstDb, lstCsv, 0)
    End Sub

    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click
        SetOne(lstCsv, lstDb, 1)
    End Sub

    Private Sub butBackAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackAll.Click
        SetAll(lstCsv, lstDb, 1)
    End Sub

    Private Sub butUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUp.Click
        ' Only lstCsv can be reordered, since its order is the column order used for export.
        SetUp(lstCsv)
    End Sub

    Private Sub butDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDown.Click
        SetDown(lstCsv)
    End Sub

    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        Me.Close()
    End Sub
End Class
