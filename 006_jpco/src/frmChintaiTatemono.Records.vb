' Edits one rental building record and lists its rooms in a grid. On load the form fills its
' combos, sets the field map in pCB_FieldName and the prefecture combo, then either fills the
' screen from the record matched by p_UpdDateWhere or gives a new zero-padded property code for
' insert mode. Each button asks for confirmation, opens its own COM_DB connection, builds UPDATE,
' INSERT or DELETE text with base-class helpers, and disconnects before it returns. p_UpdMode and
' p_UpdDateWhere are the shared state: a successful insert switches the mode to "UPDATE" and keeps
' the insert's key condition as the where clause for later updates. Rooms are edited in
' frmChintaiHeya dialogs, after which ExecuteSearch reloads the grid and p_GridRecCnt, which the
' delete and room buttons read.
Option Strict Off
Option Explicit On 
Imports System.Data.Odbc
Imports jp.co.act.common
Imports jp.co.act.form

Partial Public Class frmChintaiTatemono
    Inherits ComDataAdd

#Region "フォームロード"

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmChintaiTatemono_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim db As COM_DB            'Commom.comDBオブジェクト
        Dim myMode As Integer       'モード
        Dim Wk_ErrMSG As String     'エラー文字編集用ワーク
        Dim wk_name As String       'id
        Dim mName As String         'name
        Dim wk_order As String      'ソート順

        Dim NewCd As Long           ' 新規コード Work
        Dim FieldMaxLength As String '最大項目長Work

        '背景色の設定
        Me.BackColor = baseScreenColor

        ' The _000 and _999 log markers bracket the whole load, so a missing _999 entry shows that
        ' the load stopped partway.
        jp.co.act.form.COM_DEBUG.PutLog("○frmChintaiTatemono_Load○_000")

        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        'TABの初期化
        GetFormOject(Me, Me.tabIchiran, 2)
        'TAB1は常に表示
        tabIchiran.SelectedIndex = 0

        'コンボボックスの設定
        SetCombo()

        'オブジェクトフィールドリストおよび、DB資源の設定
        SetDbField()

        'ExecuteSearchに受け渡すための検索キーをセットする
        ReDim pCB_SearchKey(0)
        ' The single search key is the 枝番 text box control itself, not a copy of its text.
        pCB_SearchKey(0) = Me.枝番

        ' This one connection serves every read in the load; errors below are only shown and never
        ' end the handler, so every path reaches the DisConnect call.
        db = New COM_DB(dbConnSring)

        '市区町村テーブル用コンボボックスに値を設定
        Dim wk_table As String = "T_都道府県マスタ"  'テーブル名
        ' The ID column is both the combo's value and its sort order, and 名称 is the displayed
        ' text.
        wk_name = "都道府県ＩＤ"
        mName = "名称"
        wk_order = wk_name
        ReDim pCDA_cmb(0)
        pCDA_cmb(0) = p_cmbCCB
        ' SetDBCombo returns an empty string on success; any other text is shown with a warning
        ' icon (style 48), and loading carries on.
        Wk_ErrMSG = pCDA_cmb(0).SetDBCombo(Me.都道府県, wk_table, wk_name, mName, wk_order, db.CONN)
        If Wk_ErrMSG <> "" Then
            MsgBox(Wk_ErrMSG, 48)
        End If


        'フォームの初期化（モードによってStatus変更）
        If Me.p_UpdMode <> "INSERT" Then
            ' Any mode other than "INSERT", including an empty one, loads an existing record
            ' (myMode 0).
            myMode = 0
        Else
            myMode = 1
        End If


        '項目をクリア（ただし、共通、テーブルコード、枝番を除く）し、モードによって表示・非表示。
        jp.co.act.form.COM_DEBUG.PutLog("○frmChintaiTatemono_Load○_004_SetData_000")

        ' SetData gets the mode, the table and the where clause of the record to show, and returns
        ' error text or an empty string.
        Wk_ErrMSG = SetData(myMode, Me.p_TblName, p_UpdDateWhere, db.CONN)
        If Wk_ErrMSG <> "" Then
            MsgBox(Wk_ErrMSG, 48)
        End If

        jp.co.act.form.COM_DEBUG.PutLog("○frmChintaiTatemono_Load○_004_SetData_999")

        ' In edit mode the grid is filled with ExecuteSearch(0), which passes 0 so no "no data"
        ' message appears when the building has no rooms.
        If myMode = 0 Then
            '特殊フィールドの制御
            SetSpecialField()
            butUpdate.Text = "更新"
            ExecuteSearch(0)
        Else
            '新規の場合
            Wk_ErrMSG = Me.GetNewCd(Me.p_TblName, Me.物件コード.Name, db.CONN, NewCd)
            ' When GetNewCd fails, the message is shown but the code box is still filled below;
            ' the mask is one "0" per MaxLength character, so MaxLength 6 and NewCd 42 give
            ' "000042".
            If Wk_ErrMSG <> "" Then
                MsgBox(Wk_ErrMSG, 48)
            End If

            '物件コードに新規CDをセット
            FieldMaxLength = New String("0", 物件コード.MaxLength)
            物件コード.Text = Format(NewCd, FieldMaxLength)

            ' These buttons need a saved record; butUpdate_Click turns them back on after a
            ' successful insert.
            butNew.Enabled = False
            butAllDisp.Enabled = False
            butDelete.Enabled = False
            butCopy.Enabled = False
            butHeya.Enabled = False
            butUpdate.Text = "新規登録"

        End If

        'DBをCloseする
        db.DisConnect()

        '戻った検索キーのテキストボックスを使用不能にする（ コードの直接入力の防止のため）
        If Not IsNothing(p_Form) Then
            ' p_Form, when it is set, is hidden so that its key box can't be typed into while this
            ' record is open.
            p_Form.Visible = False
        End If

        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

        jp.co.act.form.COM_DEBUG.PutLog("○frmChintaiTatemono_Load○_999")

    End Sub

    ''' <summary>
    ''' Only the last step changes the screen: 築年 is built from the year and month boxes.
    ''' </summary>
    Private Sub SetSpecialField()

        Dim Wk_str As String

        If 沿線１.Text <> "" Then
            If 駅１.Text <> "指定なし" Then
                Wk_str = " 駅"
            End If
        End If
        Wk_str = ""

        If 沿線２.Text <> "" Then
            If 駅２.Text <> "指定なし" Then
                Wk_str = " 駅"
            End If
        End If

        ' The join is written only when year/month/01 parses as a date; year 2005 and month 4 test
        ' "2005/4/01" and set 築年 to "2005/4", while an empty month leaves 築年 as it was.
        If IsDate(CStr(築年_年.Text) + "/" + CStr(築年_月.Text) + "/01") = True Then
            築年.Text = CStr(築年_年.Text) + "/" + CStr(築年_月.Text) '-DPremium
        End If

    End Sub

#End Region

#Region "ボタンクリック処理 この部分は全帳票フォームで共通のコードです"

    '更新・新規登録ボタン----------------------------------------------------------------
    Private Sub butUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUpdate.Click

        Dim Msg As String           'メッセージ用Work
        Dim buf_result As MsgBoxResult 'ボタンアクション用バッファ
        Dim db As COM_DB            'DBバッファ
        Dim mSql As String          'SQL文バッファ
        Dim tSql As String          '更新対象フィールドリストの編集用
        Dim vSql As String          '登録データリストの編集用
        Dim wSql As String          '重複チェックWhere文字列
        Dim BufErrMSG As String     'エラーメッセージ用バッファ
        Dim FuncValue As Integer    'ファンクション結果用
        Dim wk_uDate As String      '画面属性欄に対する出力ワークバッファ
        Dim wk_Msg As String

        ' The SQL buffers start empty because the Set/Add helpers append to them.
        tSql = ""
        vSql = ""
        wSql = ""
        wk_uDate = ""

        '処理名をセット
        If Me.p_UpdMode <> "INSERT" Then
            ' wk_Msg is used in both the confirmation and the result text. Style 33 is OK/Cancel
            ' with a question icon, and a result of 2 is Cancel.
            wk_Msg = "更新"
        Else
            wk_Msg = "新規登録"
        End If

        'メッセージを編集
        Msg = wk_Msg & "してよろしいですか？"

        '問い合わせ
        buf_result = MsgBox(Msg, 33)

        'キャンセルなら終了
        If buf_result = 2 Then GoTo Post_Exit

        '処理の開始
        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        '更新時と新規登録時でSQLを編集分け
        If Me.p_UpdMode <> "INSERT" Then
            'UPDATE文の生成

            SetUpDateSQL(tSql)

            ' SetUpDateSQL fills the SET list, then AddUpdateField adds the update-date column;
            ' wk_uDate is passed in for the stamp and is later copied to the date boxes on
            ' success.
            AddUpdateField(tSql, "物件更新日", wk_uDate)

            ' The update is limited to the record named by p_UpdDateWhere, which the load or an
            ' earlier insert set.
            mSql = "UPDATE " & Me.p_TblName & " SET " & tSql & " WHERE " & p_UpdDateWhere

        Else
            'INSERT文の生成
            SetInsertSQL(tSql, vSql, wSql)

            ' SetInsertSQL fills three buffers: the column list, the value list and wSql, the key
            ' condition used for the duplicate check and later kept as the update where.
            AddInsertField(tSql, vSql, "物件登録日", "物件更新日", wk_uDate)

            mSql = "INSERT INTO  " & Me.p_TblName & " (" & tSql & ") VALUES (" & vSql & ")"

        End If
        db = New COM_DB(dbConnSring)

        '新規登録モードの場合は、重複チェックをする
        If Me.p_UpdMode = "INSERT" Then

            'チェックSQL文の生成
            Dim mCheckSql As String

            ' CheckDuplicate counts rows that match the new key and returns non-empty text when
            ' the insert must not go ahead.
            mCheckSql = "SELECT COUNT(*) As CNT FROM " & Me.p_TblName & " WHERE " & wSql
            '重複チェック実行

            BufErrMSG = CheckDuplicate(mCheckSql, db.CONN)
            ' This exit disconnects and resets the cursor itself, because Post_Exit does neither.
            If BufErrMSG <> "" Then
                db.DisConnect()
                MsgBox(BufErrMSG, 48)
                '処理の終了
                '画面にコントロールのカーソルを元に戻す
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

        End If

        '更新処理実行
        BufErrMSG = UpDateData(mSql, db.CONN)

        '結果メッセージ編集
        If BufErrMSG = "" Then
            ' The result text reuses the action word, for example "更新しました。".
            BufErrMSG = wk_Msg & "しました。"
            '新規登録時とその後の処理
            If Me.p_UpdMode = "INSERT" Then
                物件登録日.Text = wk_uDate
                butNew.Enabled = True
                butAllDisp.Enabled = True
                butDelete.Enabled = True
                butCopy.Enabled = True
                butHeya.Enabled = True
                ' After an insert the form turns into edit mode for the same key, so a second
                ' click runs an UPDATE with wSql rather than a second INSERT.
                p_UpdDateWhere = wSql
                物件コード.Modified = False
                p_UpdMode = "UPDATE"
                butUpdate.Text = "更新"
            End If
            物件更新日.Text = wk_uDate
            ' 64 shows an information icon for success and 48 a warning icon for the error text.
            FuncValue = 64

        Else

            FuncValue = 48

        End If

        db.DisConnect()

        MsgBox(BufErrMSG, FuncValue)

        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

' Post_Exit is reached only from Cancel, before the cursor or connection were touched.
Post_Exit:
        Exit Sub

    End Sub

    '複写ボタン------------------------------------------------------------------
    Private Sub butCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCopy.Click

        Dim buf_result As MsgBoxResult '問い合わせバッファ
        Dim Msg As String           'メッセージ用Work
        Dim db As COM_DB            'DBバッファ
        Dim NewCd As Long           ' 新規コード Work
        Dim BufErrMSG As String     'Err Msg
        Dim MaxLength As String '最大項目長Work

        ' The copy keeps all shown values and gives them a new code, to be saved later with 新規登録.
        Msg = "表示中の物件 建物情報を複写作成してよろしいですか？"

        '問い合わせ
        buf_result = MsgBox(Msg, 33)

        'キャンセルなら終了
        If buf_result = 2 Then GoTo Post_Exit

        '処理の開始
        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'DBに接続する
        db = New COM_DB(dbConnSring)

        '新規CdをGET
        BufErrMSG = Me.GetNewCd(Me.p_TblName, Me.物件コード.Name, db.CONN, NewCd)
        ' On failure the copy stops here, and the shown record and its key are kept.
        If BufErrMSG <> "" Then
            MsgBox(BufErrMSG, 48)
            db.DisConnect()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            'wSqlをゼロにする。 Base.vb で wSqlにSQL文が次いて格納され更新の際に利用される =物件IDおよび枝番
            p_UpdDateWhere = ""
        End If

        'DBをCloseする
        db.DisConnect()

        '新規CDをセット
        MaxLength = New String("0", 物件コード.MaxLength)
        物件コード.Text = Format(NewCd, MaxLength)
        物件登録日.Text = ""
        物件更新日.Text = ""
        物件コード.Modified = True
        枝番.Text = ""
        ' The form is given the same button state as a fresh insert, and the shown values stay as
        ' the new record's data.
        butNew.Enabled = False
        butAllDisp.Enabled = False
        butDelete.Enabled = False
        butCopy.Enabled = False
        butHeya.Enabled = False
        butUpdate.Text = "新規登録"

        'エラーがなければモードを新規登録にする
        If BufErrMSG = "" Then
            ' The search runs while p_UpdMode is still the old mode, so it uses the new code as
            ' its condition and reloads the grid and p_GridRecCnt for that code.
            ExecuteSearch(0)
            Me.p_UpdMode = "INSERT"
        End If

        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

Post_Exit:
        Exit Sub

    End Sub

    '削除ボタン------------------------------------------------------------------
    Private Sub butDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDelete.Click

        Dim buf_result As MsgBoxResult  '問い合わせバッファ
        Dim Msg As String               'メッセージ用Work
        Dim db As COM_DB                'DBバッファ
        Dim BufErrMSG As String         'DB更新時のエラー文字制御用
        Dim BufSQL As String            'SQL文バッファ
        Dim WhereCmd As String
        Dim MsgStyle As Integer         '表示スタイル指定用
        Dim Table_Heya As String = "賃貸_部屋"

        Msg = ""

        ' p_GridRecCnt is the room count from the last ExecuteSearch. StrConv mode 8 widens
        ' digits, so 3 rooms read "３件". With rooms the prompt uses a warning icon (48), otherwise
        ' a question icon (32); adding 1 gives OK/Cancel.
        If p_GridRecCnt > 0 Then
            Msg = "表示中の物件 建物情報に、"
            Msg = Msg & "部屋情報が " & StrConv(p_GridRecCnt, 8) & "件あります。" + vbCrLf + vbCrLf
            Msg = Msg & "物件 建物情報及び、物件 部屋情報を削除してよろしいですか？"
            MsgStyle = 48
        Else
            Msg = "表示中の物件 建物情報を削除してよろしいですか？"
            MsgStyle = 32
        End If

        '問い合わせ
        buf_result = MsgBox(Msg, 1 + MsgStyle)

        'キャンセルなら終了
        If buf_result = 2 Then GoTo Post_Exit

        '処理の開始
        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        'データベースに接続
        db = New COM_DB(dbConnSring)

        'SQL文の生成WhereCmdに条件文がセットされる
        Call MakeDeleteSql(WhereCmd)

        '子テーブルが存在する時は子テーブルのデータを削除
        If p_GridRecCnt > 0 Then

            ' The rooms table is cleared with the same condition as the building, so the building
            ' row is only deleted after its rooms are gone.
            BufSQL = "DELETE FROM " & Table_Heya & " WHERE " & WhereCmd
            'SQL実行
            BufErrMSG = UpDateData(BufSQL, db.CONN)
            ' A failed room delete is reported, and the building row is kept.
            If BufErrMSG <> "" Then
                MsgBox(Table_Heya & ":" & BufErrMSG, 48)
                db.DisConnect()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

        End If

        ' MakeDeleteSql filled WhereCmd above.
        BufSQL = "DELETE FROM " & Me.p_TblName & " WHERE " & WhereCmd

        'SQL実行
        BufErrMSG = UpDateData(BufSQL, db.CONN)

        If BufErrMSG = "" Then
            BufErrMSG = "削除しました。"
            ' MsgStyle doubles as the success flag that the close check below reads.
            MsgStyle = 64
        Else

            MsgStyle = 48

        End If

        'close
        db.DisConnect()

        MsgBox(BufErrMSG, MsgStyle)

        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' The form closes after the result message when the delete succeeded.
        If MsgStyle = 64 Then MyBase.Close()

Post_Exit:
        Exit Sub

    End Sub

    '閉じるボタン--------------------------------------------------
    Private Sub butClosed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClosed.Click

        MyBase.Close()

    End Sub

    '検索実行の共通関数 ----------------------------------------------------------------
    Private Sub ExecuteSearch(ByVal pMode As Integer)

        ' Each search opens and closes its own connection.
        Dim db As COM_DB            'DBバッファ
        Dim wMaxCount As Long       '検索結果件数
        Dim WhereString As String   '検索Condition
        Dim CheckMSG As String      'エラーチェック用文字列

        'コードがセットされていれば、コードを検索条件にする(新規をのぞく)
        If Me.p_UpdMode <> "INSERT" Then

            ' The control's name is used as the column name, and single quotes are doubled: code
            ' O'1 gives 物件コード = 'O''1'. In INSERT mode WhereString stays unset and is passed to
            ' SetGrid as it is.
            WhereString = Me.物件コード.Name & " = '" & Replace(Me.物件コード.Text, "'", "''") & "'"

        End If

        'DBに接続する
        db = New COM_DB(dbConnSring)

        '該当レコードの読み込み
        wMaxCount = 0
        'グリッドにデータをセットするために入力されたコードをキーにレコードセット
        p_GridRecCnt = 0

        ' SetGrid fills DataGrid and returns the row count in wMaxCount, plus error text.
        CheckMSG = SetGrid(Me.DataGrid, db.CONN, wMaxCount, WhereString, "")

        If CheckMSG <> "" Then
            MsgBox(CheckMSG, 48)
        End If

        db.DisConnect()

        ' Only pMode 1 reports an empty result, and every call in this form passes 0.
        If pMode = 1 And wMaxCount = 0 Then
            MsgBox("表示データが存在しません。", 64)
        End If

        ' The count is stored only after the search, so a failed search leaves it at 0.
        p_GridRecCnt = wMaxCount

    End Sub

    '新規ボタン------------------------------------------------------------------
    Private Sub butNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNew.Click

        ' The new room gets the next branch number for this building's code in the rooms table.
        Dim Table_Heya As String = "賃貸_部屋"
        Dim db As COM_DB
        Dim NewEdaBan As Integer 'New枝番
        Dim CheckMSG As String 'msg

        'DBを開く
        db = New COM_DB(dbConnSring)

        '新規枝番をゲット
        CheckMSG = Me.GetNewEdaBan(Table_Heya, Trim(物件コード.Text), db.CONN, NewEdaBan)
        ' When no branch number can be found, the room dialog is not opened.
        If CheckMSG <> "" Then
            MsgBox(CheckMSG, 48)
            db.DisConnect()
            Exit Sub
        End If

        'Closeする
        db.DisConnect()

        '（ し かも、枝番をセット ）
        Dim newF As New frmChintaiHeya(Me)
        'Key項目をセット
        '物件コード
        newF.p_UpdMode = "INSERT"
        ' The room dialog opens in insert mode with the parent's code and the new branch number,
        ' and with an empty where clause.
        newF.物件コード.Text = 物件コード.Text
        ' The Integer branch number is put into the text box by implicit conversion, which Option
        ' Strict Off allows.
        newF.枝番.Text = NewEdaBan
        newF.物件コード.Modified = True
        newF.枝番.Modified = True
        newF.p_UpdDateWhere = ""
        newF.ShowDialog(Me)

        ' p_AddMode 1 from the dialog clears this form's 枝番 box.
        If newF.p_AddMode = 1 Then
            枝番.Text = ""
        End If

        ' Dispose is needed because ShowDialog does not free the form when it closes.
        newF.Dispose()

        ' The form is made visible again before the grid is reloaded so that the new room shows.
        Me.Visible = True

        '検索処理の呼び出し
        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ExecuteSearch(0)
        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    '部屋情報ボタン----------------------------------------------------------------
    Private Sub butHeya_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHeya.Click

        '表示モードの判定
        If p_UpdMode = "INSERT" Then
            ' A building that is not yet saved has no rooms to open.
            Exit Sub
        End If

        '該当レコードが存在しない場合はエラー
        If p_GridRecCnt = 0 Then
            ' With an empty grid there is no current row to read keys from.
            Exit Sub
        End If

        Dim PresentCell As DataGridCell
        Dim mTarget As Long
        Dim mCol As Long
        Dim i As Integer
        Dim StrXproc As frmChintaiHeya
        Dim WhereString As String 'サーチキーを取得
        Dim FiledSign As String = ""
        Dim KanmaSign As String = ""
        Dim usFlag As String = ""

        'カレントポイントのレコード位置をゲット
        PresentCell = DataGrid.CurrentCell
        ' Only the row of the current cell is used; its column is read but not used in the
        ' condition.
        mTarget = PresentCell.RowNumber
        mCol = PresentCell.ColumnNumber

        ' The condition is built from the rows of pCB_FieldName marked "Key", and grid column i is
        ' read for field i, so grid columns must follow the field-map order. Code A01 with branch
        ' 3 gives 物件コード = 'A01' AND 枝番 = 3.
        For i = 0 To UBound(pCB_FieldName)
            'キーフィールドを捜す
            If pCB_FieldName(i, 2) = "Key" Then
                '文字数によるシングルコートの付加
                Select Case pCB_FieldName(i, 1)
                    Case "Char"
                        FiledSign = "'"
                    Case "Date"
                        FiledSign = "#"
                    Case "Num"
                        FiledSign = ""
                End Select
                ' usFlag is empty for the first key and " AND " after that, so no condition begins
                ' with AND.
                WhereString = WhereString & usFlag & pCB_FieldName(i, 0) & " = "
                WhereString = WhereString & FiledSign & Replace(CStr(DataGrid.Item(mTarget, i)), "'", "''") & FiledSign
                usFlag = " AND "
            End If
        Next
        'Where文字列を設定
        StrXproc = New frmChintaiHeya(Me)
        ' The room dialog opens in update mode for the selected row's keys.
        StrXproc.p_UpdMode = "UPDATE"
        StrXproc.p_UpdDateWhere = WhereString

        StrXproc.ShowDialog(Me)

        If StrXproc.p_AddMode = 1 Then
            'mode=addの時、「枝番」をクリア
            枝番.Text = ""
        End If

        StrXproc.Dispose()

        Me.Visible = True

        '画面にコントロールのカーソルを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データベースに接続する
        ExecuteSearch(0)
        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    '全件表示ボタン----------------------------------------------------------------
    Private Sub butAllDisp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAllDisp.Click
        枝番.Text = ""
        ' 枝番 is cleared and the grid is reloaded by 物件コード alone.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        'データベースに接続する
        ExecuteSearch(0)
        '処理の終了
        '画面にコントロールのカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

#End Region

#Region "コンボの初期化"

    ''' <summary>
    ''' Each ComSetComb call fills one combo; both road-access pairs share the same fill methods.
    ''' </summary>
    Private Sub SetCombo()

        Dim Combo As New ComSetComb

        '物件種別の設定
        ComSetComb.Set物件種別(物件種別) '-DPremium

        '建物構造の設定
        ComSetComb.Set建物構造(建物構造)

        '借家権種類の設定
        ComSetComb.Set借家権種類(借家権種類)

        '用途地域の設定
        ComSetComb.Set用途地域(用途地域)
        '接道種別１の設定
        ComSetComb.Set接道種別(接道種別１)
        '接道方向１の設定
        ComSetComb.Set東西南北方向(接道方向１)

        '接道種別２の設定
        ComSetComb.Set接道種別(接道種別２)
        '接道方向２の設定
        ComSetComb.Set東西南北方向(接道方向２)

        '地目の設定
        ComSetComb.Set地目(地目)

        '都市計画の設定
        ComSetComb.Set都市計画(都市計画)

        '駐車場状況2の設定
        ComSetComb.Set駐車場状況2(駐車場状況)

        '駐車場タイプの設定
        ComSetComb.Set駐車場タイプ(駐車場タイプ)

        '管理形態の設定
        ComSetComb.Set管理形態(管理形態)

    End Sub

#End Region

    'オブジェクトフィールドおよび、DBフィールド リストの設定
    Private Sub SetDbField()

        ' Each inner row is one field, so pCB_FieldName(i, k) reads attribute k of field i, as
        ' butHeya_Click does. Only 物件コード and 枝番 are marked Key.
        Dim WkArray(,) As String

        '[0,n] = DBのフィールド名
        '[1,n] = DBのフィールド属性
        '[2,n] = DBのフィールドキー属性
        '[3,n] = オブジェクト（comコンボ）のTable名 または、DBフィールドの最大長（ただし、数値入力項目は負数）
        '[4,n] = オブジェクト（comコンボ）のNameフィールド名 または、オブジェクトフィールドの位置付け
        WkArray = {{"物件コード", "Char", "Key", "100", "Left"}, _
                    {"枝番", "Num", "Key", "40", "Right"}, _
                    {"物件公開日", "Char", "120", "", ""}, _
                    {"セールスポイント１", "Char", "", "", ""}, _
                    {"セールスポイント２", "Char", "", "", ""}, _
                    {"セールスポイント３", "Char", "", "", ""}, _
                    {"セールスポイント４", "Char", "", "", ""}, _
                    {"セールスポイント５", "Char", "", "", ""}, _
                    {"賃料", "Char", "", "100", "Right"}, _
                    {"共益費", "Char", "", "100", "Right"}, _
                    {"管理費", "Char", "", "100", "Right"}, _
                    {"権利金", "Char", "", "100", "Right"}, _
                    {"権利金_単位", "Char", "", "", ""}, _
                    {"礼金", "Char", "", "100", "Right"}, _
                    {"礼金_単位", "Char", "", "", ""}, _
                    {"保証金", "Char", "", "100", "Right"}, _
                    {"保証金_単位", "Char", "", "", ""}, _
                    {"敷金", "Char", "", "100", "Right"}, _
                    {"敷金_単位", "Char", "", "", ""}, _
                    {"敷引", "Char", "", "100", "Right"}, _
                    {"敷引_単位", "Char", "", "", ""}, _
                    {"償却金", "Char", "", "100", "Right"}, _
                    {"償却金_単位", "Char", "", "", ""}, _
                    {"更新料", "Char", "", "100", "Right"}, _
                    {"更新料_単位", "Char", "", "", ""}, _
                    {"加入保険", "Char", "", "", ""}, _
                    {"火災保険料期間_年", "Char", "", "", ""}, _
                    {"火災保険料", "Char", "", "100", "Right"}, _
                    {"駐車場料金", "Char", "", "100", "Right"}, _
                    {"仲介料", "Char", "", "100", "Right"}, _
                    {"仲介料_単位", "Char", "", "", ""}, _
                    {"その他費用１_名目", "Char", "", "", ""}, _
                    {"建物専有面積・ｍ2", "Char", "", "", "Right"}, _
                    {"建物専有面積・坪", "Char", "", "", "Right"}, _
                    {"坪単価", "Char", "", "", "Right"}, _
                    {"借地権種類", "Char", "", "", "Right"}, _
                    {"部屋の階", "Char", "", "", "Right"}, _
                    {"部屋番号", "Char", "", "", ""}, _
                    {"バルコニー面積", "Char", "", "", "Right"}, _
                    {"ベランダ面積", "Char", "", "", "Right"}, _
                    {"テラス面積", "Char", "", "", "Right"}, _
                    {"専用庭", "Char", "", "", "Right"}, _
                    {"間取部屋数", "Char", "", "", "Right"}, _
                    {"間取", "Char", "", "", ""}, _
                    {"間取内訳", "Char", "", "", ""}, _
                    {"設備備考", "Char", "", "", ""}, _
                    {"設備詳細", "Char", "", "", ""}, _
                    {"提供会社取引態様", "Char", "", "", ""}, _
                    {"提供会社手数料", "Char", "", "", ""}, _
                    {"取引態様", "Char", "", "", ""}, _
                    {"引渡条件", "Char", "", "", ""}, _
                    {"引渡時期_年", "Char", "", "", ""}, _
                    {"引渡時期_月", "Char", "", "", ""}, _
                    {"引渡時期_旬", "Char", "", "", ""}, _
                    {"契約期間_年", "Char", "", "", ""}, _
                    {"契約期間_月", "Char", "", "", ""}, _
                    {"手数料負担割合_貸主", "Char", "", "", ""}, _
                    {"手数料負担割合_借主", "Char", "", "", ""}, _
                    {"手数料分配割合_元付", "Char", "", "", ""}, _
                    {"手数料分配割合_客付", "Char", "", "", ""}, _
                    {"現況", "Char", "", "", ""}, _
                    {"担当者", "Char", "", "", ""}}

        'フィールドリストの設定
        Me.pCB_FieldName = WkArray

    End Sub

    '住所ボタン----------------------------------------------------------------
    Private Sub butAddr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAddr.Click
        ' DispAddress gets the postal code, prefecture and address boxes together with a new
        ' address form.
        Dim CB_F As New frmAddress
        DispAddress(Me.郵便番号, Me.都道府県, Me.所在地１, Me.所在地２, CB_F)
    End Sub

    '路線ボタン押下時 -------------------------------------------------------------
    Private Sub but沿線１_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but沿線１.Click

        ' The station dialog returns its choice in p_Ken, p_Line and p_SetStation.
        Dim MemberF As New frmStation
        Dim Wk_str As String

        Wk_str = ""

        '路線が設定されていた場合、再編集の場合の処理
        If Trim(沿線１.Text) <> "" Then
            ' When a line is already set, the dialog opens with the current prefecture, line and
            ' station.
            MemberF.p_Ken = Me.沿線都道府県１.Text
            MemberF.p_Line = Me.沿線１.Text
            MemberF.p_SetStation = Me.駅１.Text
        End If

        MemberF.ShowDialog(Me)

        '駅
        If MemberF.p_SetStation <> "指定なし" Then
            ' The " 駅" suffix is added unless the station is "指定なし".
            Wk_str = " 駅"
        End If

        ' An empty p_Line means no line was chosen, so all four boxes keep their values.
        If MemberF.p_Line <> "" Then
            Me.沿線都道府県１.Text = MemberF.p_Ken

            Me.沿線１.Text = MemberF.p_Line
            Me.駅１.Text = MemberF.p_SetStation

            'DPremium
            '最寄駅用
            最寄駅１.Text = "" + MemberF.p_Line + "　" + Me.駅１.Text + Wk_str

            ' The boxes are marked modified because the dialog set their text in code and not by
            ' typing.
            Me.沿線都道府県１.Modified = True
            Me.沿線１.Modified = True
            Me.駅１.Modified = True
            Me.最寄駅１.Modified = True

        End If

        ' MemberF is disposed only after its values have been read.
        MemberF.Dispose()

    End Sub


End Class
