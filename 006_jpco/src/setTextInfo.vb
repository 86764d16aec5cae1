' Edits the text settings of the selected part on a MainCanbus canvas. On load it picks the part's
' column in the canvas's Def table through G_CurParts, moves from an XY part to its following XYTX
' entry, and fills the controls from Def rows. For TX parts it also loads the database column
' binding. Saving checks the input, fills the shared TextInfo, closes the form and passes TextInfo
' to editTextInfo for the part at p_CurNo. It then rewrites the reuse list in InpList.txt, calls
' PrcAndo with "SAVE" and redraws only the affected region of the canvas.
Imports jp.co.act.common.COM_FUNC
Imports jp.co.act.form
Imports jp.co.act.graphics

''' <summary>
''' Dialog built around one canvas: every Def read and every edit goes through _ObjChild, so the
''' form is only valid while that canvas and its selection are unchanged.
''' </summary>
Public Class setTextInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Canvas that owns the Def table and the G_CurParts selection; assigned once in the
    ''' constructor and read by Load, Save and the redraw calls.
    ''' </summary>
    Private _ObjChild As MainCanbus

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The canvas is stored after InitializeComponent. The Load handler dereferences it, so pObj
    ''' must not be Nothing by the time the form is shown.
    ''' </summary>
    Public Sub New(ByVal pObj As MainCanbus)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        _ObjChild = pObj 'Canbusのオブジェクトを取得

    End Sub

#End Region

    '========================================================================
    '表示設定項目。
    '========================================================================

    Private p_DBName As String
    ''' <summary>
    ''' Index into G_CurParts of the part being edited; Load sets it and btnSave_Click uses it to
    ''' choose the part for editTextInfo. p_DBName above keeps the Def row 44 value, which
    ''' selDbColumn_SelectedIndexChanged uses to pick setCmbBaibai or setCmbChintai.
    ''' </summary>
    Private p_CurNo As Integer

    ''' <summary>
    ''' Resolves which Def column to show, loads the optional database binding, the reuse list and
    ''' the font lists, then copies the part's stored settings into the controls, or defaults when
    ''' nothing is selected.
    ''' </summary>
    Private Sub setTextInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ret As Boolean     'ブール値
        Dim retXY As Boolean   'XYのTX有無
        Dim file As Integer     'ファイル操作
        Dim Cnt As Integer      '汎用
        Dim nowColor As Integer '色
        Dim FontName As String = ""
        Dim gmStr As String     'ひとつのデータ
        Dim ArrDB() As String
        Dim CurNo As Integer
        Dim DefStrage As Integer

        Me.BackColor = baseScreenColor

        ' ret becomes True only when the part is TX and Def row 44 is non-empty; it gates the
        ' database group below.
        ret = False 'DB使用データ
        DefStrage = 0
        nowColor = 0
        CurNo = 0

        '項目文字列初期化
        ReDim ArrDB(5)

        selDbColumn.Text = ""
        DspFormat.Text = ""
        selDbColChk.Text = ""
        p_DBName = ""

        'データ
        If UBound(_ObjChild.G_CurParts) > 0 Then
            ' UBound > 0 guarantees element 0 exists, e.g. G_CurParts = {12, 0} gives DefStrage
            ' 12; the loops below stop at UBound - 1, so the last slot is never treated as a part.
            DefStrage = _ObjChild.G_CurParts(0)
            p_CurNo = 0

            ' Characters 2-3 of the Def row 0 code give the part kind (SC, XY, TX, ST). Space(4)
            ' is a four-character fallback so Substring(2, 2) has characters to read. SC parts
            ' cannot be written vertically.
            If CStr(NVL(_ObjChild.Def(0, DefStrage), Space(4))).Substring(2, 2) = "SC" Then
                'SCの場合
                FontTate.Enabled = False
            End If
        End If

        '最新位置確認
        If UBound(_ObjChild.G_CurParts) > 1 Then
            ' With several parts, use the one matching G_CurPartsNo. Example: {5, 9, 14, 0} with
            ' G_CurPartsNo 14 gives CurNo 2 and DefStrage 14. If nothing matches, CurNo and
            ' p_CurNo stay 0.
            For Cnt = 0 To UBound(_ObjChild.G_CurParts) - 1
                If _ObjChild.G_CurParts(Cnt) = _ObjChild.G_CurPartsNo Then
                    CurNo = Cnt
                    p_CurNo = CurNo
                    Exit For
                End If
            Next
            DefStrage = _ObjChild.G_CurParts(CurNo)
        End If

        Dim defVal As String
        ' defVal is not updated by the XY redirect below, so the TX and ST checks later in Load
        ' test the originally chosen kind.
        defVal = CStr(NVL(_ObjChild.Def(0, DefStrage), Space(4))).Substring(2, 2)

        'データ追加
        If UBound(_ObjChild.G_CurParts) > 0 Then

            'DBのチェック
            retXY = False
            If defVal = "XY" Then
                ' Scan forward from the XY part, skipping Nothing entries, while the next codes
                ' start with "XY". The first one whose kind is TX becomes DefStrage; a code with
                ' another prefix ends the search. The last Def column is never examined.
                For Cnt = DefStrage + 1 To UBound(_ObjChild.Def, 2) - 1
                    If Not IsNothing(_ObjChild.Def(0, Cnt)) Then
                        If defVal <> CStr(_ObjChild.Def(0, Cnt)).Substring(0, 2) Then
                            Exit For
                        Else
                            If CStr(_ObjChild.Def(0, Cnt)).Substring(2, 2) = "TX" Then
                                DefStrage = Cnt
                                retXY = True
                                Exit For
                            End If
                        End If
                    End If
                Next

                ' An XY part without a TX companion has no text to edit. Close alone does not stop
                ' Load, so Exit Sub prevents the rest from running.
                If retXY = False Then
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' ArrDB holds name (0), column (3), format (4) and choice item (5) from Def rows 44,
            ' 47, 48 and 59; entries 1 and 2 are loaded but not used in this form.
            If defVal = "TX" Then

                'DBの場合 ＤＢ項目が入っていれば
                If NVL(_ObjChild.Def(44, DefStrage), "") <> "" Then
                    '配列に格納
                    ArrDB(0) = NVL(_ObjChild.Def(44, DefStrage), "")
                    ArrDB(1) = NVL(_ObjChild.Def(45, DefStrage), "")
                    ArrDB(2) = NVL(_ObjChild.Def(46, DefStrage), "")
                    ArrDB(3) = NVL(_ObjChild.Def(47, DefStrage), "")
                    ArrDB(4) = NVL(_ObjChild.Def(48, DefStrage), "")
                    ArrDB(5) = NVL(_ObjChild.Def(59, DefStrage), "")

                    p_DBName = ArrDB(0)

                    'DBフラグON
                    ret = True
                End If
            End If

        End If

        If ret Then

            GroupBox3.Enabled = True

            '""を追加
            selDbColumn.Items.Clear()

            ' The column list depends on the database name. Element 0 of the shared array is set
            ' to empty so the first entry is a blank choice. "自社" fills the list, but
            ' selDbColumn_SelectedIndexChanged handles only "売買" and "賃貸", so its columns get no
            ' choice list.
            Select Case ArrDB(0)
                Case "売買"
                    DBColBai(0) = ""
                    selDbColumn.Items.AddRange(DBColBai)
                Case "賃貸"
                    DBColChin(0) = ""
                    selDbColumn.Items.AddRange(DBColChin)
                Case "自社"
                    DBColComp(0) = ""
                    selDbColumn.Items.AddRange(DBColComp)
                Case Else
                    selDbColumn.Enabled = False

            End Select

            'コンボＤＢカラム
            If ArrDB(3) <> "" Then
                ' Restores the stored column by exact text. Setting SelectedIndex raises
                ' selDbColumn_SelectedIndexChanged, which clears and refills selDbColChk; this is
                ' why the choice item is restored after this step.
                CurNo = selDbColumn.Items.Count
                For Cnt = 0 To CurNo - 1
                    If ArrDB(3) = selDbColumn.Items(Cnt) Then
                        selDbColumn.SelectedIndex = Cnt
                        Exit For
                    End If
                Next
            End If

            'コンボ表示形式
            ret = True
            '</ 2004.01.19 Top
            DspFormat.Items.Clear()
            ' In chkSellatraMode the format list stays empty and the stored format is not shown.
            If _ObjChild.chkSellatraMode Then
            Else
                ' getDspFormat returns an empty string followed by the configured formats.
                DspFormat.Items.AddRange(getDspFormat())
                '/>
                If ArrDB(4) <> "" Then
                    ' ret is reused as a not-found flag. A stored format missing from the list is
                    ' appended and selected, so saving without changes keeps it.
                    CurNo = DspFormat.Items.Count
                    For Cnt = 0 To CurNo - 1
                        If ArrDB(4) = DspFormat.Items(Cnt) Then
                            DspFormat.SelectedIndex = Cnt
                            ret = False
                            Exit For
                        End If
                    Next

                    If ret Then
                        DspFormat.Items.Add(ArrDB(4))
                        DspFormat.SelectedIndex = DspFormat.Items.Count - 1
                    End If
                End If
            End If

            '選択項目
            ret = True
            ' Same restore-or-append rule for the choice item, run against the list that selecting
            ' the column just filled.
            If ArrDB(5) <> "" Then
                CurNo = selDbColChk.Items.Count
                For Cnt = 0 To CurNo - 1
                    If ArrDB(5) = selDbColChk.Items(Cnt) Then
                        selDbColChk.SelectedIndex = Cnt
                        ret = False
                        Exit For
                    End If
                Next

                If ret Then
                    selDbColChk.Items.Add(ArrDB(5))
                    selDbColChk.SelectedIndex = selDbColChk.Items.Count - 1
                End If
            End If

        End If

        '選択項目追加
        selList.Items.Clear()                           '2004.10 追加

        ' From here on, runtime errors in Load do not raise. Err.Number after FileOpen shows
        ' whether the reuse list exists; if it does not, selList stays empty.
        file = FreeFile()
        On Error Resume Next
        FileOpen(file, RootPath & "\..\Data\InpList.txt", OpenMode.Input, OpenAccess.Read)  '20061120
        If Err.Number = 0 Then
            Do While True
                ' Blank lines are skipped. EOF is tested after each read, so the last line is
                ' added before the loop ends.
                gmStr = NVL(LineInput(file), "")
                If gmStr <> "" Then
                    selList.Items.Add(gmStr)
                End If

                If EOF(file) Then
                    Exit Do
                End If

            Loop
            FileClose(file)
        End If

        If selList.Items.Count > 0 Then
            selList.SelectedIndex = 0
        End If

        'フォントサイズ
        selFontSize.Items.Add("8")
        selFontSize.Items.Add("9")
        selFontSize.Items.Add("10")
        selFontSize.Items.Add("11")
        selFontSize.Items.Add("12")
        selFontSize.Items.Add("14")
        selFontSize.Items.Add("16")
        selFontSize.Items.Add("18")
        selFontSize.Items.Add("20")
        selFontSize.Items.Add("22")
        selFontSize.Items.Add("24")
        selFontSize.Items.Add("26")
        selFontSize.Items.Add("28")
        selFontSize.Items.Add("36")
        selFontSize.Items.Add("48")
        selFontSize.Items.Add("72")

        ' The order matters: btnSave_Click saves SelectedIndex as FontStyle, and Load reads it
        ' back from the first character of Def row 33.
        selFontStyle.Items.Add("標準")
        selFontStyle.Items.Add("太字")
        selFontStyle.Items.Add("斜体")
        selFontStyle.Items.Add("太字 斜体")

        ' Existing part: text is in row 36, size in 34, font in 35 and vertical flag "1" in 28,
        ' all from the resolved column DefStrage.
        If UBound(_ObjChild.G_CurParts) > 0 Then

            'データ
            FontName = NVL(_ObjChild.Def(35, DefStrage), "")

            TargetText.Text = _ObjChild.Def(36, DefStrage) '表示文字
            selFontSize.Text = _ObjChild.Def(34, DefStrage) 'フォントサイズ
            If _ObjChild.Def(28, DefStrage) = "1" Then FontTate.Checked = True '縦書き

            ' Def row 33 is a four-digit layout code: style index, horizontal 0-3, vertical 0-2
            ' and fit mode 0-2. Example: "0120" gives 標準, centred, bottom and no adjustment.
            selFontStyle.SelectedIndex = CStr(_ObjChild.Def(33, DefStrage)).Substring(0, 1) 'フォントスタイル

            Select Case CStr(_ObjChild.Def(33, DefStrage)).Substring(1, 1)
                Case "0"
                    SelAlign1.Checked = True '左揃
                Case "1"
                    SelAlign2.Checked = True '中央揃
                Case "2"
                    SelAlign3.Checked = True '右揃
                Case "3"
                    SelAlign4.Checked = True '均等揃
            End Select

            Select Case CStr(_ObjChild.Def(33, DefStrage)).Substring(2, 1)
                Case "0"
                    SelValign1.Checked = True '上側
                Case "1"
                    SelValign2.Checked = True '中央
                Case "2"
                    SelValign3.Checked = True '下側
            End Select

            Select Case CStr(_ObjChild.Def(33, DefStrage)).Substring(3, 1)
                Case "0"
                    selPos1.Checked = True '調整なし
                Case "1"
                    selPos2.Checked = True '調整あり
                Case "2"
                    selPos3.Checked = True '折り返し
            End Select

            '駅名ボタン
            If defVal = "ST" Then
                butStation.Enabled = True
            End If

        Else

            ' No part selected: defaults. selFontSize.Text is first 20, then SelectedIndex 2
            ' replaces it with the third list item, "10".
            FontName = "ＭＳ ゴシック"
            selFontSize.Text = 20
            selFontSize.SelectedIndex = 2
            selFontStyle.SelectedIndex = 0
            selPos1.Checked = True
            SelAlign1.Checked = True
            SelValign1.Checked = True

            selDbColumn.SelectedIndex = 0
            DspFormat.SelectedIndex = 0

        End If

        'フォント一覧
        For Cnt = 0 To UBound(lstFont)
            ' selFont.Text is set after the list is filled, so a stored name found in lstFont
            ' becomes selected. A name not in the list leaves SelectedIndex at -1, and Save then
            ' falls back to ＭＳ ゴシック.
            selFont.Items.Add(lstFont(Cnt))
        Next

        selFont.Text = FontName
    End Sub


    ''' <summary>
    ''' Clears DrawSW and closes without changing the part or the reuse list.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DrawSW = False  '再描画フラグを戻す
        Me.Close()

    End Sub

    ''' <summary>
    ''' Order matters: validate, fill TextInfo, close, apply to the part, save the reuse list, then
    ''' record the action and redraw.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim File As Integer
        Dim Region As System.Drawing.RectangleF
        Dim Cnt As Integer
        Dim CurNo As Integer
        Dim ret As Boolean
        Dim startDate As Object

        'フォントサイズチェック
        If Not chkQuiry(selFontSize, "フォントサイズ") Then Exit Sub
        ' chkQuiry and chkNumeric stop the save when they return False.
        If Not chkNumeric(selFontSize, "フォントサイズ") Then Exit Sub

        '先頭文字チェック
        '半角カンマ(,)が先頭にある場合（例：．，(ナントカスーパー)）
        '値の先頭が,の場合にxyでエラーになり、CrLfからなるストレージの領域内で改行を行おうとしてエラーになる。
        If TargetText.Text.Length > 0 Then
            ' Only the first character is checked, so a comma later in the text is accepted.
            If Trim(TargetText.Text.Substring(0, 1)) = "," Then
                MsgBox("半角カンマだけは入力できません", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
                Exit Sub
            End If
        End If

        '入力テキストの途中に改行コードがある場合
        'はみ出した時の自動改行の指定をしたときにパーツ外へ描画時にエラーとなる
        'SCタイプの場合はエラーとする
        If UBound(_ObjChild.G_CurParts) > 0 Then
            ' The SC check uses the first selected part, G_CurParts(0), not the part at p_CurNo.
            If CStr(NVL(_ObjChild.Def(0, _ObjChild.G_CurParts(0)), Space(4))).Substring(2, 2) = "SC" Then
                If TargetText.Text.IndexOf(vbCrLf) >= 0 Then
                    MsgBox("改行はできません", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
                    Exit Sub
                End If
            End If
        End If

        '"があればエラー 2003.06.02
        TargetText.Text = Replace(TargetText.Text, Chr(34), "'")

        'データセット
        TextInfo.TargetText = TargetText.Text 'テキスト
        ' A font typed by hand that is not in the list leaves SelectedIndex at -1 and saves ＭＳ
        ' ゴシック.
        If selFont.SelectedIndex < 0 Then
            TextInfo.FontName = "ＭＳ ゴシック"
        Else
            TextInfo.FontName = selFont.SelectedItem
        End If
        ' FontStyle is the digit of the style index, matching the first character of the row 33
        ' code read in Load.
        TextInfo.FontSize = selFontSize.Text 'フォントサイズ
        TextInfo.FontStyle = CStr(selFontStyle.SelectedIndex) 'フォントスタイル

        If FontTate.Checked Then
            TextInfo.FontTate = "1"c
        Else
            TextInfo.FontTate = "0"c
        End If

        'フォント位置調整
        Select Case True
            ' With Select Case True the first checked radio button wins; if none is checked,
            ' TextInfo.TextAlign keeps its previous value.
            Case SelAlign1.Checked
                TextInfo.TextAlign = "0"c '文字の横位置
            Case SelAlign2.Checked
                TextInfo.TextAlign = "1"c '文字の横位置
            Case SelAlign3.Checked
                TextInfo.TextAlign = "2"c '文字の横位置
            Case SelAlign4.Checked
                TextInfo.TextAlign = "3"c '文字の横位置
        End Select

        Select Case True
            Case SelValign1.Checked
                TextInfo.TextValign = "0"c '文字の縦位置
            Case SelValign2.Checked
                TextInfo.TextValign = "1"c '文字の縦位置
            Case SelValign3.Checked
                TextInfo.TextValign = "2"c '文字の縦位置
        End Select

        Select Case True
            Case selPos1.Checked
                TextInfo.TextPos = "0"c 'デフォルト
            Case selPos2.Checked
                TextInfo.TextPos = "1"c '調整する
            Case selPos3.Checked
                ' Wrap mode overrides the alignment radios: a centred, bottom-aligned text saved
                ' with selPos3 gets TextAlign "0" and TextValign "0".
                TextInfo.TextPos = "2"c '調整する
                TextInfo.TextAlign = "0"c
                TextInfo.TextValign = "0"c
        End Select

        'ＤＢ
        TextInfo.DbCol = ""
        ' The binding is cleared first, so unbound text, or a column not found in the list, saves
        ' all three fields empty.
        TextInfo.DbFormat = ""
        TextInfo.DbColChk = ""

        If NVL(selDbColumn.Text, "") <> "" Then
            ' The typed column text must equal a list item; otherwise the column, format and
            ' choice are all dropped together.
            startDate = selDbColumn.Text
            ret = False
            For CurNo = 0 To selDbColumn.Items.Count - 1
                If startDate = selDbColumn.Items(CurNo) Then
                    ret = True
                    Exit For
                End If
            Next

            If ret Then
                TextInfo.DbCol = selDbColumn.Text
                TextInfo.DbFormat = DspFormat.Text
                TextInfo.DbColChk = selDbColChk.Text
            End If
        End If

        ' The form closes before editing. The target part comes from p_CurNo as resolved in Load,
        ' not from the current selection.
        Me.Close()

        '文字の再設定
        If UBound(_ObjChild.G_CurParts) > 0 Then
            ' editTextInfo receives the part number from G_CurParts, not the XY-redirected
            ' DefStrage.
            _ObjChild.editTextInfo(_ObjChild, _ObjChild.G_CurParts(p_CurNo), TextInfo)
        End If

        '再利用リストの保存

        File = FreeFile()
        ' Output mode replaces the file. When chkEntList is checked, the current text is written
        ' first, then every list item, so newer entries come first next time.
        On Error Resume Next
        FileOpen(File, RootPath & "\..\Data\InpList.txt", OpenMode.Output, OpenAccess.Write)  '20061120
        If Not Err.Number Then
            If chkEntList.Checked Then
                Print(File, TargetText.Text & vbCrLf)
            End If

            For Cnt = 0 To selList.Items.Count - 1
                Print(File, selList.Items(Cnt) & vbCrLf)
            Next

            FileClose(File)
        End If

        '再描画用座標取得
        Region = _ObjChild.getRedrawRegion(_ObjChild, _ObjChild.Def, _ObjChild.G_CurParts, _ObjChild.Zoom)  '再描画領域取得

        '再描画
        _ObjChild._Owner.PrcAndo(_ObjChild._Owner, _ObjChild, "SAVE")
        ' The redraw region is taken before PrcAndo. Only that region is repainted, and the
        ' returned handle is kept in hRgn.
        _ObjChild.hRgn = _ObjChild.drawCanbus(_ObjChild, New classGDI(_ObjChild), New System.Drawing.Region(Region))

    End Sub

    ''' <summary>
    ''' Appends the selected reuse entry on a new line; if TargetText is empty, the result starts
    ''' with a line break.
    ''' </summary>
    Private Sub btnSelList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelList.Click

        'テキスト追加
        TargetText.Text &= vbCrLf & selList.Text

    End Sub

    ''' <summary>
    ''' Removes the entry only from the on-screen list; the file changes only when Save rewrites
    ''' InpList.txt.
    ''' </summary>
    Private Sub btnDelList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelList.Click

        '選択項目削除

        If selList.Items.Count = 0 Then Exit Sub

        If MsgBox("リストから削除します。よろしいですか？", _
      MsgBoxStyle.OKCancel + MsgBoxStyle.Question, "テキストの編集") = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' The removed entry is the selected one; afterwards the selection returns to the first
        ' item.
        selList.Items.RemoveAt(selList.SelectedIndex)
        selList.Refresh()

        If selList.Items.Count = 0 Then Exit Sub

        selList.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Builds the display-format list: index 0 is always an empty string, then the 設定項目 values of
    ''' Type = 1 rows in No order. For example, two rows give {"", a, b}. The array grows by one
    ''' with ReDim Preserve for each row. Finally closes the reader, with no Catch, so query errors
    ''' reach the caller.
    ''' </summary>
    Private Function getDspFormat() As String()

        Dim ret() As String '戻り値 
        Dim s_SQL As String 'SQL
        Dim cmd As Odbc.OdbcCommand
        Dim rsData As Odbc.OdbcDataReader = Nothing
        Dim Cnt As Integer

        Try
            Cnt = 0
            ReDim ret(Cnt)
            s_SQL = "SELECT 設定項目 FROM 表示設定項目 WHERE Type = 1 " & _
                 "ORDER BY 表示設定項目.No"

            ' The command runs on DB.CONN.
            cmd = New Odbc.OdbcCommand(s_SQL, DB.CONN)
            ret(Cnt) = ""
            rsData = cmd.ExecuteReader()

            'データ取得
            While rsData.Read
                Cnt += 1
                ReDim Preserve ret(Cnt)
                ret(Cnt) = rsData(0)
            End While

            getDspFormat = ret
        Finally
            If Not rsData Is Nothing Then rsData.Close()
            rsData = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds selDbColChk for the newly chosen column. The list is cleared before any early exit,
    ''' so a blank, missing or last column leaves it empty.
    ''' </summary>
    Private Sub selDbColumn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selDbColumn.SelectedIndexChanged

        'DBカラム変更

        Dim Cnt As Integer
        Dim CmbCnt As Integer
        Dim Str As String

        With selDbColChk
            .Text = ""
            .Items.Clear()
        End With

        Cnt = selDbColumn.Items.Count
        If Cnt = 0 Then Exit Sub

        CmbCnt = selDbColumn.SelectedIndex

        If CmbCnt = -1 Then Exit Sub
        ' The last list item is ignored: with 10 items, index 9 exits here.
        If CmbCnt = Cnt - 1 Then Exit Sub

        Str = selDbColumn.Items(CmbCnt)

        If Str = "" Then Exit Sub

        selDbColChk.Enabled = True

        ' Only "売買" and "賃貸" have fillers; for any other name the list stays empty and is disabled
        ' below.
        Select Case p_DBName
            Case "売買"
                setCmbBaibai(Str)
            Case "賃貸"
                setCmbChintai(Str)
        End Select

        If selDbColChk.Items.Count = 0 Then
            selDbColChk.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Maps a 売買 column name to the ComSetComb filler for selDbColChk. Several columns share one
    ''' filler, such as the four 接道方向 columns and 建物向き. Names not listed leave the list empty.
    ''' </summary>
    Private Sub setCmbBaibai(ByVal pItem As String)

        Select Case pItem
            Case "物件種類"
                Call ComSetComb.Set物件種類Search(selDbColChk)
            Case "収益区分"
                Call ComSetComb.Set収益区分(selDbColChk)
            Case "消費税区分"
                Call ComSetComb.Set消費税区分(selDbColChk)
            Case "最多価格物件単位"
                Call ComSetComb.Set最多価格物件単位(selDbColChk)
            Case "地目"
                Call ComSetComb.Set地目(selDbColChk)
            Case "地勢"
                Call ComSetComb.Set地勢(selDbColChk)
            Case "防火地域"
                Call ComSetComb.Set防火地域(selDbColChk)
            Case "土地面積基準"
                Call ComSetComb.Set公簿実測(selDbColChk)
            Case "土地権利"
                Call ComSetComb.Set土地権利(selDbColChk)
            Case "接道種別１", "接道種別２", "接道種別３", "接道種別４"
                Call ComSetComb.Set接道種別(selDbColChk)
            Case "接道方向１", "接道方向２", "接道方向３", "接道方向４"
                Call ComSetComb.Set東西南北方向(selDbColChk)
            Case "接道位置指定１", "接道位置指定２", "接道位置指定３", "接道位置指定４"
                Call ComSetComb.Set有無(selDbColChk)
            Case "接道高低１", "接道高低２", "接道高低３", "接道高低４"
                Call ComSetComb.Set高低(selDbColChk)
            Case "接道舗装１", "接道舗装２", "接道舗装３", "接道舗装４"
                Call ComSetComb.Set接道舗装(selDbColChk)
            Case "不適合接道"
                Call ComSetComb.Set不適合接道(selDbColChk)
            Case "セットバック要否"
                Call ComSetComb.Set要否(selDbColChk)
            Case "私道有無"
                Call ComSetComb.Set有(selDbColChk)
            Case "私道内外"
                Call ComSetComb.Set内外(selDbColChk)
            Case "私道面積基準"
                Call ComSetComb.Set公簿実測(selDbColChk)
            Case "道路位置指定"
                Call ComSetComb.Set道路位置指定(selDbColChk)
            Case "敷延有無"
                Call ComSetComb.Set有(selDbColChk)
            Case "土地現況"
                Call ComSetComb.Set土地現況(selDbColChk)
            Case "建築条件"
                Call ComSetComb.Set建築条件(selDbColChk)
            Case "ガス"
                Call ComSetComb.Setガス1(selDbColChk)
            Case "水道"
                Call ComSetComb.Set水道1(selDbColChk)
            Case "給湯"
                Call ComSetComb.Set給湯(selDbColChk)
            Case "汚水"
                Call ComSetComb.Set汚水1(selDbColChk)
            Case "雑排水"
                Call ComSetComb.Set雑排水1(selDbColChk)
            Case "借地条件"
                Call ComSetComb.Set借地条件(selDbColChk)
            Case "都市計画"
                Call ComSetComb.Set都市計画(selDbColChk)
            Case "用途地域"
                Call ComSetComb.Set用途地域(selDbColChk)
            Case "区画整理"
                Call ComSetComb.Set区画整理(selDbColChk)
            Case "国土法"
                Call ComSetComb.Set国土法(selDbColChk)
            Case "建物区分"
                Call ComSetComb.Set建物区分(selDbColChk)
            Case "建物構造"
                Call ComSetComb.Set建物構造(selDbColChk)
            Case "エレベーター有無"
                Call ComSetComb.Set有無(selDbColChk)
            Case "建築面積_公簿・現況"
                Call ComSetComb.Set公簿現況(selDbColChk)
            Case "建物現況"
                Call ComSetComb.Set建物現況(selDbColChk)
            Case "建物向き"
                Call ComSetComb.Set東西南北方向(selDbColChk)
            Case "専有面積基準"
                Call ComSetComb.Set専有面積基準(selDbColChk)
            Case "管理形態"
                Call ComSetComb.Set管理形態(selDbColChk)
            Case "間取１", "間取２"
                Call ComSetComb.Set間取(selDbColChk)
                'フリーレイアウト対応 2019.02.19 ADD START
            Case "間取詳細１_タイプ", "間取詳細２_タイプ", "間取詳細３_タイプ", "間取詳細４_タイプ", "間取詳細５_タイプ", "間取詳細６_タイプ", "間取詳細７_タイプ", "間取詳細８_タイプ"
                ' 売買 accepts eight 間取詳細 type columns, while setCmbChintai accepts seven.
                Call ComSetComb.Set間取詳細タイプ(selDbColChk)
                'フリーレイアウト対応 2019.02.19 ADD END
            Case "駐車場状況"
                Call ComSetComb.Set駐車場状況1(selDbColChk)
            Case "駐車場タイプ"
                Call ComSetComb.Set駐車場タイプ(selDbColChk)
            Case "インターネット設備"
                Call ComSetComb.Setインターネット設備(selDbColChk)
            Case "販売時期条件"
                Call ComSetComb.Set販売時期条件(selDbColChk)
            Case "オープンハウス区分"
                Call ComSetComb.Setオープンハウス区分(selDbColChk)
            Case "モデルルーム区分"
                Call ComSetComb.Setモデルルーム区分(selDbColChk)
            Case "提供会社取引態様"
                Call ComSetComb.Set取引態様1(selDbColChk)
            Case "提供会社手数料"
                Call ComSetComb.Set提供会社手数料1(selDbColChk)
            Case "提供会社取引状況"
                Call ComSetComb.Set提供会社取引状況(selDbColChk)
            Case "広告掲載可否"
                Call ComSetComb.Set可否(selDbColChk)
            Case "当社の取引態様"
                Call ComSetComb.Set取引態様1(selDbColChk)
            Case "当社の手数料"
                Call ComSetComb.Set自社手数料(selDbColChk)
            Case "手数料マーク"
                Call ComSetComb.Set手数料マーク(selDbColChk)
            Case "物件シート有無"
                Call ComSetComb.Set有無(selDbColChk)
            Case "物件公開_インターネット", "物件公開_加盟店", "物件公開_マッチングメール", "物件公開_タッチパネル"
                Call ComSetComb.Set物件公開(selDbColChk)
            Case "引渡条件"
                Call ComSetComb.Set引渡条件1(selDbColChk)

        End Select

    End Sub
    ''' <summary>
    ''' Maps a 賃貸 column name to its filler. The same name can use a different filler than in
    ''' setCmbBaibai, for example ガス with Setガス2 and 給湯 with Set有無.
    ''' </summary>
    Private Sub setCmbChintai(ByVal pItem As String)

        Select Case pItem
            Case "物件種別"
                Call ComSetComb.Set物件種別Search(selDbColChk)
            Case "物件種目"
                Call ComSetComb.Set物件種目(selDbColChk)
            Case "賃料_税", "共益費_税", "管理費_税", "権利金_税", "礼金_税", "更新料_税", "駐車場料金_税", "仲介料_税", "その他費用１_税", "その他費用２_税", "その他費用３_税"
                Call ComSetComb.Set消費税区分(selDbColChk)
            Case "共益費なしフラグ", "管理費なしフラグ", "権利金なしフラグ", "礼金なしフラグ", "保証金なしフラグ", "敷金なしフラグ", "更新料なしフラグ", "仲介料なしフラグ", "その他費用１_初期費フラグ", "その他費用２_初期費フラグ", "その他費用３_初期費フラグ"
                Call ComSetComb.Set丸(selDbColChk)
            Case "権利金_単位", "礼金_単位", "保証金_単位", "敷金_単位", "更新料_単位", "仲介料_単位", "その他費用１_単位", "その他費用２_単位", "その他費用３_単位"
                Call ComSetComb.Set単位1(selDbColChk)
            Case "償却金_単位"
                Call ComSetComb.Set単位2(selDbColChk)
            Case "敷引_単位"
                Call ComSetComb.Set単位3(selDbColChk)
            Case "償却金支払時期"
                Call ComSetComb.Set支払時期(selDbColChk)
            Case "建物構造"
                Call ComSetComb.Set建物構造(selDbColChk)
            Case "新築フラグ"
                Call ComSetComb.Set丸(selDbColChk)
            Case "借家権種類"
                Call ComSetComb.Set借家権種類(selDbColChk)
            Case "用途地域"
                Call ComSetComb.Set用途地域(selDbColChk)
            Case "接道種別１", "接道種別２", "接道種別３", "接道種別４"
                Call ComSetComb.Set接道種別(selDbColChk)
            Case "接道方向１", "接道方向２", "接道方向３", "接道方向４"
                Call ComSetComb.Set東西南北方向(selDbColChk)
            Case "借地権種類"
                Call ComSetComb.Set借地権種類(selDbColChk)
            Case "部屋の向き"
                Call ComSetComb.Set東西南北方向(selDbColChk)
            Case "間取"
                Call ComSetComb.Set間取(selDbColChk)
            Case "間取詳細１_階", "間取詳細２_階", "間取詳細３_階", "間取詳細４_階", "間取詳細５_階", "間取詳細６_階", "間取詳細７_階"
                Call ComSetComb.Set間取詳細階(selDbColChk)
            Case "間取詳細１_タイプ", "間取詳細２_タイプ", "間取詳細３_タイプ", "間取詳細４_タイプ", "間取詳細５_タイプ", "間取詳細６_タイプ", "間取詳細７_タイプ"
                Call ComSetComb.Set間取詳細タイプ(selDbColChk)
            Case "ガス"
                Call ComSetComb.Setガス2(selDbColChk)
            Case "水道"
                Call ComSetComb.Set水道2(selDbColChk)
            Case "給湯"
                Call ComSetComb.Set有無(selDbColChk)
            Case "汚水"
                Call ComSetComb.Set汚水2(selDbColChk)
            Case "雑排水"
                Call ComSetComb.Set雑排水2(selDbColChk)
            Case "風呂"
                Call ComSetComb.Set風呂(selDbColChk)
            Case "トイレ"
                Call ComSetComb.Setトイレ(selDbColChk)
            Case "契約アンペア"
                Call ComSetComb.Set契約アンペア(selDbColChk)
            Case "駐車場状況"
                Call ComSetComb.Set駐車場状況2(selDbColChk)
            Case "駐車場タイプ"
                Call ComSetComb.Set駐車場タイプ(selDbColChk)
            Case "インターネット設備"
                Call ComSetComb.Setインターネット設備(selDbColChk)
            Case "提供会社取引態様"
                Call ComSetComb.Set取引態様2(selDbColChk)
            Case "提供会社手数料"
                Call ComSetComb.Set提供会社手数料2(selDbColChk)
            Case "広告掲載確認フラグ"
                Call ComSetComb.Set可(selDbColChk)
            Case "ネット掲載確認フラグ"
                Call ComSetComb.Set可(selDbColChk)
            Case "取引態様"
                Call ComSetComb.Set取引態様2(selDbColChk)
            Case "引渡条件"
                Call ComSetComb.Set引渡条件2(selDbColChk)
            Case "引渡時期_旬"
                Call ComSetComb.Set旬(selDbColChk)
            Case "物件シート有無"
                Call ComSetComb.Set丸(selDbColChk)
            Case "公開フラグ_ネット"
                Call ComSetComb.Set丸(selDbColChk)
            Case "公開フラグ_加盟店"
                Call ComSetComb.Set丸(selDbColChk)
            Case "公開フラグ_マッチングメール"
                Call ComSetComb.Set丸(selDbColChk)
            Case "公開フラグ_タッチパネル"
                Call ComSetComb.Set丸(selDbColChk)
            Case "管理区分"
                Call ComSetComb.Set管理区分(selDbColChk)
            Case "管理形態"
                Call ComSetComb.Set管理形態(selDbColChk)
            Case "現況"
                Call ComSetComb.Set現況(selDbColChk)
            Case "契約更新予定フラグ"
                Call ComSetComb.Set丸(selDbColChk)
            Case "地目"
                Call ComSetComb.Set地目(selDbColChk)
            Case "都市計画"
                Call ComSetComb.Set都市計画(selDbColChk)
        End Select

    End Sub

    ''' <summary>
    ''' Opens the station picker modally with empty inputs. TargetText is then replaced by whatever
    ''' p_SetStation holds, even an empty value, and the picker is disposed.
    ''' </summary>
    Private Sub butStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStation.Click

        Dim frmSave As New frmStation
        Dim MemoSave As String

        MemoSave = ""

        frmSave.p_Ken = ""
        frmSave.p_Line = ""
        frmSave.p_SetStation = ""

        frmSave.ShowDialog(Me)

        TargetText.Text = frmSave.p_SetStation

        frmSave.Dispose()
    End Sub


End Class
