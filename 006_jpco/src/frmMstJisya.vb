' Edits the single row of T_自社マスタ selected by p_UpdDateWhere. On load it fills four prefecture
' combo boxes from T_都道府県マスタ and loads the row into the controls. The update and delete buttons
' build INSERT, UPDATE or DELETE text from the controls through shared helpers, and each action
' opens and closes its own COM_DB connection. p_UpdMode must be set before Load runs, because it
' decides between adding and updating. After a successful insert, the form switches itself to
' update mode and points p_UpdDateWhere at the saved key. Date, number and time boxes are checked
' on key press and on focus loss.
Option Explicit On 
Imports jp.co.act.common
Imports jp.co.act.form.COM_DEBUG

Public Class frmMstJisya
    Inherits jp.co.act.form.ComDataAdd

    ''' <summary>
    ''' Load treats any value other than "UPDATE" as an insert, while butUpdate_Click treats any
    ''' value other than "INSERT" as an update, so callers should set exactly one of the two
    ''' strings.
    ''' </summary>
    Public p_UpdMode As String                  'INSERTか、UPDATEかのフラグ
    ''' <summary>
    ''' Used by SetData on load and as the WHERE clause of every UPDATE; it is replaced by the key
    ''' built during a successful save.
    ''' </summary>
    Public p_UpdDateWhere As String             'Where条件
    ''' <summary>
    ''' Set to 1 only while the start-time box loses focus; CheckTime returns at once while it is 1.
    ''' </summary>
    Public p_Time As Integer                    '時間CheckTimeの時に使われて項目が使われる
    Private p_TblName As String = "T_自社マスタ" '自社マスタ
    ''' <summary>
    ''' Holder 0 is filled from the database, and holders 1 to 3 receive copies of its lists for the
    ''' other three prefecture combos.
    ''' </summary>
    Private p_cmbCCB0 As New jp.co.act.form.ComComb
    Private p_cmbCCB1 As New jp.co.act.form.ComComb
    Private p_cmbCCB2 As New jp.co.act.form.ComComb
    Private p_cmbCCB3 As New jp.co.act.form.ComComb
    Private _bMentSW As Boolean = False

    Private Sub frmMstJisya_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = [global].baseScreenColor

        PutLog("frmMstJisya_Load:GetFormOject_000：")
        'Controlが配置されているフォームのコントロールに付与奇Nameを設定する
        Dim sSql As String = ""
        Dim sMsg As String
        Dim iRec As Integer
        Dim i As Integer
        Dim bRet As Boolean
        Dim sProg_flg As Integer 'INSERT時は１に設定
        Dim sZero As String
        '識別用
        Dim sCode As String
        Dim sName As String
        Dim sFItemName As String
        Dim strCDA_cmb1 As String
        Dim sTblName As String

        Me.Cursor = Cursors.WaitCursor

        ' オブジェクトインスタンス取得
        Call GetFormOject(Me, 1)
        Dim dbcon As New COM_DB(dbConnSring)


        '宅建所在地_都道府県
        sTblName = "T_都道府県マスタ"
        sCode = "都道府県ＩＤ"
        sName = "名称"
        sFItemName = sCode
        bRet = False

        ' コンボボックス用カスタマイズジェネレート：システムユーザー.会員区分コード
        ReDim pCDA_cmb(3)

        pCDA_cmb(0) = p_cmbCCB0
        pCDA_cmb(1) = p_cmbCCB1
        pCDA_cmb(2) = p_cmbCCB2
        pCDA_cmb(3) = p_cmbCCB3

        ' An empty return means success; any other text is an error message, and the three copies
        ' below are then skipped, leaving those combos empty.
        strCDA_cmb1 = pCDA_cmb(0).SetDBCombo(所在地_都道府県, sTblName, sCode, sName, sFItemName, dbcon.CONN)
        If strCDA_cmb1 <> "" Then
            MsgBox(strCDA_cmb1, MsgBoxStyle.Exclamation)
        Else
            'この他のコンボにもデータをコピーする
            pCDA_cmb(1).pCCMB_objName = Me.宅建所在地_都道府県.Name
            pCDA_cmb(2).pCCMB_objName = Me.本部所在地_都道府県.Name
            pCDA_cmb(3).pCCMB_objName = Me.弁済所在地_都道府県.Name
            ' Runs for indexes 1 to 3, since index 0 already holds the data.
            For iRec = 1 To UBound(pCDA_cmb)
                pCDA_cmb(iRec).pCCMB_CD01 = pCDA_cmb(0).pCCMB_CD01
                pCDA_cmb(iRec).pCCMB_Name = pCDA_cmb(0).pCCMB_Name
            Next iRec

            '自社のコンボボックスにもコピー
            宅建所在地_都道府県.Items.Clear()
            宅建所在地_都道府県.Items.AddRange(pCDA_cmb(0).pCCMB_Name)
            本部所在地_都道府県.Items.Clear()
            本部所在地_都道府県.Items.AddRange(pCDA_cmb(0).pCCMB_Name)
            弁済所在地_都道府県.Items.Clear()
            弁済所在地_都道府県.Items.AddRange(pCDA_cmb(0).pCCMB_Name)
        End If

        If p_UpdMode = "UPDATE" Then
            '更新モード
            sProg_flg = 0
            butUpdate.Text = "更新"
        Else
            ' Flag 1 tells SetData that a new record is being prepared rather than an existing one
            ' loaded.
            sProg_flg = 1
            '入力データ型定義
            ReDim pCDA_DataType(UBound(pCDA_objForm))
            ' A mask of zeros as long as the box allows; for example, MaxLength 5 gives "00000",
            ' and Format(1, "00000") yields "00001".
            sZero = New String("0"c, 会員番号.MaxLength)
            会員番号.Text = Format(1, sZero) 'マスタの１件目
            butUpdate.Text = "新規追加"
            butDelete.Enabled = False
        End If

        '対象レコードのデータを取得し、コントロールにセットする
        'データの日付は登録完了後自動的にDbからセットされます。(自動更新時はControl名の後ろに[_set]を付与します)
        sMsg = SetData(sProg_flg, p_TblName, p_UpdDateWhere, dbcon.CONN)
        ' SetData returns an empty string on success, so only a non-empty result is shown.
        If sMsg <> "" Then
            MsgBox(sMsg, MsgBoxStyle.Exclamation)
        End If


        'DB切断処理
        dbcon.DisConnect()

        Me.Cursor = Cursors.Default
        PutLog("frmMstJisya_Load:GetFormOject_999：")
    End Sub
    Private Sub butUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpdate.Click
        Dim sSql As String              'SQL
        Dim sMsg As String              '実行結果メッセージ
        Dim sProMsg As String
        Dim sFlag As Integer            'メッセージボックスのスタイル
        Dim sField As String = ""       'Update,Insert時設定項目
        Dim sValue As String = ""       '　　　　〃　　　　　値
        Dim sNowTime As String = ""     'サーバーの時間
        Dim sWhere As String = ""       '更新キー
        Dim strMsg As String

        '入力チェック
        If Trim(商号.Text) = "" Then
            商号.Focus()
            MsgBox("商号を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If p_UpdMode = "INSERT" Then
            sProMsg = "新規登録"
        Else
            sProMsg = "更新"
        End If

        'install登録するかの確認
        strMsg = sProMsg & "してよろしいですか？"
        ' Cancel aborts before the cursor changes or any connection opens.
        If MsgBox(strMsg, MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        '####################################
        ' 登録更新SQL作成
        '####################################
        If p_UpdMode <> "INSERT" Then
            '自社情報の更新
            '---------------------------------
            'Updateされる項目はコントロールに明示的に設定
            SetUpDateSQL(sField)
            '更新年月日、更新者ID　以外でコントロールに設定されていない項目はテーブル項目定義で個別に設定する SetAddUpdate(sField) -
            AddUpdateField(sField, "変更年月日", sNowTime)

            ' Apostrophes are doubled for SQL; for example, 00001 becomes 会員番号 = '00001' and O'X
            ' becomes 'O''X'. The same text is appended to the SET list below.
            sWhere = 会員番号.Name & " = '" & Replace(会員番号.Text, "'", "''") & "' "

            '----------------------------------
            sField = sField & ", " & sWhere
            '----------------------------------
            ' UPDATE用のSQL文の作成
            sSql = "UPDATE " & p_TblName & " SET " & sField & " WHERE " & p_UpdDateWhere
            ' The UPDATE above still targets the old key, while its SET also writes the member
            ' number, so the key can be renamed. Once the save succeeds, the where-condition follows
            ' the new value.
        Else
            '自社情報の登録
            SetInsertSQL(sField, sValue, sWhere)

            '自動でセットされない項目はテーブル項目定義で個別に設定(日付のみ) - 
            AddInsertField(sField, sValue, "登録年月日", "変更年月日", sNowTime)

            'INSERT文作成
            sSql = "INSERT INTO  " & p_TblName & " (" & sField & ") VALUES (" & sValue & ")"

        End If

        PutLog("butUpdate_Click:SQL：" & sSql)
        '####################################
        ' DB更新処理
        '####################################
        Dim dbcon As New COM_DB(dbConnSring)
        ' An empty return means the statement succeeded; otherwise it holds the error text.
        sMsg = UpDateData(sSql, dbcon.CONN)    'DB更新処理
        If sMsg = "" Then
            sMsg = sProMsg & "しました。"
            ' 新規追加されたら以降更新モード
            If p_UpdMode = "INSERT" Then
                登録年月日.Text = sNowTime
                p_UpdDateWhere = sWhere
                会員番号.Modified = False
                ' From here on, saves run as UPDATEs against the new key, and the delete button
                ' becomes usable.
                p_UpdMode = "UPDATE"
                butUpdate.Text = "更新"
                butDelete.Enabled = True
            End If
            ' Runs for both modes, so the next UPDATE targets the key just written, including a
            ' renamed member number.
            p_UpdDateWhere = sWhere
            変更年月日.Text = sNowTime
            sSetCompany = True
            ' 64 and 48 are the Information and Exclamation message-box styles.
            sFlag = 64
        Else
            ' Duplicate keys are recognised only by the error text containing 重複, and only when
            ' inserting; the mode stays unchanged on any failure.
            If p_UpdMode = "INSERT" And sMsg.IndexOf("重複") >= 0 Then
                sMsg = "会員番号が重複していますので変更してください。"
            End If
            sFlag = 48
        End If

        'DB切断処理
        dbcon.DisConnect()

        MsgBox(sMsg, sFlag) 'databaseUpdate

        Me.Cursor = Cursors.Default
    End Sub
    ' 削除ボタンクリック
    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        Dim sSql As String
        Dim sMsg As String, sTitle As String
        Dim iType As Integer
        Dim sWhere As String
        Dim sTblName As String

        ' 更新対象テーブル名
        sTblName = p_TblName

        sMsg = "表示中の自社情報を削除してよろしいですか？"
        iType = MsgBoxStyle.Question
        ' 1 is OKCancel, combined with the question icon.
        If MsgBox(sMsg, 1 + iType) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim dbcon As New COM_DB(dbConnSring)

        ' キー文字列作成
        MakeDeleteSql(sWhere)
        sSql = "DELETE FROM " & p_TblName & " WHERE " & sWhere

        sMsg = UpDateData(sSql, dbcon.CONN)
        If sMsg = "" Then
            sMsg = "削除しました。"
            iType = 64
        Else
            iType = 48
        End If

        'DB切断処理
        dbcon.DisConnect()

        MsgBox(sMsg, iType) 'databaseUpdate
        Me.Cursor = Cursors.Default

        ' The form closes after the message whether or not the delete succeeded.
        Me.Close()
    End Sub
    ' 終了ボタンクリック処理
    Private Sub butClosed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClosed.Click
        Me.Close()
    End Sub
    ' 住所検索ボタンクリック
    Private Sub butAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddr所在地.Click
        Dim oform As New jp.co.act.form.frmAddress
        ' The address form fills the postal code, prefecture combo and two address lines passed
        ' in; each of the four address buttons follows this pattern with its own set of controls.
        Call DispAddress(郵便番号, 所在地_都道府県, 所在地１, 所在地２, oform)
    End Sub
    ' 宅建協会：住所検索ボタンクリック
    Private Sub butAddr宅建協会_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddr宅建協会.Click
        Dim oform As New jp.co.act.form.frmAddress
        Call DispAddress(宅建_郵便番号, 宅建所在地_都道府県, 宅建所在地１, 宅建所在地２, oform)
    End Sub
    ' 本部：住所検索ボタンクリック
    Private Sub butAddr本部_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddr本部.Click
        Dim oform As New jp.co.act.form.frmAddress
        Call DispAddress(本部_郵便番号, 本部所在地_都道府県, 本部所在地１, 本部所在地２, oform)
    End Sub
    ' 弁済：住所検索ボタンクリック
    Private Sub burAddr弁済_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burAddr弁済.Click
        Dim oform As New jp.co.act.form.frmAddress
        Call DispAddress(弁済_郵便番号, 弁済所在地_都道府県, 弁済所在地１, 弁済所在地２, oform)
    End Sub
#Region "日付関連処理"
    '---------------------------------------------
    '　カレンダー表示処理
    '---------------------------------------------
    Private Sub but設立年月日_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but設立年月日.Click
        Dim iAppForm As New frmCalender
        ' Setting Text from code leaves Modified false, so it is set explicitly to count the
        ' calendar pick as an edit.
        Call SetCalender(設立年月日, "yyyy/MM/dd", iAppForm)
        設立年月日.Modified = True
    End Sub
    Private Sub 設立年月日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 設立年月日.LostFocus

        ' Blank is allowed; only non-empty text must parse as a date. On failure, focus returns to
        ' the box with its text selected.
        If Trim(設立年月日.Text) <> "" Then
            If Not IsDate(設立年月日.Text) Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                設立年月日.SelectAll()
                設立年月日.Focus()
            End If
        End If

    End Sub
    Private Sub but免許登録日_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but免許登録日.Click
        Dim iAppForm As New frmCalender
        Call SetCalender(免許登録日, "yyyy/MM/dd", iAppForm)
        免許登録日.Modified = True
    End Sub
    ''' <summary>
    ''' Applies the same blank-or-valid-date rule to 免許登録日.
    ''' </summary>
    Private Sub 借地開始日_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 免許登録日.LostFocus

        If Trim(免許登録日.Text) <> "" Then
            If Not IsDate(免許登録日.Text) Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                免許登録日.SelectAll()
                免許登録日.Focus()
            End If
        End If

    End Sub
    Private Sub but免許有効期限_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but免許有効期限.Click
        Dim iAppForm As New frmCalender
        Call SetCalender(免許有効期限, "yyyy/MM/dd", iAppForm)
        免許有効期限.Modified = True
    End Sub
    Private Sub 免許有効期限_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 免許有効期限.LostFocus

        If Trim(免許有効期限.Text) <> "" Then
            If Not IsDate(免許有効期限.Text) Then
                MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
                免許有効期限.SelectAll()
                免許有効期限.Focus()
            End If
        End If

    End Sub
#End Region
#Region "数値関連処理"
    ' 資本金：数値チェック
    Private Sub 資本金_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 資本金.KeyPress
        ' Keystroke filtering comes from the shared numeric helper; the value as a whole is
        ' checked again on focus loss.
        Me.CheckNumKeyPress2(e)
    End Sub
    Private Sub 資本金_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 資本金.LostFocus
        Me.CheckNumLostFocus(資本金)
    End Sub
#End Region
#Region "時間関連処理"
    Private Sub 営業開始時間_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 営業開始時間.KeyPress
        CheckTimeKeyPress(e)
    End Sub
    Private Sub 営業開始時間_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 営業開始時間.LostFocus
        p_Time = 1
        ' No range check runs here, because the end box's handler performs it after the end time
        ' is accepted.
        CheckTimeLostFocus(営業開始時間)
        p_Time = 0
    End Sub
    Private Sub 営業終了時間_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 営業終了時間.KeyPress
        CheckTimeKeyPress(e)
    End Sub
    Private Sub 営業終了時間_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 営業終了時間.LostFocus
        ' The start/end comparison runs only if the end time itself passes validation; mode 2
        ' sends focus back to the end box on error.
        If CheckTimeLostFocus(営業終了時間) Then
            CheckTime(2, 営業開始時間, 営業終了時間)
        End If
    End Sub
    ' 時刻チェック
    Private Sub CheckTime(ByVal pMode As Integer, ByVal txtSt As TextBox, ByVal txtEd As TextBox)
        Dim iFrom As String = "0", iTo As String = "0", workFrom As String, workTo As String
        If p_Time = 1 Then Exit Sub
        If Trim(txtSt.Text) <> "" Then
            ' Takes the first two and last two characters, so "09:30" becomes "0930" and "18:00"
            ' becomes "1800".
            iFrom = Strings.Left(txtSt.Text, 2) & Strings.Right(txtSt.Text, 2)
        End If
        If Trim(txtEd.Text) <> "" Then
            iTo = Strings.Left(txtEd.Text, 2) & Strings.Right(txtEd.Text, 2)
        End If
        ' When both boxes are blank, nothing is checked.
        If iFrom = "0" And iTo = "0" Then Exit Sub
        ' And binds tighter than Or here. For 0930 and 1800 the check passes, while equal or
        ' reversed times fail. A blank start with a filled end fails, and a filled start with a
        ' blank end leaves iTo at 0, which any start time reaches.
        If CInt(iFrom) >= CInt(iTo) Or iFrom = "0" And iTo <> "0" Then
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            If pMode = 1 Then
                txtSt.SelectAll()
                txtSt.Focus()
            Else
                txtEd.SelectAll()
                txtEd.Focus()
            End If
        End If
    End Sub
#End Region
End Class
