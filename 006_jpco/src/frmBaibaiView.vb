' Lists property records in a data grid and opens modal dialogs to view, add or edit the building
' or room record behind a selected row. Loading the form first fills pCB_FieldName with the column
' table, then runs a search filtered by any 物件コード and 枝番 given to the constructor. The handlers
' read that table's key roles (Key, Key2, Key3) to turn the current grid row into WHERE text or
' prefilled fields for frmBaibaiTatemono or frmBaibaiHeya. After each dialog closes, the grid is
' searched again without a message. p_GridRecCnt holds the last search's row count and gates the
' row-based buttons, while the OK handler saves the chosen row's keys for the caller to read back
' through the getters.
Option Strict Off
Option Explicit On 
Imports jp.co.act.common
Imports jp.co.act.form
Imports Microsoft.Win32
Public Class frmBaibaiView

	''' <summary>
	''' Row count from the most recent ExecuteSearch. The building and room handlers exit at once
	''' while it is 0, so they never read a current cell in an empty grid.
	''' </summary>
	Private p_GridRecCnt As Long = 0

	'一覧からレコードを参照
	Dim REC1 As System.Data.Odbc.OdbcDataReader

	'FormLoad内で使用
	Private _Mode As String
    ''' <summary>
    ''' WHERE text (without the WHERE keyword) passed to SetGrid on every ExecuteSearch. The key
    ''' constructor builds it, and a manual search clears it for the rest of the form's life.
    ''' </summary>
    Private _IniWhere As String
    Private _Key1 As String
    Private _Key2 As String

    'フォームOks時に使用
    Private _NewKey1 As String
    ''' <summary>
    ''' Keys handed back to the caller after OK. They start as the constructor keys and are replaced
    ''' by the selected row's keys only when the user confirms.
    ''' </summary>
    Private _NewKey2 As String
    ''' <summary>
    ''' Set to True only when the user confirms a row in key mode, so the caller can tell a real
    ''' selection from a plain close.
    ''' </summary>
    Private _bMentSW As Boolean = False

	Public Sub New()
		MyBase.New()

		'このメソッド呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

        ' An empty mode and an empty filter mean the first search lists every record and OK never
        ' replaces the keys.
        _Mode = ""
        _Key1 = ""
        _Key2 = ""
        _IniWhere = ""
        butOk.Visible = False

    End Sub

    Public Sub New(ByVal pObj As Object)
        MyBase.New()

        'このメソッド呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' pObj is not read, so this constructor sets the same state as the parameterless one.
        _Mode = ""
        _Key1 = ""
        _Key2 = ""
        _IniWhere = ""
        butOk.Visible = False

    End Sub

    '区画からの呼び出し
    Public Sub New(ByVal pKey1 As String, ByVal pKey2 As String)
        MyBase.New()

        'このメソッド呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' "key" mode is the only mode in which butOk_Click reads a row's keys back out of the
        ' grid.
        _Mode = "key"
        _Key1 = pKey1
        _Key2 = pKey2
        ' A blank pKey1 means no filter at all, even when pKey2 is given, because 枝番 is only added
        ' inside this branch.
        If _Key1 <> "" Then
            ' Single quotes are doubled so the code stays one SQL string literal. For example,
            ' pKey1 "B'12" gives " 物件コード='B''12'".
            _IniWhere = " 物件コード='" & Replace(_Key1, "'", "''") & "'"
            If _Key2 <> "" Then
                ' pKey2 is added without quotes, as a number. With pKey1 "B12" and pKey2 "3", the
                ' filter becomes " 物件コード='B12' AND 枝番=3".
                _IniWhere = _IniWhere & " AND 枝番=" & _Key2
            End If
        Else
            _IniWhere = ""
        End If

    End Sub

    ''' <summary>
    ''' Read by the caller after the form closes. The value is Nothing unless butOk_Click has run,
    ''' since only that handler assigns it.
    ''' </summary>
    Public Function getDbKey1() As String
        Return _NewKey1
    End Function
    Public Function getDbKey2() As String
        Return _NewKey2
    End Function
    ''' <summary>
    ''' True only after OK was confirmed on a non-empty grid in key mode.
    ''' </summary>
    Public Function getMentSW() As Boolean
        Return _bMentSW
    End Function
    '#Region " FormLoad内の処理 "
    Private Sub frmBaibaiView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters here. The combo box and the column table (SetDbField) must be ready
        ' before ExecuteSearch(0), because SetGrid and the key-building loops depend on
        ' pCB_FieldName. pCB_SearchKey holds the three search controls that the clear button
        ' resets.
        Me.BackColor = baseScreenColor

        Dim obj As New ComSetComb
        'コンボボックスの設定(キーフィールドインスタンス生成)
        ComSetComb.Set物件種類Search(物件種類)

        'ＤＢテーブルの項目フィールド組込み
        SetDbField()

        '検索条件のコントロールセット
        Me.pCB_SearchKey = New Object(2) {物件コード, 物件種類, 物件名称}
        'フォームのカーソル（砂時計）
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データグリッドのデータ検索
        Call ExecuteSearch(0)
        'フォームのカーソル（元に戻す）
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    '#End Region

    '#Region " 検索処理 "
    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click

        'DBパス設定チェック
        If Trim(Me.pCB_ConnString) = "" Then
            ' Stops before the wait cursor is set and before any connection is opened, so nothing
            ' has to be undone.
            MsgBox("DBパスを設定してください")
            Exit Sub
        End If

        ' Dropping the constructor filter means this search and every later refresh, including
        ' those after the dialogs, no longer restrict to the passed 物件コード and 枝番.
        _IniWhere = ""

        'フォームのカーソル（砂時計）
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データグリッドのデータ検索
        Call ExecuteSearch(1)
        'フォームのカーソル（元に戻す）
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' pMode 1 marks a search the user started and is the only mode that reports an empty result.
    ''' Mode 0 is used on load and after the dialogs, so those refreshes stay silent.
    ''' </summary>
    Private Sub ExecuteSearch(ByVal pMode As Integer)

        jp.co.act.form.COM_DEBUG.PutLog("COM_DB:CONNECT：" & Me.pCB_ConnString)
        'DB接続
        Dim db As New COM_DB(dbConnSring)

        '検索実行
        Dim GridRecCnt As Long = 0
        ' p_GridRecCnt is reset before the grid is refilled, so the row buttons stay disabled if
        ' the search stops before the final assignment.
        p_GridRecCnt = 0
        'グリッドにデータセット
        Dim msg As String = SetGrid(Me.DataGrid, db.CONN, GridRecCnt, "", _IniWhere)
        ' A non-empty string from SetGrid is an error message. The connection is still closed
        ' below, and the count read back is still stored.
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
        End If
        'DB切断
        db.DisConnect()

        ' Both conditions must hold. A user search that finds no rows shows an information
        ' message, while a silent refresh with zero rows only leaves p_GridRecCnt at 0.
        If pMode = 1 And GridRecCnt = 0 Then
            MsgBox("表示データが存在しません。", MsgBoxStyle.Information)
        End If

        ' GridRecCnt is read back after SetGrid as the number of rows shown. That number then
        ' controls whether the building and room buttons act.
        p_GridRecCnt = GridRecCnt

    End Sub

    '#End Region

    '#Region " クリア処理 "
    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        '検索キーフィールドクリア処理
        Me.ClearKeyField(Me.pCB_SearchKey)
    End Sub
    '#End Region

    '#Region " 新規登録処理 "
    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click
        'フォームロード
        Dim objForm As New frmBaibaiTatemono(Me)
        ' INSERT mode with an empty WHERE opens the building dialog blank, so no grid row is
        ' needed. For that reason this button skips the p_GridRecCnt check.
        objForm.p_UpdMode = "INSERT"
        objForm.p_UpdDateWhere = ""
        ' ShowDialog blocks until the dialog closes. Disposing the dialog and refreshing the grid
        ' only after that point means the new record is shown.
        Call objForm.ShowDialog(Me)
        Call objForm.Dispose()
        ' The form is made visible again after the dialog, then refreshed with mode 0 so the user
        ' gets no "no data" message.
        Me.Visible = True

        'フォームのカーソル（砂時計）
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データグリッドのデータ検索
        Call ExecuteSearch(0)
        'フォームのカーソル（元に戻す）
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '#End Region

    '#Region " 戻る処理 "
    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        ' Closing here leaves _bMentSW False and the keys unset, so a caller reading getMentSW
        ' sees no selection.
        Me.Close()
    End Sub
    '#End Region


    '#Region " 建物情報へボタン "
    Private Sub butTatemono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTatemono.Click

        ' With no rows there is no current cell to read keys from, so the button does nothing.
        If p_GridRecCnt = 0 Then
            Exit Sub
        End If

        ' sKANMA_WHERE is empty before the first key and " AND " after it, so the clauses join
        ' without a leading AND. The unset sKey is treated as empty by string concatenation.
        Dim sKANMA_WHERE As String = ""
        Dim sKANMA As String = ""
        Dim sKey As String
        Dim sKey2 As String
        Dim sKey3 As String

        ' グリッドでカーソルのある位置を取得する.
        Dim dgc As System.Windows.Forms.DataGridCell
        Dim objForm As frmBaibaiTatemono
        Dim i As Integer
        Dim GridRow As Long
        Dim GridCol As Long

        ' The current cell's row number picks the record. Column i of the grid is read as field i
        ' of pCB_FieldName, so the grid's column order must match the row order in SetDbField.
        dgc = DataGrid.CurrentCell
        GridRow = dgc.RowNumber
        GridCol = dgc.ColumnNumber

        ' Builds the WHERE clause from every field marked "Key". The current table has only 物件コード
        ' marked that way, so the clause holds one condition, and 枝番 is passed to the dialog
        ' separately.
        For i = 0 To UBound(pCB_FieldName)
            'キーフィールド
            If pCB_FieldName(i, 2) = "Key" Then

                ' The quote style comes from the field type: Char uses single quotes, Date uses #
                ' and Num uses none. Any other type keeps the previous field's quote character.
                Select Case pCB_FieldName(i, 1)
                    Case "Char"
                        sKANMA = "'"
                    Case "Date"
                        sKANMA = "#"
                    Case "Num"
                        sKANMA = ""
                End Select
                ' Produces text such as "物件コード = 'A01'". Each further key field would add " AND
                ' name = value".
                sKey = sKey & sKANMA_WHERE & pCB_FieldName(i, 0) & " = "
                ' The cell is converted to text and its single quotes are doubled. For example,
                ' A'01 becomes 'A''01', which keeps the literal intact.
                sKey = sKey & sKANMA & Replace(CStr(DataGrid.Item(GridRow, i)), "'", "''") & sKANMA
                sKANMA_WHERE = " AND "
            End If
            'キーフィールド2
            If pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(GridRow, i)) <> "" Then
                ' 枝番 is copied only when non-blank. A blank 枝番 leaves sKey2 unset, and the
                ' dialog's field gets that value.
                sKey2 = Trim(DataGrid.Item(GridRow, i))
            End If
            'キーフィールド3
            If pCB_FieldName(i, 2) = "Key3" Then sKey3 = Trim(DataGrid.Item(GridRow, i))

        Next

        ' The building dialog always opens in UPDATE mode here, located by the 物件コード clause, with
        ' 枝番 placed in its own text box.
        objForm = New frmBaibaiTatemono(Me)
        ' sKey carries only the Key-role fields, so 枝番 never appears in this WHERE text.
        objForm.p_UpdDateWhere = sKey
        objForm.枝番.Text = sKey2
        objForm.p_UpdMode = "UPDATE"
        Call objForm.ShowDialog(Me)
        Call objForm.Dispose()
        Me.Visible = True

        'フォームのカーソル（砂時計）
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データグリッドのデータ検索
        Call ExecuteSearch(0)
        'フォームのカーソル（元に戻す）
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    '#End Region

    '#Region " 部屋情報へボタン "
    Private Sub butHeya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHeya.Click

        ' Same guard as the building button: no rows means no current row to read keys from.
        If p_GridRecCnt = 0 Then
            Exit Sub
        End If

        ' Table name passed to GetNewEdaBan when a new 枝番 must be issued for an insert.
        Dim sTABLE As String = "売買_部屋"
        Dim sKANMA As String = ""
        Dim sKANMA_WHERE As String = ""
        Dim sUpd_WHERE As String
        Dim sKEY1 As String
        Dim sKey3 As String = ""
        ' Becomes True when the selected row already has a non-blank 枝番. That chooses UPDATE of
        ' that room instead of INSERT of a new one.
        Dim MentSw As Boolean = False
        Dim sMsg As String

        'グリッドでカーソルのある位置を取得する.
        Dim dgc As System.Windows.Forms.DataGridCell
        Dim GridRow As Long
        Dim GridCol As Long

        Dim objForm As frmBaibaiHeya
        Dim i As Integer
        Dim iNewEda As Integer

        dgc = DataGrid.CurrentCell
        GridRow = dgc.RowNumber
        GridCol = dgc.ColumnNumber

        ' Unlike the building button, this WHERE clause includes 枝番 when present. A row with 物件コード
        ' A01 and 枝番 2 gives "物件コード = 'A01' AND 枝番 = 2", and a blank 枝番 gives only "物件コード =
        ' 'A01'".
        For i = 0 To UBound(pCB_FieldName)
            'キーフィールド
            If pCB_FieldName(i, 2) = "Key" Or (pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(GridRow, i)) <> "") Then
                '部屋情報に値がある場合、選択行を更新（区画情報−＞部屋更新は省く）


                Select Case pCB_FieldName(i, 1)
                    Case "Char"
                        sKANMA = "'"
                    Case "Date"
                        sKANMA = "#"
                    Case "Num"
                        sKANMA = ""
                End Select
                ' sUpd_WHERE starts unset and is treated as empty in the first concatenation. "
                ' AND " goes in only from the second key onward.
                sUpd_WHERE = sUpd_WHERE & sKANMA_WHERE & pCB_FieldName(i, 0) & " = "
                ' The cell is trimmed before quotes are doubled, so padding in the grid does not
                ' become part of the literal.
                sUpd_WHERE = sUpd_WHERE & sKANMA & Replace(Trim(DataGrid.Item(GridRow, i)), "'", "''") & sKANMA
                sKANMA_WHERE = " AND "

                ' The bare 物件コード is kept apart from the WHERE text, because the insert path needs
                ' it for numbering and for prefilling the dialog.
                If pCB_FieldName(i, 2) = "Key" Then sKEY1 = Trim(DataGrid.Item(GridRow, i))
                ' MentSw is only ever set to True. It stays False when 枝番 is blank or when no
                ' field is marked Key2.
                If pCB_FieldName(i, 2) = "Key2" And Trim(DataGrid.Item(GridRow, i)) <> "" Then MentSw = True

            End If
            'キーフィールド3
            If pCB_FieldName(i, 2) = "Key3" Then
                If pCB_FieldName(i, 2) = "Key3" Then sKey3 = Trim(DataGrid.Item(GridRow, i))
            End If

        Next

        ' The dialog is created before the branch, so the insert path must dispose it itself if
        ' numbering fails.
        objForm = New frmBaibaiHeya(Me)

        ' UPDATE passes the full key clause. The insert branch below leaves the WHERE empty and
        ' prefills the keys instead.
        If MentSw = True Then
            objForm.p_UpdMode = "UPDATE"
            objForm.p_UpdDateWhere = sUpd_WHERE
        Else

            'DB接続
            Dim db As New COM_DB(dbConnSring)

            ' A new 枝番 for this 物件コード is requested in 売買_部屋 and read back through iNewEda. A
            ' non-empty return string means the request failed.
            sMsg = GetNewEdaBan(sTABLE, sKEY1, db.CONN, iNewEda)
            ' On failure the message is shown, the connection closed and the unshown dialog
            ' disposed. The handler then returns without refreshing the grid.
            If sMsg <> "" Then
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
                'DB切断
                db.DisConnect()
                objForm.Dispose()
                Exit Sub
            End If

            'DB切断
            db.DisConnect()

            ' INSERT mode opens the room dialog with the selected 物件コード and the newly issued 枝番,
            ' so the new room is tied to that property.
            objForm.p_UpdMode = "INSERT"
            objForm.物件コード.Text = sKEY1
            ' The integer is put into the Text property through implicit conversion, which Option
            ' Strict Off allows.
            objForm.枝番.Text = iNewEda
            objForm.p_UpdDateWhere = ""

        End If

        ' 物件種類 (the Key3 field) goes to the room dialog in both branches. It is empty if no field
        ' is marked Key3.
        objForm.p_BuSyu = sKey3

        Call objForm.ShowDialog(Me)
        Call objForm.Dispose()
        Me.Visible = True

        'フォームのカーソル（砂時計）
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データグリッドのデータ検索
        Call ExecuteSearch(0)
        'フォームのカーソル（元に戻す）
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    '#End Region

    '#Region " ＤＢテーブルの項目フィールド組込み "
    Private Sub SetDbField()

        ' Builds a 15 by 5 table (indexes 0–14 and 0–4) that replaces pCB_FieldName as a whole.
        ' Each row is one grid column: name, type (Char or Num), key role, a numeric string, and
        ' Left or Right. This form itself reads only the first three entries.
        Dim buf(,) As String = New String(14, 4) {}
        '物件コード
        buf(0, 0) = "物件コード"
        buf(0, 1) = "Char"
        buf(0, 2) = "Key"
        buf(0, 3) = "100"
        buf(0, 4) = "Left"
        '枝番
        buf(1, 0) = "枝番"
        buf(1, 1) = "Num"
        ' The Key2 role marks 枝番. The room button treats a non-blank 枝番 as an existing room, and
        ' OK copies it into _NewKey2.
        buf(1, 2) = "Key2"
        buf(1, 3) = "40"
        buf(1, 4) = "Right"
        '物件種類
        buf(2, 0) = "物件種類"
        buf(2, 1) = "Char"
        ' The Key3 role marks 物件種類, which the building handler reads and the room handler passes
        ' on as p_BuSyu.
        buf(2, 2) = "Key3"
        buf(2, 3) = "90"
        buf(2, 4) = "Left"
        '物件番号
        buf(3, 0) = "物件番号"
        buf(3, 1) = "Char"
        buf(3, 2) = ""
        buf(3, 3) = "120"
        buf(3, 4) = "Left"
        '物件名称
        buf(4, 0) = "物件名称"
        buf(4, 1) = "Char"
        ' The Key4 role is not read by any handler in this form.
        buf(4, 2) = "Key4"
        buf(4, 3) = "150"
        buf(4, 4) = "Left"
        '部屋番号
        buf(5, 0) = "部屋番号"
        buf(5, 1) = "Char"
        buf(5, 2) = ""
        buf(5, 3) = "80"
        buf(5, 4) = "Left"
        '郵便番号
        buf(6, 0) = "郵便番号"
        buf(6, 1) = "Char"
        buf(6, 2) = ""
        buf(6, 3) = "70"
        buf(6, 4) = "Left"
        '所在地_都道府県
        buf(7, 0) = "所在地_都道府県"
        buf(7, 1) = "Char"
        buf(7, 2) = ""
        buf(7, 3) = "130"
        buf(7, 4) = "Left"
        '所在地１
        buf(8, 0) = "所在地１"
        buf(8, 1) = "Char"
        buf(8, 2) = ""
        buf(8, 3) = "100"
        buf(8, 4) = "Left"
        '所在地２
        buf(9, 0) = "所在地２"
        buf(9, 1) = "Char"
        buf(9, 2) = ""
        buf(9, 3) = "100"
        buf(9, 4) = "Left"
        '備考
        buf(10, 0) = "備考"
        buf(10, 1) = "Char"
        buf(10, 2) = ""
        buf(10, 3) = "150"
        buf(10, 4) = "Left"
        '沿線１
        buf(11, 0) = "沿線１"
        buf(11, 1) = "Char"
        buf(11, 2) = ""
        buf(11, 3) = "50"
        buf(11, 4) = "Left"
        '価格_万円
        buf(12, 0) = "価格_万円"
        buf(12, 1) = "Char"
        buf(12, 2) = ""
        buf(12, 3) = "80"
        buf(12, 4) = "Right"
        '間取１部屋数
        buf(13, 0) = "間取１部屋数"
        buf(13, 1) = "Char"
        buf(13, 2) = ""
        buf(13, 3) = "100"
        buf(13, 4) = "Left"
        '間取１
        buf(14, 0) = "間取１"
        buf(14, 1) = "Char"
        buf(14, 2) = ""
        buf(14, 3) = "50"
        buf(14, 4) = "Left"

        ' The array is assigned only once it is fully filled, so row i here must stay the same as
        ' grid column i read by the key loops.
        pCB_FieldName = buf

    End Sub

    ''' <summary>
    ''' Writes names, types and key roles into rows 0–131 of the existing pCB_FieldName without
    ''' replacing the array. It therefore needs an array of at least 132 rows and 3 columns to be in
    ''' place first, and it sets no width or alignment entries.
    ''' </summary>
    Private Sub SetDbFieldXXX()

        '物件コード
        Me.pCB_FieldName(0, 0) = "物件コード"
        Me.pCB_FieldName(0, 1) = "Char"
        Me.pCB_FieldName(0, 2) = "Key"
        '物件登録日
        Me.pCB_FieldName(1, 0) = "物件登録日"
        Me.pCB_FieldName(1, 1) = "Char"
        Me.pCB_FieldName(1, 2) = ""
        '物件更新日
        Me.pCB_FieldName(2, 0) = "物件更新日"
        Me.pCB_FieldName(2, 1) = "Char"
        Me.pCB_FieldName(2, 2) = ""
        '物件種類
        Me.pCB_FieldName(3, 0) = "物件種類"
        Me.pCB_FieldName(3, 1) = "Char"
        Me.pCB_FieldName(3, 2) = ""
        '郵便番号
        Me.pCB_FieldName(4, 0) = "郵便番号"
        Me.pCB_FieldName(4, 1) = "Char"
        Me.pCB_FieldName(4, 2) = ""
        '所在地_都道府県
        Me.pCB_FieldName(5, 0) = "所在地_都道府県"
        Me.pCB_FieldName(5, 1) = "Char"
        Me.pCB_FieldName(5, 2) = ""
        '所在地１
        Me.pCB_FieldName(6, 0) = "所在地１"
        Me.pCB_FieldName(6, 1) = "Char"
        Me.pCB_FieldName(6, 2) = ""
        '所在地２
        Me.pCB_FieldName(7, 0) = "所在地２"
        Me.pCB_FieldName(7, 1) = "Char"
        Me.pCB_FieldName(7, 2) = ""
        '備考
        Me.pCB_FieldName(8, 0) = "備考"
        Me.pCB_FieldName(8, 1) = "Char"
        Me.pCB_FieldName(8, 2) = ""
        '沿線１
        Me.pCB_FieldName(9, 0) = "沿線１"
        Me.pCB_FieldName(9, 1) = "Char"
        Me.pCB_FieldName(9, 2) = ""
        '駅１
        Me.pCB_FieldName(10, 0) = "駅１"
        Me.pCB_FieldName(10, 1) = "Char"
        Me.pCB_FieldName(10, 2) = ""
        '徒歩１
        Me.pCB_FieldName(11, 0) = "徒歩１"
        Me.pCB_FieldName(11, 1) = "Char"
        Me.pCB_FieldName(11, 2) = ""
        'バス停１
        Me.pCB_FieldName(12, 0) = "バス停１"
        Me.pCB_FieldName(12, 1) = "Char"
        Me.pCB_FieldName(12, 2) = ""
        'バス１
        Me.pCB_FieldName(13, 0) = "バス１"
        Me.pCB_FieldName(13, 1) = "Char"
        Me.pCB_FieldName(13, 2) = ""
        '停歩１
        Me.pCB_FieldName(14, 0) = "停歩１"
        Me.pCB_FieldName(14, 1) = "Char"
        Me.pCB_FieldName(14, 2) = ""
        '車１
        Me.pCB_FieldName(15, 0) = "車１"
        Me.pCB_FieldName(15, 1) = "Char"
        Me.pCB_FieldName(15, 2) = ""
        '距離１
        Me.pCB_FieldName(16, 0) = "距離１"
        Me.pCB_FieldName(16, 1) = "Char"
        Me.pCB_FieldName(16, 2) = ""
        '沿線２
        Me.pCB_FieldName(17, 0) = "沿線２"
        Me.pCB_FieldName(17, 1) = "Char"
        Me.pCB_FieldName(17, 2) = ""
        '駅２
        Me.pCB_FieldName(18, 0) = "駅２"
        Me.pCB_FieldName(18, 1) = "Char"
        Me.pCB_FieldName(18, 2) = ""
        '徒歩２
        Me.pCB_FieldName(19, 0) = "徒歩２"
        Me.pCB_FieldName(19, 1) = "Char"
        Me.pCB_FieldName(19, 2) = ""
        'バス停２
        Me.pCB_FieldName(20, 0) = "バス停２"
        Me.pCB_FieldName(20, 1) = "Char"
        Me.pCB_FieldName(20, 2) = ""
        'バス２
        Me.pCB_FieldName(21, 0) = "バス２"
        Me.pCB_FieldName(21, 1) = "Char"
        Me.pCB_FieldName(21, 2) = ""
        '停歩２
        Me.pCB_FieldName(22, 0) = "停歩２"
        Me.pCB_FieldName(22, 1) = "Char"
        Me.pCB_FieldName(22, 2) = ""
        '車２
        Me.pCB_FieldName(23, 0) = "車２"
        Me.pCB_FieldName(23, 1) = "Char"
        Me.pCB_FieldName(23, 2) = ""
        '距離２
        Me.pCB_FieldName(24, 0) = "距離２"
        Me.pCB_FieldName(24, 1) = "Char"
        Me.pCB_FieldName(24, 2) = ""
        '最多価格
        Me.pCB_FieldName(25, 0) = "最多価格"
        Me.pCB_FieldName(25, 1) = "Char"
        Me.pCB_FieldName(25, 2) = ""
        '最多価格物件数
        Me.pCB_FieldName(26, 0) = "最多価格物件数"
        Me.pCB_FieldName(26, 1) = "Char"
        Me.pCB_FieldName(26, 2) = ""
        '最多価格物件単位
        Me.pCB_FieldName(27, 0) = "最多価格物件単位"
        Me.pCB_FieldName(27, 1) = "Char"
        Me.pCB_FieldName(27, 2) = ""
        '地目
        Me.pCB_FieldName(28, 0) = "地目"
        Me.pCB_FieldName(28, 1) = "Char"
        Me.pCB_FieldName(28, 2) = ""
        '地勢
        Me.pCB_FieldName(29, 0) = "地勢"
        Me.pCB_FieldName(29, 1) = "Char"
        Me.pCB_FieldName(29, 2) = ""
        '地勢_傾斜地
        Me.pCB_FieldName(30, 0) = "地勢_傾斜地"
        Me.pCB_FieldName(30, 1) = "Char"
        Me.pCB_FieldName(30, 2) = ""
        '高度地区
        Me.pCB_FieldName(31, 0) = "高度地区"
        Me.pCB_FieldName(31, 1) = "Char"
        Me.pCB_FieldName(31, 2) = ""
        '防火地域
        Me.pCB_FieldName(32, 0) = "防火地域"
        Me.pCB_FieldName(32, 1) = "Char"
        Me.pCB_FieldName(32, 2) = ""
        '土地面積基準
        Me.pCB_FieldName(33, 0) = "土地面積基準"
        Me.pCB_FieldName(33, 1) = "Char"
        Me.pCB_FieldName(33, 2) = ""
        '接道種別１
        Me.pCB_FieldName(34, 0) = "接道種別１"
        Me.pCB_FieldName(34, 1) = "Char"
        Me.pCB_FieldName(34, 2) = ""
        '接道方向１
        Me.pCB_FieldName(35, 0) = "接道方向１"
        Me.pCB_FieldName(35, 1) = "Char"
        Me.pCB_FieldName(35, 2) = ""
        '接道幅員１
        Me.pCB_FieldName(36, 0) = "接道幅員１"
        Me.pCB_FieldName(36, 1) = "Char"
        Me.pCB_FieldName(36, 2) = ""
        '接道接面幅１
        Me.pCB_FieldName(37, 0) = "接道接面幅１"
        Me.pCB_FieldName(37, 1) = "Char"
        Me.pCB_FieldName(37, 2) = ""
        '接道位置指定１
        Me.pCB_FieldName(38, 0) = "接道位置指定１"
        Me.pCB_FieldName(38, 1) = "Char"
        Me.pCB_FieldName(38, 2) = ""
        '接道高低１
        Me.pCB_FieldName(39, 0) = "接道高低１"
        Me.pCB_FieldName(39, 1) = "Char"
        Me.pCB_FieldName(39, 2) = ""
        '接道高低１・ｍ
        Me.pCB_FieldName(40, 0) = "接道高低１・ｍ"
        Me.pCB_FieldName(40, 1) = "Char"
        Me.pCB_FieldName(40, 2) = ""
        '接道舗装１
        Me.pCB_FieldName(41, 0) = "接道舗装１"
        Me.pCB_FieldName(41, 1) = "Char"
        Me.pCB_FieldName(41, 2) = ""
        '接道種別２
        Me.pCB_FieldName(42, 0) = "接道種別２"
        Me.pCB_FieldName(42, 1) = "Char"
        Me.pCB_FieldName(42, 2) = ""
        '接道方向２
        Me.pCB_FieldName(43, 0) = "接道方向２"
        Me.pCB_FieldName(43, 1) = "Char"
        Me.pCB_FieldName(43, 2) = ""
        '接道幅員２
        Me.pCB_FieldName(44, 0) = "接道幅員２"
        Me.pCB_FieldName(44, 1) = "Char"
        Me.pCB_FieldName(44, 2) = ""
        '接道接面幅２
        Me.pCB_FieldName(45, 0) = "接道接面幅２"
        Me.pCB_FieldName(45, 1) = "Char"
        Me.pCB_FieldName(45, 2) = ""
        '接道位置指定２
        Me.pCB_FieldName(46, 0) = "接道位置指定２"
        Me.pCB_FieldName(46, 1) = "Char"
        Me.pCB_FieldName(46, 2) = ""
        '接道高低２
        Me.pCB_FieldName(47, 0) = "接道高低２"
        Me.pCB_FieldName(47, 1) = "Char"
        Me.pCB_FieldName(47, 2) = ""
        '接道高低２・ｍ
        Me.pCB_FieldName(48, 0) = "接道高低２・ｍ"
        Me.pCB_FieldName(48, 1) = "Char"
        Me.pCB_FieldName(48, 2) = ""
        '接道舗装２
        Me.pCB_FieldName(49, 0) = "接道舗装２"
        Me.pCB_FieldName(49, 1) = "Char"
        Me.pCB_FieldName(49, 2) = ""
        '接道種別３
        Me.pCB_FieldName(50, 0) = "接道種別３"
        Me.pCB_FieldName(50, 1) = "Char"
        Me.pCB_FieldName(50, 2) = ""
        '接道方向３
        Me.pCB_FieldName(51, 0) = "接道方向３"
        Me.pCB_FieldName(51, 1) = "Char"
        Me.pCB_FieldName(51, 2) = ""
        '接道幅員３
        Me.pCB_FieldName(52, 0) = "接道幅員３"
        Me.pCB_FieldName(52, 1) = "Char"
        Me.pCB_FieldName(52, 2) = ""
        '接道接面幅３
        Me.pCB_FieldName(53, 0) = "接道接面幅３"
        Me.pCB_FieldName(53, 1) = "Char"
        Me.pCB_FieldName(53, 2) = ""
        '接道位置指定３
        Me.pCB_FieldName(54, 0) = "接道位置指定３"
        Me.pCB_FieldName(54, 1) = "Char"
        Me.pCB_FieldName(54, 2) = ""
        '接道高低３
        Me.pCB_FieldName(55, 0) = "接道高低３"
        Me.pCB_FieldName(55, 1) = "Char"
        Me.pCB_FieldName(55, 2) = ""
        '接道高低３・ｍ
        Me.pCB_FieldName(56, 0) = "接道高低３・ｍ"
        Me.pCB_FieldName(56, 1) = "Char"
        Me.pCB_FieldName(56, 2) = ""
        '接道舗装３
        Me.pCB_FieldName(57, 0) = "接道舗装３"
        Me.pCB_FieldName(57, 1) = "Char"
        Me.pCB_FieldName(57, 2) = ""
        '接道種別４
        Me.pCB_FieldName(58, 0) = "接道種別４"
        Me.pCB_FieldName(58, 1) = "Char"
        Me.pCB_FieldName(58, 2) = ""
        '接道方向４
        Me.pCB_FieldName(59, 0) = "接道方向４"
        Me.pCB_FieldName(59, 1) = "Char"
        Me.pCB_FieldName(59, 2) = ""
        '接道幅員４
        Me.pCB_FieldName(60, 0) = "接道幅員４"
        Me.pCB_FieldName(60, 1) = "Char"
        Me.pCB_FieldName(60, 2) = ""
        '接道接面幅４
        Me.pCB_FieldName(61, 0) = "接道接面幅４"
        Me.pCB_FieldName(61, 1) = "Char"
        Me.pCB_FieldName(61, 2) = ""
        '接道位置指定４
        Me.pCB_FieldName(62, 0) = "接道位置指定４"
        Me.pCB_FieldName(62, 1) = "Char"
        Me.pCB_FieldName(62, 2) = ""
        '接道高低４
        Me.pCB_FieldName(63, 0) = "接道高低４"
        Me.pCB_FieldName(63, 1) = "Char"
        Me.pCB_FieldName(63, 2) = ""
        '接道高低４・ｍ
        Me.pCB_FieldName(64, 0) = "接道高低４・ｍ"
        Me.pCB_FieldName(64, 1) = "Char"
        Me.pCB_FieldName(64, 2) = ""
        '接道舗装４
        Me.pCB_FieldName(65, 0) = "接道舗装４"
        Me.pCB_FieldName(65, 1) = "Char"
        Me.pCB_FieldName(65, 2) = ""
        '不適合接道
        Me.pCB_FieldName(66, 0) = "不適合接道"
        Me.pCB_FieldName(66, 1) = "Char"
        Me.pCB_FieldName(66, 2) = ""
        '開発許可番号
        Me.pCB_FieldName(67, 0) = "開発許可番号"
        Me.pCB_FieldName(67, 1) = "Char"
        Me.pCB_FieldName(67, 2) = ""
        'セットバック要否
        Me.pCB_FieldName(68, 0) = "セットバック要否"
        Me.pCB_FieldName(68, 1) = "Char"
        Me.pCB_FieldName(68, 2) = ""
        'セットバック部分
        Me.pCB_FieldName(69, 0) = "セットバック部分"
        Me.pCB_FieldName(69, 1) = "Char"
        Me.pCB_FieldName(69, 2) = ""
        'セットバック面積
        Me.pCB_FieldName(70, 0) = "セットバック面積"
        Me.pCB_FieldName(70, 1) = "Char"
        Me.pCB_FieldName(70, 2) = ""
        '私道有無
        Me.pCB_FieldName(71, 0) = "私道有無"
        Me.pCB_FieldName(71, 1) = "Char"
        Me.pCB_FieldName(71, 2) = ""
        '私道内外
        Me.pCB_FieldName(72, 0) = "私道内外"
        Me.pCB_FieldName(72, 1) = "Char"
        Me.pCB_FieldName(72, 2) = ""
        '私道持分
        Me.pCB_FieldName(73, 0) = "私道持分"
        Me.pCB_FieldName(73, 1) = "Char"
        Me.pCB_FieldName(73, 2) = ""
        '私道面積基準
        Me.pCB_FieldName(74, 0) = "私道面積基準"
        Me.pCB_FieldName(74, 1) = "Char"
        Me.pCB_FieldName(74, 2) = ""
        '私道面積・ｍ2
        Me.pCB_FieldName(75, 0) = "私道面積・ｍ2"
        Me.pCB_FieldName(75, 1) = "Char"
        Me.pCB_FieldName(75, 2) = ""
        '私道面積・坪
        Me.pCB_FieldName(76, 0) = "私道面積・坪"
        Me.pCB_FieldName(76, 1) = "Char"
        Me.pCB_FieldName(76, 2) = ""
        '道路位置指定
        Me.pCB_FieldName(77, 0) = "道路位置指定"
        Me.pCB_FieldName(77, 1) = "Char"
        Me.pCB_FieldName(77, 2) = ""
        '敷延有無
        Me.pCB_FieldName(78, 0) = "敷延有無"
        Me.pCB_FieldName(78, 1) = "Char"
        Me.pCB_FieldName(78, 2) = ""
        '敷延面積
        Me.pCB_FieldName(79, 0) = "敷延面積"
        Me.pCB_FieldName(79, 1) = "Char"
        Me.pCB_FieldName(79, 2) = ""
        '土地現況
        Me.pCB_FieldName(80, 0) = "土地現況"
        Me.pCB_FieldName(80, 1) = "Char"
        Me.pCB_FieldName(80, 2) = ""
        '建築条件
        Me.pCB_FieldName(81, 0) = "建築条件"
        Me.pCB_FieldName(81, 1) = "Char"
        Me.pCB_FieldName(81, 2) = ""
        '借地権割合
        Me.pCB_FieldName(82, 0) = "借地権割合"
        Me.pCB_FieldName(82, 1) = "Char"
        Me.pCB_FieldName(82, 2) = ""
        '路線価
        Me.pCB_FieldName(83, 0) = "路線価"
        Me.pCB_FieldName(83, 1) = "Char"
        Me.pCB_FieldName(83, 2) = ""
        '借地条件
        Me.pCB_FieldName(84, 0) = "借地条件"
        Me.pCB_FieldName(84, 1) = "Char"
        Me.pCB_FieldName(84, 2) = ""
        '借地開始日
        Me.pCB_FieldName(85, 0) = "借地開始日"
        Me.pCB_FieldName(85, 1) = "Char"
        Me.pCB_FieldName(85, 2) = ""
        '借地期間
        Me.pCB_FieldName(86, 0) = "借地期間"
        Me.pCB_FieldName(86, 1) = "Char"
        Me.pCB_FieldName(86, 2) = ""
        '借地料
        Me.pCB_FieldName(87, 0) = "借地料"
        Me.pCB_FieldName(87, 1) = "Char"
        Me.pCB_FieldName(87, 2) = ""
        '都市計画
        Me.pCB_FieldName(88, 0) = "都市計画"
        Me.pCB_FieldName(88, 1) = "Char"
        Me.pCB_FieldName(88, 2) = ""
        '用途地域
        Me.pCB_FieldName(89, 0) = "用途地域"
        Me.pCB_FieldName(89, 1) = "Char"
        Me.pCB_FieldName(89, 2) = ""
        '建ぺい率
        Me.pCB_FieldName(90, 0) = "建ぺい率"
        Me.pCB_FieldName(90, 1) = "Char"
        Me.pCB_FieldName(90, 2) = ""
        '容積率
        Me.pCB_FieldName(91, 0) = "容積率"
        Me.pCB_FieldName(91, 1) = "Char"
        Me.pCB_FieldName(91, 2) = ""
        'その他法令上の制限
        Me.pCB_FieldName(92, 0) = "その他法令上の制限"
        Me.pCB_FieldName(92, 1) = "Char"
        Me.pCB_FieldName(92, 2) = ""
        '区画整理
        Me.pCB_FieldName(93, 0) = "区画整理"
        Me.pCB_FieldName(93, 1) = "Char"
        Me.pCB_FieldName(93, 2) = ""
        '計画道路
        Me.pCB_FieldName(94, 0) = "計画道路"
        Me.pCB_FieldName(94, 1) = "Char"
        Me.pCB_FieldName(94, 2) = ""
        '国土法
        Me.pCB_FieldName(95, 0) = "国土法"
        Me.pCB_FieldName(95, 1) = "Char"
        Me.pCB_FieldName(95, 2) = ""
        '特記事項
        Me.pCB_FieldName(96, 0) = "特記事項"
        Me.pCB_FieldName(96, 1) = "Char"
        Me.pCB_FieldName(96, 2) = ""
        '建物区分
        Me.pCB_FieldName(97, 0) = "建物区分"
        Me.pCB_FieldName(97, 1) = "Char"
        Me.pCB_FieldName(97, 2) = ""
        '建物構造
        Me.pCB_FieldName(98, 0) = "建物構造"
        Me.pCB_FieldName(98, 1) = "Char"
        Me.pCB_FieldName(98, 2) = ""
        '建築階数
        Me.pCB_FieldName(99, 0) = "建築階数"
        Me.pCB_FieldName(99, 1) = "Char"
        Me.pCB_FieldName(99, 2) = ""
        '建築階数_地下
        Me.pCB_FieldName(100, 0) = "建築階数_地下"
        Me.pCB_FieldName(100, 1) = "Char"
        Me.pCB_FieldName(100, 2) = ""
        'エレベーター有無
        Me.pCB_FieldName(101, 0) = "エレベーター有無"
        Me.pCB_FieldName(101, 1) = "Char"
        Me.pCB_FieldName(101, 2) = ""
        '建築面積_公簿・現況
        Me.pCB_FieldName(102, 0) = "建築面積_公簿・現況"
        Me.pCB_FieldName(102, 1) = "Char"
        Me.pCB_FieldName(102, 2) = ""
        '建築面積・ｍ2
        Me.pCB_FieldName(103, 0) = "建築面積・ｍ2"
        Me.pCB_FieldName(103, 1) = "Char"
        Me.pCB_FieldName(103, 2) = ""
        '建築面積・坪
        Me.pCB_FieldName(104, 0) = "建築面積・坪"
        Me.pCB_FieldName(104, 1) = "Char"
        Me.pCB_FieldName(104, 2) = ""
        '建築延床面積・ｍ2
        Me.pCB_FieldName(105, 0) = "建築延床面積・ｍ2"
        Me.pCB_FieldName(105, 1) = "Char"
        Me.pCB_FieldName(105, 2) = ""
        '建物面積１階_ｍ2
        Me.pCB_FieldName(106, 0) = "建物面積１階_ｍ2"
        Me.pCB_FieldName(106, 1) = "Char"
        Me.pCB_FieldName(106, 2) = ""
        '建物面積２階_ｍ2
        Me.pCB_FieldName(107, 0) = "建物面積２階_ｍ2"
        Me.pCB_FieldName(107, 1) = "Char"
        Me.pCB_FieldName(107, 2) = ""
        'その他_ｍ2
        Me.pCB_FieldName(108, 0) = "その他_ｍ2"
        Me.pCB_FieldName(108, 1) = "Char"
        Me.pCB_FieldName(108, 2) = ""
        '築年_年
        Me.pCB_FieldName(109, 0) = "築年_年"
        Me.pCB_FieldName(109, 1) = "Char"
        Me.pCB_FieldName(109, 2) = ""
        '築年_月
        Me.pCB_FieldName(110, 0) = "築年_月"
        Me.pCB_FieldName(110, 1) = "Char"
        Me.pCB_FieldName(110, 2) = ""
        '完成予定日_年
        Me.pCB_FieldName(111, 0) = "完成予定日_年"
        Me.pCB_FieldName(111, 1) = "Char"
        Me.pCB_FieldName(111, 2) = ""
        '完成予定日_月
        Me.pCB_FieldName(112, 0) = "完成予定日_月"
        Me.pCB_FieldName(112, 1) = "Char"
        Me.pCB_FieldName(112, 2) = ""
        '完成予定日_日
        Me.pCB_FieldName(113, 0) = "完成予定日_日"
        Me.pCB_FieldName(113, 1) = "Char"
        Me.pCB_FieldName(113, 2) = ""
        '増改築年月_年
        Me.pCB_FieldName(114, 0) = "増改築年月_年"
        Me.pCB_FieldName(114, 1) = "Char"
        Me.pCB_FieldName(114, 2) = ""
        '増改築年月_月
        Me.pCB_FieldName(115, 0) = "増改築年月_月"
        Me.pCB_FieldName(115, 1) = "Char"
        Me.pCB_FieldName(115, 2) = ""
        '外装年月_年
        Me.pCB_FieldName(116, 0) = "外装年月_年"
        Me.pCB_FieldName(116, 1) = "Char"
        Me.pCB_FieldName(116, 2) = ""
        '外装年月_月
        Me.pCB_FieldName(117, 0) = "外装年月_月"
        Me.pCB_FieldName(117, 1) = "Char"
        Me.pCB_FieldName(117, 2) = ""
        '施工会社
        Me.pCB_FieldName(118, 0) = "施工会社"
        Me.pCB_FieldName(118, 1) = "Char"
        Me.pCB_FieldName(118, 2) = ""
        '分譲会社
        Me.pCB_FieldName(119, 0) = "分譲会社"
        Me.pCB_FieldName(119, 1) = "Char"
        Me.pCB_FieldName(119, 2) = ""
        '建築確認番号
        Me.pCB_FieldName(120, 0) = "建築確認番号"
        Me.pCB_FieldName(120, 1) = "Char"
        Me.pCB_FieldName(120, 2) = ""
        '総戸数
        Me.pCB_FieldName(121, 0) = "総戸数"
        Me.pCB_FieldName(121, 1) = "Char"
        Me.pCB_FieldName(121, 2) = ""
        '現行利回り
        Me.pCB_FieldName(122, 0) = "現行利回り"
        Me.pCB_FieldName(122, 1) = "Char"
        Me.pCB_FieldName(122, 2) = ""
        '販売戸数
        Me.pCB_FieldName(123, 0) = "販売戸数"
        Me.pCB_FieldName(123, 1) = "Char"
        Me.pCB_FieldName(123, 2) = ""
        '管理会社
        Me.pCB_FieldName(124, 0) = "管理会社"
        Me.pCB_FieldName(124, 1) = "Char"
        Me.pCB_FieldName(124, 2) = ""
        '管理組合
        Me.pCB_FieldName(125, 0) = "管理組合"
        Me.pCB_FieldName(125, 1) = "Char"
        Me.pCB_FieldName(125, 2) = ""
        '駐車場状況
        Me.pCB_FieldName(126, 0) = "駐車場状況"
        Me.pCB_FieldName(126, 1) = "Char"
        Me.pCB_FieldName(126, 2) = ""
        '駐車場タイプ
        Me.pCB_FieldName(127, 0) = "駐車場タイプ"
        Me.pCB_FieldName(127, 1) = "Char"
        Me.pCB_FieldName(127, 2) = ""
        '駐車可能台数
        Me.pCB_FieldName(128, 0) = "駐車可能台数"
        Me.pCB_FieldName(128, 1) = "Char"
        Me.pCB_FieldName(128, 2) = ""
        '駐輪場
        Me.pCB_FieldName(129, 0) = "駐輪場"
        Me.pCB_FieldName(129, 1) = "Char"
        Me.pCB_FieldName(129, 2) = ""
        'インターネット設備
        Me.pCB_FieldName(130, 0) = "インターネット設備"
        Me.pCB_FieldName(130, 1) = "Char"
        Me.pCB_FieldName(130, 2) = ""
        '設備その他
        Me.pCB_FieldName(131, 0) = "設備その他"
        Me.pCB_FieldName(131, 1) = "Char"
        Me.pCB_FieldName(131, 2) = ""

    End Sub
    '#End Region

    '#Region " Mode=key時のOK "
    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        'データグリッドでOK
        _NewKey1 = _Key1
        ' The keys start as the constructor keys, so they still return the caller's values if the
        ' user declines or the grid is empty.
        _NewKey2 = _Key2

        ' Only key mode, set by the two-string constructor, can replace the keys and set _bMentSW.
        ' In any other mode OK just closes the form.
        If _Mode = "key" Then
            ' The row count comes from the grid's binding manager, not from p_GridRecCnt. An empty
            ' data source skips the prompt and closes with the original keys.
            If Me.DataGrid.BindingContext(DataGrid.DataSource, DataGrid.DataMember).Count > 0 Then
                Dim msgRes As MsgBoxResult
                msgRes = MsgBox("物件データを図面に表示してよろしいですか？", _
                                MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "物件の選択")
                ' Answering No closes the form with the caller's keys and _bMentSW still False.
                If msgRes = MsgBoxResult.Yes Then
                    'データグリッドでOK
                    Dim dgc As System.Windows.Forms.DataGridCell
                    Dim GridRow As Long
                    Dim GridCol As Long

                    ' The current cell gives the chosen row. Its columns are matched to
                    ' pCB_FieldName by index, just as in the building and room handlers.
                    dgc = DataGrid.CurrentCell
                    GridRow = dgc.RowNumber
                    GridCol = dgc.ColumnNumber
                    'キーを保存
                    For i As Integer = 0 To UBound(pCB_FieldName)
                        'キーフィールド
                        If pCB_FieldName(i, 2) = "Key" Then _NewKey1 = Trim(DataGrid.Item(GridRow, i))
                        ' Each cell is trimmed before it is stored, so the caller receives 物件コード
                        ' and 枝番 without padding.
                        If pCB_FieldName(i, 2) = "Key2" Then _NewKey2 = Trim(DataGrid.Item(GridRow, i))
                    Next
                    ' The flag is set only after the keys are copied, so a caller that sees True
                    ' also gets the row's keys.
                    _bMentSW = True
                End If
            End If
        End If
        ' The form closes in every case. The caller tells the outcome apart through getMentSW and
        ' the two key getters.
        Me.Close()
    End Sub
    '#End Region

End Class
