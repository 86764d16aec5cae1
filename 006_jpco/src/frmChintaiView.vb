' Lists rental property records in a grid and lets the user search, add a property, edit a
' property or one of its rooms, or pick a row to return to the caller. Loading fills the shared
' field table (pCB_FieldName) and the search controls, then runs a first search that may be
' narrowed by the key filter built in the two-key constructor. The building and room buttons read
' the key columns of the current row and pass a WHERE clause to a dialog, then refresh the grid
' afterwards. In key mode, OK copies the chosen row's keys into fields that the caller reads
' through the getters after the form closes.
Imports jp.co.act.common             ' ユーザークラス
Imports jp.co.act.form

Partial Public Class frmChintaiView
    ''' <summary>
    ''' Row count from the last search; the building and room buttons do nothing while it is zero.
    ''' </summary>
    Private p_GridRecCnt As Long = 0
    Private REC1 As Odbc.OdbcDataReader
    ''' <summary>
    ''' Set to "key" only by the two-key constructor; only in that mode does OK look at the current
    ''' row.
    ''' </summary>
    Private _Mode As String
    ''' <summary>
    ''' Initial filter passed to SetGrid; the search button empties it, so it stops applying to
    ''' later refreshes.
    ''' </summary>
    Private _IniWhere As String
    Private _Key1 As String
    Private _Key2 As String
    ''' <summary>
    ''' Keys handed back to the caller; they start as the passed keys and change only when a row is
    ''' confirmed in key mode.
    ''' </summary>
    Private _NewKey1 As String
    Private _NewKey2 As String
    ''' <summary>
    ''' Becomes True only after the user confirms a row in key mode.
    ''' </summary>
    Private _bMentSW As Boolean = False

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Mode = ""
        butOk.Visible = False
    End Sub
    Public Sub New(ByVal pObj As Object)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Mode = ""
        butOk.Visible = False
    End Sub
    Public Sub New(ByVal pKey1 As String, ByVal pKey2 As String)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Mode = "key"
        _Key1 = pKey1
        _Key2 = pKey2

        ' Quotes in the code are doubled for the SQL literal, and 枝番 is added only if it parses as
        ' a whole number. For example, "O'K" and " 12 " give " 物件コード='O''K' AND 枝番=12". A
        ' non-numeric 枝番 is dropped and the filter keeps only the code.
        If _Key1 <> "" Then
            _IniWhere = " 物件コード='" & Replace(_Key1, "'", "''") & "'"
            Dim aEdaban As Long
            If _Key2 <> "" AndAlso Long.TryParse(Trim(_Key2), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, aEdaban) Then
                _IniWhere = _IniWhere & " AND 枝番=" & aEdaban.ToString(System.Globalization.CultureInfo.InvariantCulture)   '2005/01/05 added
            End If
        Else
            _IniWhere = ""
        End If
    End Sub

#End Region
    Public Function getDbKey1() As String
        Return _NewKey1
    End Function
    Public Function getDbKey2() As String
        Return _NewKey2
    End Function
    Public Function getMentSW() As Boolean
        Return _bMentSW
    End Function

    Private Sub frmChintaiView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor

        Dim aComSetComb As New ComSetComb
        ' COMBOBOXにセット（物件種別)
        aComSetComb.Set物件種別Search(物件種別)
        SetDbField()                                'フィールド定義

        ' The three controls in pCB_SearchKey are the fields that the clear button empties.
        ReDim pCB_SearchKey(2)
        pCB_SearchKey(0) = 物件コード
        pCB_SearchKey(1) = Me.物件種別
        pCB_SearchKey(2) = Me.物件名称
        Me.Cursor = Cursors.WaitCursor
        ' Mode 0 refreshes the grid without the "no data" message.
        ExecuteSearch(0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click
        If Trim(pCB_ConnString) = "" Then
            MsgBox("DBパスを設定してください")
            Exit Sub
        End If
        ' An explicit search drops the constructor's key filter.
        _IniWhere = ""
        Me.Cursor = Cursors.WaitCursor
        Call ExecuteSearch(1)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens a connection, fills the grid through SetGrid with _IniWhere, and disconnects before
    ''' any message about an empty result. Only mode 1 (the search button) reports an empty result.
    ''' The count is stored last, so the edit buttons are blocked while it is zero.
    ''' </summary>
    Private Sub ExecuteSearch(ByVal pMode As Integer)
        Dim aDB As New COM_DB(dbConnSring)
        Dim aRecCnt As Long = 0
        p_GridRecCnt = 0
        Dim aMsg As String
        aMsg = SetGrid(DataGrid, aDB.CONN, aRecCnt, , _IniWhere)
        If aMsg <> "" Then
            MsgBox(aMsg, MsgBoxStyle.Exclamation)
        End If
        aDB.DisConnect()
        If pMode = 1 And aRecCnt = 0 Then
            MsgBox("表示データが存在しません。", MsgBoxStyle.Information)
        End If
        p_GridRecCnt = aRecCnt
    End Sub

    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        Call ClearKeyField(pCB_SearchKey)
    End Sub

    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click
        Dim objForm As New frmChintaiTatemono(Me)
        objForm.p_UpdMode = "INSERT"
        objForm.p_UpdDateWhere = ""
        objForm.ShowDialog(Me)
        objForm.Dispose()
        ' After the dialog closes, the grid is searched again so that new or changed rows show.
        Me.Visible = True
        Me.Cursor = Cursors.WaitCursor
        ExecuteSearch(0)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        Me.Close()
    End Sub
    Private Sub butTatemono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTatemono.Click
        If p_GridRecCnt = 0 Then
            Exit Sub
        End If
        Dim aWorkWhere As String
        Dim aSepa As String = ""
        Dim aDelimita As String = ""
        Dim aKey1 As String
        Dim aKey2 As String
        Dim aKey3 As String
        Dim aCell As DataGridCell = DataGrid.CurrentCell()
        Dim aRowNo As Long = aCell.RowNumber()
        Dim aCol As Long = aCell.ColumnNumber()
        ' Cells are read at column i, so the grid columns must follow the row order of
        ' pCB_FieldName. Only the "Key" column (物件コード) goes into the WHERE clause; its delimiter
        ' depends on the type ('…' for Char, #…# for Date, none for Num). 枝番 goes separately into
        ' the dialog's field, and only when it is not blank.
        For i As Integer = 0 To UBound(pCB_FieldName, 1)
            If pCB_FieldName(i, 2) = "Key" Then
                Dim DataType As String = pCB_FieldName(i, 1)
                If DataType = "Char" Then
                    aDelimita = "'"
                ElseIf DataType = "Date" Then
                    aDelimita = "#"
                ElseIf DataType = "Num" Then
                    aDelimita = ""
                End If
                aWorkWhere = aWorkWhere & aSepa & pCB_FieldName(i, 0) & " = "
                aWorkWhere = aWorkWhere & aDelimita & Replace(CStr(DataGrid.Item(aRowNo, i)), "'", "''") & aDelimita
                aSepa = " AND "
            End If
            ' If 枝番 is blank, aKey2 stays unassigned when it is handed to the dialog.
            If pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(aRowNo, i)) <> "" Then
                aKey2 = Trim(DataGrid.Item(aRowNo, i))
            End If
            If pCB_FieldName(i, 2) = "Key3" Then
                aKey3 = Trim(DataGrid.Item(aRowNo, i))
            End If
        Next

        ' Instantiate the dialog box
        Dim aForm As New frmChintaiTatemono(Me)
        aForm.p_UpdDateWhere = aWorkWhere
        aForm.枝番.Text = aKey2
        aForm.p_UpdMode = "UPDATE"
        aForm.ShowDialog(Me)
        aForm.Dispose()
        Me.Visible = True
        Me.Cursor = Cursors.WaitCursor
        ExecuteSearch(0)
        Me.Cursor = Cursors.Default
    End Sub
    '部屋
    Private Sub butHeya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHeya.Click
        If p_GridRecCnt = 0 Then
            Exit Sub
        End If
        Dim aHeyaFlg As Boolean = False
        Dim aTable As String = "賃貸_部屋"
        Dim aCell As DataGridCell = DataGrid.CurrentCell()
        Dim aDelimita As String = ""
        Dim aRowNo As Long = aCell.RowNumber()
        Dim aCol As Long = aCell.ColumnNumber()
        Dim aSepa As String = ""
        Dim aUpdWhere As String
        Dim aKeyOfNew As String
        Dim aKey1 As String
        Dim aEdaban As Integer
        Dim aKey3 As String = ""
        For i As Integer = 0 To UBound(pCB_FieldName, 1)
            ' And binds tighter than Or, so the condition reads Key Or (Key2 And not blank). The
            ' code is always added, and 枝番 only when it is filled. For example, code A01 with 枝番 3
            ' gives "物件コード = 'A01' AND 枝番 = 3" and opens an update; a blank 枝番 leads to an insert.
            If pCB_FieldName(i, 2) = "Key" Or pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(aRowNo, i)) <> "" Then
                Dim DataType As String = pCB_FieldName(i, 1)
                If DataType = "Char" Then
                    aDelimita = "'"
                ElseIf DataType = "Date" Then
                    aDelimita = "#"
                ElseIf DataType = "Num" Then
                    aDelimita = ""
                End If
                aUpdWhere = aUpdWhere & aSepa & pCB_FieldName(i, 0) & " = "
                aUpdWhere = aUpdWhere & aDelimita & Replace(Trim(DataGrid.Item(aRowNo, i)), "'", "''") & aDelimita
                aSepa = " AND "
                If pCB_FieldName(i, 2) = "Key" Then
                    aKey1 = Trim(DataGrid.Item(aRowNo, i))
                End If
                If pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(aRowNo, i)) <> "" Then
                    aHeyaFlg = True
                End If
            End If
            If pCB_FieldName(i, 2) = "Key3" AndAlso pCB_FieldName(i, 2) = "Key3" Then
                aKey3 = Trim(DataGrid.Item(aRowNo, i))
            End If
        Next
        Dim objForm As New frmChintaiHeya(Me)
        ' A filled 枝番 means an existing room row. A blank one means a property row that has no
        ' room yet.
        If aHeyaFlg = True Then
            'UPDATE
            objForm.p_UpdMode = "UPDATE"
            objForm.p_UpdDateWhere = aUpdWhere
        Else
            'INSERT
            Dim aDB As New COM_DB(dbConnSring)
            Dim aMsg As String
            ' Asks for the next free 枝番 for this code in 賃貸_部屋. If an error message comes back,
            ' the connection and dialog are released and nothing opens.
            aMsg = GetNewEdaBan(aTable, aKey1, aDB.CONN, aEdaban)
            If aMsg <> "" Then
                MsgBox(aMsg, MsgBoxStyle.Exclamation)
                aDB.DisConnect()
                objForm.Dispose()
                Exit Sub
            End If
            aDB.DisConnect()

            objForm.p_UpdMode = "INSERT"
            objForm.物件コード.Text = aKey1
            objForm.枝番.Text = aEdaban
            objForm.p_UpdDateWhere = ""
        End If
        objForm.ShowDialog(Me)
        objForm.Dispose()
        Me.Visible = True
        Me.Cursor = Cursors.WaitCursor
        ExecuteSearch(0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SetDbField()
        ' Each row holds the column name, the data type (Char/Num/Date, which picks the literal
        ' delimiter), and a role ("Key" for the code, "Key2" for 枝番, "Key3" and "Key4"), followed
        ' by two display values. The row order must match the grid's column order.
        Dim aWork(,) As String = {{"物件コード", "Char", "Key", "100", "Left"}, _
                                  {"枝番", "Num", "Key2", "40", "Right"}, _
                                  {"物件種別", "Char", "Key3", "90", "Left"}, _
                                  {"物件種目", "Char", "", "90", "Left"}, _
                                  {"物件番号", "Char", "", "120", "Left"}, _
                                  {"物件名称", "Char", "Key4", "150", "Left"}, _
                                  {"部屋番号", "Char", "", "80", "Left"}, _
                                  {"郵便番号", "Char", "", "70", "Left"}, _
                                  {"都道府県", "Char", "", "130", "Left"}, _
                                  {"所在地１", "Char", "", "100", "Left"}, _
                                  {"所在地２", "Char", "", "100", "Left"}, _
                                  {"備考", "Char", "", "150", "Left"}, _
                                  {"沿線１", "Char", "", "50", "Left"}, _
                                  {"賃料_万円", "Char", "", "80", "Right"}, _
                                  {"間取部屋数", "Char", "", "100", "Left"}, _
                                  {"間取", "Char", "", "50", "Left"}}
        pCB_FieldName = aWork
    End Sub

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        _NewKey1 = _Key1
        _NewKey2 = _Key2

        ' If the grid is empty or the user answers No, the passed keys are returned unchanged and
        ' the switch stays False.
        If _Mode = "key" Then           '建物コードが無い画面から選択データを取得する
            If DataGrid.BindingContext(DataGrid.DataSource, DataGrid.DataMember).Count > 0 Then
                If MsgBox("物件データを図面に表示してよろしいですか？", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question, "物件の選択") = MsgBoxResult.Yes Then
                    Dim aCell As DataGridCell = DataGrid.CurrentCell()
                    Dim aRowNo As Long = aCell.RowNumber()
                    Dim aCol As Long = aCell.ColumnNumber()
                    For i As Integer = 0 To UBound(pCB_FieldName, 1)
                        If pCB_FieldName(i, 2) = "Key" Then
                            _NewKey1 = Trim(DataGrid.Item(aRowNo, i))
                        End If
                        ' 枝番 is copied even when it is blank, unlike the building button.
                        If pCB_FieldName(i, 2) = "Key2" Then
                            _NewKey2 = Trim(DataGrid.Item(aRowNo, i))
                        End If
                    Next
                    _bMentSW = True
                End If
            End If
        End If
        Me.Close()
    End Sub
End Class
