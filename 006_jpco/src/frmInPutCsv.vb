' Runs a CSV import screen: the user arranges fields in lstCsv, and the contents and order of that
' list are passed to the import, save and delete actions. The constructor's key picks a pair of
' building and room table names and the window title. Load reads field names for both tables,
' fills lstDb and lstCsv from the saved setting named by p_DefKey, and fills the defName pulldown.
' The move buttons shift items between the two lists. Each database action opens its own COM_DB
' connection and closes it before returning, and each helper reports failure as a non-empty
' string.
Imports jp.co.act.form
Imports jp.co.act.common

Public Class frmInPutCsv

    Dim p_TblName As String = "Q_売買一覧" ''大項目
    Dim p_TblName1 As String = "" '賃貸_建物 '契約大項目
    Dim p_TblName2 As String = "" '賃貸_部屋　契約大項目
    ''' <summary>
    ''' Holds the constructor's key and is passed to SetListBox, SetPullDown and SaveField as the
    ''' key for saved settings.
    ''' </summary>
    Dim p_DBKey As String = ""
    ''' <summary>
    ''' Name of the setting shown; set by the constructor and re-read from defName after a save,
    ''' delete or selection change.
    ''' </summary>
    Dim p_DefKey As String = "" '設定名称

    ''' <summary>
    ''' Leaves both table names and both keys at their empty initial values.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

    Public Sub New(ByVal pKey As String, pDefKey As String)
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Only "1" and "2" are handled; any other key leaves both table names empty and the
        ' designer's title in place.
        Select Case pKey
            Case "1"
                Me.Text = "CSV取込【賃貸】"
                p_TblName1 = "賃貸_建物" '契約大項目
                p_TblName2 = "賃貸_部屋"  '契約大項目
            Case "2"
                Me.Text = "CSV取込【売買】"
                p_TblName1 = "売買_建物"  '契約大項目
                p_TblName2 = "売買_部屋"  '契約大項目
        End Select

        p_DBKey = pKey
        p_DefKey = pDefKey
        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Private Sub frmInPutCsv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        Dim rtn As String
        Dim parmCol() As String = {p_TblName1, p_TblName2}
        Dim i As Integer
        Dim db As COM_DB

        Me.Cursor = Cursors.WaitCursor
        db = New COM_DB(dbConnSring)
        ' The loop bound matches the two entries of parmCol, and i tells GetField which of the two
        ' tables it is reading. The first non-empty message stops loading and closes the
        ' connection. The buttons are enabled only at the end, so an early exit leaves them as the
        ' designer set them.
        For i = 0 To 1
            ''項目名取込
            rtn = Me.GetField(i, parmCol(i), db.CONN)
            If rtn <> "" Then
                MsgBox(rtn, MsgBoxStyle.Exclamation)
                db.DisConnect()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next
        ' Both lists are cleared before SetListBox refills them from setting p_DefKey under
        ' p_DBKey.
        Me.lstDb.Items.Clear()
        Me.lstCsv.Items.Clear()

        rtn = Me.SetListBox(lstDb, lstCsv, p_DefKey, p_DBKey, db.CONN)

        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
            db.DisConnect()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'DB抽出条件項目
        Me.SetPullDown(defName, p_DBKey, db.CONN)
        ' After the pulldown is refilled, its text is set back to the setting name passed in.
        Me.defName.Text = p_DefKey

        db.DisConnect()

        butSet.Enabled = True
        ButSetAll.Enabled = True
        butBack.Enabled = True
        butBackAll.Enabled = True
        butUp.Enabled = True
        butDown.Enabled = True
        butCSV.Enabled = True
        ' Preselects the third delimiter entry; InPutCsv receives this index, not the text.
        cmbKugiri.SelectedIndex = 2
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub butCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCSV.Click
        Dim msg As String = "CSV取込してよろしいですか？"
        Dim msgComp As String = "CSV取込しました。"
        Dim rtn As String
        Dim CsvPath As String
        Dim db As COM_DB

        ' Nothing is imported unless lstCsv has at least one entry. The file dialog comes before
        ' the confirmation, and the connection opens only after both, so a cancel touches no
        ' database.
        If lstCsv.Items.Count = 0 Then
            Exit Sub
        End If

        CsvPath = Me.OpenFile()
        If CsvPath = "" Then
            Exit Sub
        End If
        If MsgBox(msg, MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        db = New COM_DB(dbConnSring)
        ' Passes the ordered lstCsv, both table names, the header checkbox and the delimiter
        ' index; a non-empty result is an error message.
        rtn = InPutCsv(lstCsv, CsvPath, p_TblName1, p_TblName2, chkHeader.Checked, cmbKugiri.SelectedIndex, db.CONN)
        If rtn <> "" Then
            db.DisConnect()
            MsgBox(rtn, MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        db.DisConnect()

        MsgBox(msgComp, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
    End Sub

    '登録ボタンクリック
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Dim db As COM_DB
        Dim rtn As String = ""
        Dim defKey As String
        If lstCsv.Items.Count = 0 Then
            Exit Sub
        End If
        If MsgBox("登録してよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        defKey = Me.defName.Text
        db = New COM_DB(dbConnSring)
        ' False marks this as a save; butDel_Click calls the same method with True.
        rtn = SaveField(lstCsv, p_DBKey, defKey, False, db.CONN)
        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
        End If
        'DB抽出条件項目
        Me.SetPullDown(defName, p_DBKey, db.CONN)
        p_DefKey = Me.defName.Text
        db.DisConnect()
        Me.Cursor = Cursors.Default

    End Sub
    ''削除ボタンのクリックイベント
    Private Sub butDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDel.Click
        Dim db As COM_DB
        Dim rtn As String = ""
        Dim defKey As String
        If lstCsv.Items.Count = 0 Then
            Exit Sub
        End If
        If MsgBox("削除してよろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        defKey = Me.defName.Text
        db = New COM_DB(dbConnSring)
        rtn = SaveField(Me.lstCsv, p_DBKey, defKey, True, db.CONN)
        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
        End If
        'DB抽出条件項目
        SetPullDown(defName, p_DBKey, db.CONN)
        p_DefKey = defName.Text
        db.DisConnect()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The third argument is 0 when moving from lstDb to lstCsv and 1 in the reverse direction, as
    ''' in butBack_Click.
    ''' </summary>
    Private Sub butSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSet.Click
        SetOne(Me.lstDb, Me.lstCsv, 0)
    End Sub

    Private Sub ButSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSetAll.Click
        SetAll(Me.lstDb, Me.lstCsv, 0)
    End Sub

    Private Sub butBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBack.Click
        SetOne(Me.lstCsv, Me.lstDb, 1)
    End Sub

    Private Sub butBackAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackAll.Click
        SetAll(Me.lstCsv, Me.lstDb, 1)
    End Sub

    Private Sub butUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUp.Click
        ' Up and down reorder only lstCsv, whose order is what import and save use.
        SetUp(lstCsv)
    End Sub

    Private Sub butDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDown.Click
        SetDown(lstCsv)
    End Sub


    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        Me.Close()
    End Sub

    ' No control named butPath is on this form, so nothing can join this handler; butCSV_Click
    ' opens the same file dialog itself.
    Private Sub butPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim rtn As String
        rtn = Me.OpenFile()

    End Sub


    ''' <summary>
    ''' Reloads both lists for the newly chosen setting. Unlike Load, it does not re-read field
    ''' names or change the cursor. The connection is closed whether or not SetListBox reports an
    ''' error.
    ''' </summary>
    Private Sub defName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles defName.SelectedIndexChanged
        Dim db As New COM_DB(dbConnSring)

        p_DefKey = Me.defName.Text
        Me.lstDb.Items.Clear()
        Me.lstCsv.Items.Clear()

        Dim rtn As String = Me.SetListBox(lstDb, lstCsv, p_DefKey, p_DBKey, db.CONN)
        If rtn <> "" Then
            MsgBox(rtn, MsgBoxStyle.Exclamation)
        End If

        db.DisConnect()
    End Sub

End Class
