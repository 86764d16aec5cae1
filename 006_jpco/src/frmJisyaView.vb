' Shows the records described by the field table from SetDbField in a DataGrid, opens frmMstJisya
' to insert or update a record, and in "key" mode hands the chosen row's key back to the caller.
' Load fills the shared pCB_FieldName table before the first search, because the detail and OK
' handlers read it to find the key column. ExecuteSearch stores the row count in p_GridRecCnt, and
' that count decides whether Load opens the insert dialog, whether the detail button does
' anything, and whether butOk is enabled.
Option Strict Off
Option Explicit On
Public Class frmJisyaView

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent のコール後に初期化処理を追加します
        _Mode = ""

    End Sub

    Public Sub New(ByVal pObj As Object)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent のコール後に初期化処理を追加します
        _Mode = ""

    End Sub

    ''' <summary>
    ''' Only this constructor sets _Mode to "key" and sets _ZumenBtnSw, so the other two
    ''' constructors never enable butOk and their OK click only closes the form.
    ''' </summary>
    Public Sub New(ByVal pZumenBtnSw As Boolean)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent のコール後に初期化処理を追加します
        _Mode = "key"
        _ZumenBtnSw = pZumenBtnSw

    End Sub

    Public Function getDbKey1() As String
        Return _NewKey1
    End Function
    Public Function getDbKey2() As String
        Return _NewKey2
    End Function
    ''' <summary>
    ''' True only after the user confirms a selection in key mode, so the caller can tell that
    ''' getDbKey1 holds a key taken from the grid.
    ''' </summary>
    Public Function getMentSW() As Boolean
        Return _bMentSW
    End Function
    ''' <summary>
    ''' Row count of the last search, taken from w_Ver; zero means no row can be selected.
    ''' </summary>
    Dim p_GridRecCnt As Long = 0

    Private REC1 As System.Data.Odbc.OdbcDataReader

    '起動モード
    Private _Mode As String
    Private _IniWhere As String = ""
    Private _Key1 As String = ""
    Private _Key2 As String
    Private _NewKey1 As String
    Private _NewKey2 As String
    Private _ZumenBtnSw As Boolean = False
    Private _bMentSW As Boolean = False


    ''' <summary>
    ''' The initial search uses mode 0, so an empty table shows no "no data" message and goes
    ''' straight to the insert dialog instead.
    ''' </summary>
    Private Sub frmJisyaView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = baseScreenColor


        'コンボボックスオブジェクトの初期化
        Dim pComb As New jp.co.act.form.ComSetComb

        'DBのID,Ver取得
        Call SetDbField()

        '検索フィールドの初期化
        ReDim pCB_SearchKey(0)	'検索キー配列
        pCB_SearchKey(0) = 商号

        '検索処理
        _IniWhere = ""
        Me.Cursor = Cursors.WaitCursor
        Call ExecuteSearch(0)
        Me.Cursor = Cursors.Default

        '登録モード
        If p_GridRecCnt <= 0 Then
            ' openNewJisya searches again after the dialog closes, so a newly inserted record
            ' appears in the grid.
            openNewJisya("INSERT", "")
        End If

    End Sub

    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click

        'DB接続文字列が設定されていない場合は抜ける
        If Trim(pCB_ConnString) = "" Then
            MsgBox("DBパスを設定してください")
            Exit Sub
        End If

        _IniWhere = ""
        '検索処理
        Me.Cursor = Cursors.WaitCursor
        Call ExecuteSearch(1)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' pMode 1 is an explicit user search and reports zero rows; pMode 0 is a silent refresh. Each
    ''' call opens its own connection and disconnects after SetGrid.
    ''' </summary>
    Private Sub ExecuteSearch(ByVal pMode As Integer)

        'DB接続
        Dim w_DB As New jp.co.act.common.COM_DB(dbConnSring)

        'データグリッドへのセット
        Dim w_Ver As Long = 0
        p_GridRecCnt = 0

        Dim Msg As String
        Msg = Me.SetGrid(DataGrid, CType(w_DB.CONN, System.Data.Odbc.OdbcConnection), w_Ver, "", _IniWhere)
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Exclamation)
        End If

        'DB切断
        w_DB.DisConnect()

        '検索モードで0件
        If pMode = 1 And w_Ver = 0 Then
            MsgBox("表示データが存在しません。", MsgBoxStyle.Information)
        End If

        '表示レコード件数保持
        p_GridRecCnt = w_Ver

        '自社データが抽出されているときにボタンを有効
        If p_GridRecCnt > 0 And _ZumenBtnSw = True Then
            butOk.Enabled = True
        Else
            butOk.Enabled = False
        End If

    End Sub

    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        'クリア
        Call Me.ClearKeyField(pCB_SearchKey)

    End Sub

    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click
        openNewJisya("INSERT", "")
    End Sub
    ''' <summary>
    ''' pMode is "INSERT" or "UPDATE", and pKey is the WHERE fragment naming the record to edit
    ''' (empty for insert). The dialog is modal, so the refresh search runs only after it closes.
    ''' </summary>
    Private Sub openNewJisya(ByVal pMode As String, ByVal pKey As String)
        '商号新規登録

        Dim frm As New frmMstJisya
        frm.p_UpdMode = pMode
        frm.p_UpdDateWhere = pKey
        frm.ShowDialog(Me)
        frm.Dispose()
        Me.Visible = True

        '検索処理
        Me.Cursor = Cursors.WaitCursor
        Call ExecuteSearch(0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub butClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClosed.Click
        '閉じる（開いたFormへは通知しない）
        Me.Close()
    End Sub

    Private Sub butTatemono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDetail.Click
        ' With no rows, CurrentCell does not point at a record, so nothing is opened.
        If p_GridRecCnt = 0 Then Return
        Dim iSel As Integer
        Dim pStr As String
        Dim pAnd, pApo As String

        pApo = ""
        pAnd = ""


        'フィールドのプロパティーは格子配列で返る
        '配列は0オリジン[0,0]が１件目、２件目(0,1)...
        '列数UBountd()、列番号を指定している場合
        Dim DG As System.Windows.Forms.DataGridCell
        DG = DataGrid.CurrentCell
        Dim iRow, iCol As Long

        '選択行番号
        iRow = DG.RowNumber
        iCol = DG.ColumnNumber

        ' UBound of the two-dimensional table gives the last field index (7 for SetDbField's eight
        ' rows), and iSel doubles as the grid column index.
        For iSel = 0 To CType(UBound(pCB_FieldName), Integer)

            '主キー取得
            If pCB_FieldName(iSel, 2) = "Key" Then
                ' The quote character depends on the type tag: Char uses ', Date uses #, Num uses
                ' none. Several key fields are joined with AND.
                Select Case pCB_FieldName(iSel, 1)
                    Case "Char"
                        pApo = "'"
                    Case "Date"
                        pApo = "#"
                    Case "Num"
                        pApo = ""
                End Select
                pStr = pStr & pAnd & pCB_FieldName(iSel, 0) & " = "
                ' Doubling single quotes keeps the value inside the literal; for example, a key
                ' A'1 yields 会員番号 = 'A''1'.
                pStr = pStr & pApo & Replace(CType(DataGrid.Item(CType(iRow, Integer), iSel), String), "'", "''") & pApo
                pAnd = " AND "
            End If
        Next iSel

        '商号編集起動
        Call openNewJisya("UPDATE", pStr)

    End Sub


    Private Sub SetDbField()

        ' Column 0 is the field name, column 1 is the type tag used for quoting, and column 2 is
        ' "Key" only for 会員番号, the single key field.
        pCB_FieldName = New String(,) _
        {{"会員番号", "Char", "Key", "100", "Left"}, _
            {"商号", "Char", "", "250", "Left"}, _
            {"免許番号", "Char", "", "150", "Left"}, _
            {"免許登録日", "Char", "", "100", "Left"}, _
            {"電話番号1", "Char", "", "120", "Left"}, _
            {"代表者", "Char", "", "180", "Left"}, _
            {"専任取引主任者", "Char", "", "180", "Left"}, _
            {"店舗名", "Char", "", "200", "Left"}}

    End Sub

    ''' <summary>
    ''' _NewKey1 starts as _Key1, so it stays unchanged unless key mode, at least one bound row and
    ''' a Yes answer all hold. The form closes in every case.
    ''' </summary>
    Private Sub butOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOk.Click
        _NewKey1 = _Key1
        If _Mode = "key" Then

            If DataGrid.BindingContext(DataGrid.DataSource, DataGrid.DataMember).Count > 0 Then
                If MsgBox("自社データを図面に表示してよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "自社の選択") = MsgBoxResult.Yes Then
                    Dim iSel As Integer
                    Dim DG As System.Windows.Forms.DataGridCell
                    DG = DataGrid.CurrentCell
                    Dim iRow, iCol As Long
                    '選択行番号
                    iRow = DG.RowNumber
                    iCol = DG.ColumnNumber
                    For iSel = 0 To CType(UBound(pCB_FieldName), Integer)

                        If pCB_FieldName(CType(iSel, Integer), 2) = "Key" Then
                            _NewKey1 = Trim(CType(DataGrid.Item(CType(iRow, Integer), CType(iSel, Integer)), String))
                            ' Only the first key field is returned.
                            Exit For
                        End If
                    Next

                    _bMentSW = True
                End If
            End If
        End If
        Me.Close()
    End Sub


End Class
