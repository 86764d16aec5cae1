' Edits room display settings (per-room fill colour, hatch style or texture image), grid spacing,
' fonts, database folder, screen base colour and which display-setting items are shown, and
' publishes them to the shared variables only when OK is pressed. On load, per-room entries are
' copied from envRoom into the local hRoom table. Picking a room parses its entry into envColor,
' envHatch and envTexture. Each colour, hatch or texture change writes those three back with
' setEnvRoom, and fillDspRoom redraws the preview from them. On OK the table and the other values
' are published, the database connection is rebuilt for the chosen folder, and the Type 1 rows of
' 表示設定項目 are rewritten from lstDsp.
Option Strict Off
Option Explicit On 
Imports jp.co.act.form
Imports jp.co.act.common
Imports jp.co.act.gdi
Imports jp.co.act.db
Imports System.Data.Odbc
Public Class setEnv
	Inherits SuperLinks
    ''' <summary>
    ''' Texture images live in subfolders of this folder; tree file nodes and envTexture hold paths
    ''' relative to it, as "folder\file".
    ''' </summary>
    Dim sPath As String = RootPath & "\images\模様"
    ''' <summary>
    ''' Twenty hatch sample labels: index 0 stands for no hatch (empty Tag), and Load gives the
    ''' others a HatchStyle name as Tag.
    ''' </summary>
    Dim lHatch(19) As Label
    ''' <summary>
    ''' Working copy of the per-room settings keyed by room name; each value is
    ''' "win32colour:hatchName:texturePath", and either of the last two parts may be empty.
    ''' </summary>
    Dim hRoom As New Hashtable()
    Dim envRoomName As String
    Dim envColor As Color
    Dim envHatch As String
    Dim envTexture As String
    ''' <summary>
    ''' Main window whose toolbars receive the new base colour on OK.
    ''' </summary>
    Dim _Owner As MDIForm1
    ''' <summary>
    ''' The seven grid-span buttons, always passed together to setSpanBtn and getSpanBtn.
    ''' </summary>
    Dim btn(6) As Button
    ''' <summary>
    ''' Grid distance and span count as applied on OK, exposed through the public getters and
    ''' setters.
    ''' </summary>
    Dim iDist As Integer
    Dim iSpan As Integer
    ''' <summary>
    ''' Base colour chosen with the radio buttons; it is copied to baseScreenColor only on OK, so
    ''' Cancel discards it.
    ''' </summary>
    Dim cBaseColor As Color
    ''' <summary>
    ''' True while the code itself sets selTexture.Checked, so selTexture_CheckedChanged ignores
    ''' those changes.
    ''' </summary>
    Dim bProc As Boolean

    Sub New(ByVal pOwner As MDIForm1)

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Owner = pOwner
    End Sub

    ''' <summary>
    ''' Overwrites the room's entry with the current colour, hatch and texture. ToWin32 stores the
    ''' colour as a COLORREF integer without alpha (pure red becomes 255), so getEnvRoom always
    ''' restores it fully opaque.
    ''' </summary>
    Private Sub setEnvRoom(ByVal pRoom As String)
        hRoom(pRoom) = ColorTranslator.ToWin32(Me.envColor) & ":" & envHatch & ":" & envTexture
    End Sub

    ''' <summary>
    ''' Parses a room's entry back into the three fields and syncs the texture checkbox. The room
    ''' must already be in hRoom with two colons in its entry. For example, "255::folder\a.jpg"
    ''' gives red, no hatch (the colons are adjacent) and texture "folder\a.jpg"; "0:Cross:" gives
    ''' black, hatch Cross and no texture, because the second colon is the last character. Callers
    ''' raise bProc first because setting selTexture.Checked fires its handler.
    ''' </summary>
    Private Sub getEnvRoom(ByVal pRoom As String)
        Dim s As String
        Dim idx1 As Integer
        Dim idx2 As Integer
        Dim lColor As Int32

        s = hRoom(pRoom)
        idx1 = s.IndexOf(":", 0)
        idx2 = s.IndexOf(":", idx1 + 1)

        ' Option Strict Off lets the colour text convert implicitly to Int32.
        lColor = s.Substring(0, idx1)
        Me.envColor = ColorTranslator.FromWin32(lColor)
        envHatch = ""
        If idx2 - idx1 > 1 Then
            envHatch = s.Substring(idx1 + 1, idx2 - (idx1 + 1))
        End If

        envTexture = ""
        selTexture.Checked = False
        If idx2 < s.Length - 1 Then
            envTexture = s.Substring(idx2 + 1)
            selTexture.Checked = True
        End If
    End Sub

    Private Sub setEnv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim szFile As String
        Dim szFolder As String
        Dim dirlist As ArrayList
        Dim szName As String
        Dim szHatch As String
        Dim g As Graphics
        Dim hstyle As System.Drawing.Drawing2D.HatchStyle
        Dim hbrush As System.Drawing.Drawing2D.HatchBrush
        Dim DR As OdbcDataReader
        Dim iHatchCnt As Integer
        Dim bFind As Boolean
        Dim s1, s2 As String
        Dim c1() As String, c2() As String
        Dim i1, i3 As Integer
        Dim iCount1, iCount2 As Integer

        ' Keeps selTexture_CheckedChanged inert while getEnvRoom and the code below set the
        ' checkbox; the flag is cleared near the end of Load.
        bProc = True

        If STARTMODE = "FP" Then
            TabControl1.TabPages(0).Enabled = False
            TabControl1.TabPages(2).Enabled = False
        End If

        Me.BackColor = baseScreenColor


        '環境にある部屋情報をハッシュテーブルへ出ス
        For Each s1 In envRoom.Keys
            ' Copying keeps edits local until btnOk_Click copies the table back.
            hRoom(s1) = envRoom(s1)
        Next

        ' 和室 is the first room shown, so its entry must already exist in envRoom or getEnvRoom
        ' cannot parse it.
        envRoomName = "和室"
        getEnvRoom(envRoomName)

        'コンボボックス
        selRoomKbn.Items.Clear()
        ' Selecting this single item raises selRoomKbn_SelectedIndexChanged, which fills selRoom
        ' with the room names.
        selRoomKbn.Items.Add("すべて")
        selRoomKbn.SelectedIndex = 0

        'TreeView
        TreeTexture.Nodes.Add("模様")
        ' i3 counts folder nodes so it matches the index of the folder node just added under the
        ' root.
        i3 = 0

        dirlist = New ArrayList
        For Each szFolder In IO.Directory.GetDirectories(sPath)
            szName = IO.Path.GetFileName(szFolder)
            TreeTexture.Nodes(0).Nodes.Add(szName)

            dirlist.Clear()
            ' Sorting the full paths orders each folder's files by name.
            dirlist.AddRange(IO.Directory.GetFiles(szFolder, "*.*"))
            dirlist.Sort()
            For Each szFile In dirlist
                szName = IO.Path.GetFileName(szFile)
                TreeTexture.Nodes(0).Nodes(i3).Nodes.Add(szName)
            Next

            i3 = i3 + 1
        Next

        TreeTexture.Nodes(0).Expand()

        ' Array order must match the number in each label's name, since selHatch_Click derives the
        ' index from that name.
        lHatch(0) = selHatch1
        lHatch(1) = selHatch2
        lHatch(2) = selHatch3
        lHatch(3) = selHatch4
        lHatch(4) = selHatch5
        lHatch(5) = selHatch6
        lHatch(6) = selHatch7
        lHatch(7) = selHatch8
        lHatch(8) = selHatch9
        lHatch(9) = selHatch10
        lHatch(10) = selHatch11
        lHatch(11) = selHatch12
        lHatch(12) = selHatch13
        lHatch(13) = selHatch14
        lHatch(14) = selHatch15
        lHatch(15) = selHatch16
        lHatch(16) = selHatch17
        lHatch(17) = selHatch18
        lHatch(18) = selHatch19
        lHatch(19) = selHatch20

        ' Label 0 gets no image and means "no hatch", which fillDspRoom draws as a solid fill.
        lHatch(0).Tag = ""
        AddHandler lHatch(0).Click, AddressOf selHatch_Click
        iHatchCnt = 1
        For Each szHatch In [Enum].GetNames(GetType(Drawing2D.HatchStyle))
            Select Case szHatch
                ' These enum names share a value with another style name and get no label.
                Case "Min", "Max", "LargeGrid"
                Case Else
                    ' Each sample is black on white; the style name goes into Tag for the
                    ' Enum.Parse in fillDspRoom. Labels the loop does not reach keep no image and
                    ' no click handler.
                    lHatch(iHatchCnt).Image = New Bitmap(lHatch(iHatchCnt).Width, lHatch(iHatchCnt).Height)
                    g = Graphics.FromImage(lHatch(iHatchCnt).Image)
                    hstyle = [Enum].Parse(GetType(Drawing2D.HatchStyle), szHatch)
                    hbrush = New System.Drawing.Drawing2D.HatchBrush(hstyle, Color.Black, Color.White)
                    g.FillRectangle(hbrush, New Rectangle(0, 0, lHatch(0).Width, lHatch(0).Height))
                    hbrush.Dispose()
                    g.Dispose()
                    lHatch(iHatchCnt).Tag = szHatch
                    AddHandler lHatch(iHatchCnt).Click, AddressOf selHatch_Click
                    iHatchCnt = iHatchCnt + 1
                    ' Stops when all twenty labels are used, so at most nineteen styles get a
                    ' sample.
                    If iHatchCnt >= 20 Then Exit For
            End Select
        Next

        ' getEnvRoom has already set this; bProc is still True, so the change handler has no
        ' effect.
        If envTexture.Length > 0 Then
            selTexture.Checked = True
        Else
            selTexture.Checked = False
        End If

        fillDspRoom(envRoomName)

        'グリッド
        setGridDistList(selLenList)
        btn(0) = span1
        btn(1) = span2
        btn(2) = span3
        btn(3) = span4
        btn(4) = span5
        btn(5) = span6
        btn(6) = span10

        ' Restores the span buttons from the stored group count.
        setSpanBtn(btn, PaperInfo.iGridGroupCntRoom)
        selLen.Value = iniRoomDist

        ' Selects the entry equal to fontRoom; nothing is selected if that font is not in lstFont.
        For i1 = 0 To lstFont.Length - 1
            selFont.Items.Add(lstFont(i1))
            If fontRoom = lstFont(i1) Then
                selFont.SelectedIndex = i1
            End If
        Next i1

        'ベース色
        cBaseColor = baseScreenColor


        '表示設定項目
        iCount1 = 0
        iCount2 = 0
        ' Type 0 rows list all available items and Type 1 rows the shown ones, both in No order.
        s1 = "select 設定項目 from 表示設定項目 where Type= 0 ORDER BY 表示設定項目.No"
        s2 = "select 設定項目 from 表示設定項目 where Type= 1 ORDER BY 表示設定項目.No"


        ' And binds tighter than Or, so editing is locked when chkSellatraMode() is true or
        ' STARTMODE is none of NORMAL, C21 and FP; both lists then stay empty.
        If chkSellatraMode() Or STARTMODE <> "NORMAL" And STARTMODE <> "C21" And STARTMODE <> "FP" Then
            butSet.Enabled = False
            ButSetAll.Enabled = False
            butBack.Enabled = False
            butBackAll.Enabled = False
            butUp.Enabled = False
            butDown.Enabled = False
            btnDbPath.Enabled = False
            DbPath.Enabled = False

        Else
            ' Shown items are read first so the available list can exclude them.
            Dim CmdDsp As New OdbcCommand(s2, DB.CONN)
            DR = CmdDsp.ExecuteReader
            While DR.Read
                iCount2 = iCount2 + 1
                ReDim Preserve c2(iCount2 - 1)
                c2(iCount2 - 1) = DR.Item(0)
            End While
            DR.Close()

            Dim CmdDb As New OdbcCommand(s1, DB.CONN)
            DR = CmdDb.ExecuteReader
            While DR.Read
                bFind = False
                ' Linear search for each row, so an item that is already shown goes only into
                ' lstDsp.
                For i1 = 0 To iCount2 - 1
                    If DR.Item(0) = c2(i1) Then
                        bFind = True
                        Exit For
                    End If
                Next
                If bFind = False Then
                    iCount1 = iCount1 + 1
                    ReDim Preserve c1(iCount1 - 1)
                    c1(iCount1 - 1) = DR.Item(0)
                End If
            End While
            DR.Close()
        End If

        lstDb.Items.Clear()
        lstDsp.Items.Clear()
        ' The arrays stay unallocated when no rows were read, hence the count checks before
        ' AddRange.
        If iCount1 > 0 Then
            lstDb.Items.AddRange(c1)
            lstDb.SelectedIndex = 0
        End If

        If iCount2 > 0 Then
            lstDsp.Items.AddRange(c2)
            lstDsp.SelectedIndex = 0
        End If

        'フォントサイズ
        selFontSize.Items.Clear()
        selFontSize.Items.Add("12")
        selFontSize.Items.Add("14")
        selFontSize.Items.Add("16")
        selFontSize.Items.Add("18")
        selFontSize.Items.Add("20")
        selFontSize.Items.Add("22")
        selFontSize.Items.Add("24")
        selFontSize.Items.Add("28")
        selFontSize.Items.Add("32")
        selFontSize.Items.Add("36")
        ' Setting Text directly lets a stored size that is not in the list still appear.
        selFontSize.Text = roomMaxFontsize

        selSizePre.Items.Add("小数点以下なし")
        selSizePre.Items.Add("小数点以下１ケタ")
        selSizePre.Items.Add("小数点以下２ケタ")
        ' roomPresize must be 0 to 2, the index of one of the three decimal-place options.
        selSizePre.SelectedIndex = roomPresize

        DbPath.Text = [global].DbPath

        selKeepRatio.Checked = bKeepRatio

        bProc = False

        chkDispDialogGrid.Checked = DispDialogGrid
        chkDispDialogCompany.Checked = DispDialogCompany

    End Sub

    ''' <summary>
    ''' Redraws the preview into a fresh bitmap: a texture takes precedence over a hatch, and a
    ''' hatch over a solid colour; the thick black border is drawn last. The old image is disposed
    ''' only after the new one is assigned, so the box never holds a disposed image. If the texture
    ''' file is missing, only the border is drawn on the blank bitmap.
    ''' </summary>
    Private Sub fillDspRoom(ByVal pRoom As String)
        Dim g As Graphics
        Dim rect As Rectangle
        Dim pen As Pen
        Dim hStyle As System.Drawing.Drawing2D.HatchStyle
        Dim pImage As Image
        Dim brush As Brush
        Dim oldImage As Image = dspRoom.Image

        dspRoom.Image = New Bitmap(dspRoom.Width, dspRoom.Height)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        g = Graphics.FromImage(dspRoom.Image)
        rect = New Rectangle(0, 0, dspRoom.Width, dspRoom.Height)
        pen = New Pen(Color.Black, 10.0F)

        selTextureName.Text = envTexture
        If envTexture.Length > 0 Then
            If IO.File.Exists(sPath & "\" & envTexture) Then
                ' Read as bytes: GDI+ under Mono does not take the backslash path that the file calls do.
                pImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sPath & "\" & envTexture)))
                g.DrawImage(pImage, rect)
                pImage.Dispose()
            End If
        Else
            If envHatch.Length > 0 Then
                hStyle = [Enum].Parse(GetType(Drawing2D.HatchStyle), envHatch)
                ' Hatch lines are black over the room colour, unlike the black-on-white samples.
                brush = New System.Drawing.Drawing2D.HatchBrush(hStyle, Color.Black, envColor)
                g.FillRectangle(brush, rect)
                brush.Dispose()
            Else
                brush = New SolidBrush(Me.envColor)
                g.FillRectangle(brush, rect)
                brush.Dispose()
            End If
        End If
        g.DrawRectangle(pen, rect)
        pen.Dispose()
        g.Dispose()

        dspRoomName.Text = pRoom
        ' The name label shows the room colour even when a texture or hatch fills the preview.
        dspRoomName.BackColor = Me.envColor

        ' Textures can be picked from the tree only while the texture checkbox is ticked.
        TreeTexture.Enabled = selTexture.Checked
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim key As String
        Dim i As Integer
        Dim initflg As Boolean
        Dim sql1, sql2 As String

        ' Publishes the working room table, so room edits take effect only here.
        For Each key In hRoom.Keys
            envRoom(key) = hRoom(key)
        Next


        '設定　＝＞　環境変数
        fontRoom = selFont.Text
        iniRoomDist = selLen.Value
        ' getSpanBtn reads the span count back from the buttons' state.
        PaperInfo.iGridGroupCntRoom = getSpanBtn(btn)

        '設定　＝＞　パブリック変数
        iDist = iniRoomDist
        iSpan = PaperInfo.iGridGroupCntRoom

        ' The statements after Close still run and read values from this form's controls.
        Me.Close()

        [global].DbPath = Me.DbPath.Text
        ' The connection string always points the Access ODBC driver at SuperV3.mdb in the chosen
        ' folder.
        dbConnSring = "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & [global].DbPath & "\SuperV3.mdb"
        jp.co.act.form.ComBase.pCB_ConnString = dbConnSring
        roomMaxFontsize = selFontSize.Text
        roomPresize = selSizePre.SelectedIndex
        baseScreenColor = cBaseColor
        _Owner.ToolBar1.BackColor = baseScreenColor
        _Owner.ToolBar3.BackColor = baseScreenColor

        Try
            ' Disconnect errors are ignored so a broken old connection does not block
            ' reconnecting.
            DB.DisConnect()
        Catch ex As Exception
            Exit Try
        End Try
        DB = New COM_DB(dbConnSring, RootPath)

        '表示設定項目
        i = lstDsp.Items.Count
        initflg = False

        Dim CmD3 As OdbcCommand
        Dim trx As System.Data.Odbc.OdbcTransaction

        CmD3 = DB.CONN.CreateCommand


        Try
            trx = DB.CONN.BeginTransaction
            CmD3.Transaction = trx
            ' Marks that a transaction exists, so the Catch blocks roll back only one that was
            ' begun.
            initflg = True

            ' Type 1 rows are replaced wholesale and reinserted with No equal to the list position
            ' from 0, so the ORDER BY No in Load reproduces this list order.
            sql1 = "DELETE * FROM 表示設定項目 WHERE Type= 1"
            CmD3.CommandText = sql1
            CmD3.ExecuteNonQuery()

            sql1 = "INSERT INTO 表示設定項目 (Type, No, 設定項目 ) VALUES ("
            For i = 0 To i - 1
                sql2 = "1, "
                sql2 = sql2 & i & ", "
                ' The item text is passed as an ODBC positional parameter; for "?" markers only
                ' order matters, not the parameter name.
                sql2 = sql2 & "?"
                sql2 = sql2 & ")"
                CmD3.CommandText = sql1 & sql2
                CmD3.Parameters.Clear()
                CmD3.Parameters.AddWithValue("設定項目", CStr(lstDsp.Items.Item(i)))
                CmD3.ExecuteNonQuery()
            Next i

            trx.Commit()

        Catch ex As System.Data.Odbc.OdbcException
            ' Database errors show the driver message, and any other exception shows a generic
            ' message; both roll back.
            If initflg Then
                trx.Rollback()
            End If
            MsgBox("データベース更新エラー。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
        Catch ex As Exception
            If initflg Then
                trx.Rollback()
            End If
            MsgBox("対象ファイルではありません。", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
        End Try

        ' These settings are saved whether or not the database update succeeded.
        bKeepRatio = selKeepRatio.Checked

        DispDialogGrid = chkDispDialogGrid.Checked
        DispDialogCompany = chkDispDialogCompany.Checked

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub TreeTexture_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeTexture.AfterSelect
        Try
            ' The root and folder nodes are skipped. File nodes give a path relative to sPath.
            If e.Node.Level <> 2 Then Exit Try
            ' The chosen file becomes this room's texture, is stored in hRoom and is redrawn; any
            ' exception is swallowed.
            Dim szTexture As String = TreeTexture.SelectedNode.Parent.Text & "\" & TreeTexture.SelectedNode.Text
            envTexture = szTexture
            setEnvRoom(envRoomName)
            fillDspRoom(envRoomName)
        Catch ex As Exception
            Exit Try
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Shows a texture as the preview's background image and reports whether the file existed; a
    ''' missing file clears the background.
    ''' </summary>
    Private Function dspTexture(ByVal pFile As String) As Boolean
        If IO.File.Exists(sPath & "\" & pFile) Then
            dspRoom.BackgroundImage = Image.FromFile(sPath & "\" & pFile)
            Return True
        Else
            dspRoom.BackgroundImage = Nothing
            Return False
        End If
    End Function

    Private Sub selHatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim idx As Integer
        ' Label names are "selHatch" plus a number starting at 1, so the text after eight
        ' characters gives that number; selHatch5 gives index 4. The late-bound sender.name relies
        ' on Option Strict Off.
        idx = CType(CStr(sender.name).Substring(8), Integer) - 1
        ' Only the matching index acts; an index outside the array does nothing.
        For i = 0 To lHatch.Length - 1
            If i = idx Then
                envHatch = lHatch(idx).Tag
                setEnvRoom(envRoomName)
                fillDspRoom(envRoomName)
            End If
        Next
    End Sub

    Private Sub setColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles setColor.Click
        Dim cdlg As New ColorDialog

        ' Custom colours round-trip through the shared myColor so they persist between uses; only
        ' OK changes the room colour.
        cdlg.Color = envColor
        cdlg.AllowFullOpen = True
        cdlg.SolidColorOnly = False
        cdlg.CustomColors = myColor
        If cdlg.ShowDialog() = DialogResult.OK Then
            envColor = cdlg.Color
            setEnvRoom(envRoomName)
            fillDspRoom(envRoomName)
            myColor = cdlg.CustomColors
        End If
        cdlg.Dispose()
    End Sub

    Private Sub selRoomKbn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selRoomKbn.SelectedIndexChanged
        ' The same six room names are offered whatever category is chosen; Clear also resets
        ' selRoom's selection.
        selRoom.Items.Clear()
        selRoom.Items.Add("和室")
        selRoom.Items.Add("洋室")
        selRoom.Items.Add("水廻り")
        selRoom.Items.Add("ＬＤＫ")
        selRoom.Items.Add("収納")
        selRoom.Items.Add("その他")
    End Sub

    Private Sub selRoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selRoom.SelectedIndexChanged
        ' The guard is needed because getEnvRoom sets selTexture.Checked.
        bProc = True
        envRoomName = selRoom.Text
        getEnvRoom(envRoomName)
        fillDspRoom(envRoomName)
        bProc = False
    End Sub

    Private Sub selTexture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selTexture.CheckedChanged
        If bProc Then Exit Sub

        ' Ticking takes whatever selTextureName shows, which fillDspRoom empties after an untick;
        ' a texture is then chosen from the tree, which the redraw enables.
        If selTexture.Checked Then
            envTexture = selTextureName.Text
        Else
            envTexture = ""
        End If
        setEnvRoom(envRoomName)
        fillDspRoom(envRoomName)
    End Sub

    Private Sub selLenList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selLenList.SelectedIndexChanged
        ' Copies the chosen preset distance into the distance box.
        selLen.Text = selLenList.Text
    End Sub

    Private Sub span1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span1.Click
        setSpanBtn(btn, 1)
    End Sub

    Private Sub span2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span2.Click
        setSpanBtn(btn, 2)
    End Sub

    Private Sub span3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span3.Click
        setSpanBtn(btn, 3)
    End Sub

    Private Sub span4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span4.Click
        setSpanBtn(btn, 4)
    End Sub

    Private Sub span5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span5.Click
        setSpanBtn(btn, 5)
    End Sub

    Private Sub span6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span6.Click
        setSpanBtn(btn, 6)
    End Sub

    Private Sub span10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span10.Click
        ' span10 is the seventh button and passes 7, just as the others pass their position.
        setSpanBtn(btn, 7)
    End Sub

    ''' <summary>
    ''' Returns the value copied in btnOk_Click, or the one set through setSpan.
    ''' </summary>
    Public Function getSpan() As Integer
        Return iSpan
    End Function

    Public Function getDist() As Integer
        Return iDist
    End Function

    Public Sub setSpan(ByVal pSpan As Integer)
        iSpan = pSpan
    End Sub

    Public Sub setDist(ByVal pDist As Integer)
        iDist = pDist
    End Sub

    ''' <summary>
    ''' Moves items from the available list to the shown list; lstDsp order becomes the stored No
    ''' order on OK.
    ''' </summary>
    Private Sub butSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSet.Click
        ComCsv.SetOne(lstDb, lstDsp, Procs.all)
    End Sub

    Private Sub ButSetAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButSetAll.Click
        ComCsv.SetAll(lstDb, lstDsp, Procs.all)
    End Sub

    Private Sub butBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBack.Click
        ComCsv.SetOne(lstDsp, lstDb, Procs.back)
    End Sub

    Private Sub butBackAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBackAll.Click
        ComCsv.SetAll(lstDsp, lstDb, Procs.back)
    End Sub

    Private Sub butUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butUp.Click
        ' Reordering lstDsp changes the No values written on OK.
        ComCsv.SetUp(lstDsp)
    End Sub

    Private Sub butDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDown.Click
        ComCsv.SetDown(lstDsp)
    End Sub

    Private Sub btnDbPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDbPath.Click
        Dim ofd As New OpenFileDialog()

        'タイトルを設定する
        ofd.Title = "データベースファイルを選択してください"
        'はじめに表示されるディレクトリを指定する
        ofd.InitialDirectory = [global].DbPath

        ofd.Filter = "データベースファイル(SuperV3.mdb)|SuperV3.mdb"
        'Filterを空文字列にすると、 "すべてのファイル(*.*)|*.*"と同じになる

        'ファイル名に「SuperV3.mdb」を設定
        ofd.FileName = "SuperV3.mdb"

        '[ファイルの種類]ではじめに選択されるものを指定する
        ofd.FilterIndex = 1
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        ofd.RestoreDirectory = True
        '存在しないファイルの名前が指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        ofd.CheckFileExists = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        ofd.CheckPathExists = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            ' Only the folder of the chosen SuperV3.mdb is kept; it takes effect on OK.
            DbPath.Text = IO.Path.GetDirectoryName(ofd.FileName)
        End If
        ofd.Dispose()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each radio button's own BackColor is the candidate base colour; it reaches
        ' baseScreenColor and the toolbars only on OK.
        cBaseColor = RadioButton1.BackColor
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        cBaseColor = RadioButton2.BackColor
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        cBaseColor = RadioButton3.BackColor
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        cBaseColor = RadioButton4.BackColor
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        cBaseColor = RadioButton5.BackColor
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        cBaseColor = RadioButton6.BackColor
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        cBaseColor = RadioButton7.BackColor
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        cBaseColor = RadioButton8.BackColor
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        cBaseColor = RadioButton9.BackColor
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        cBaseColor = RadioButton10.BackColor
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        cBaseColor = RadioButton11.BackColor
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        cBaseColor = RadioButton12.BackColor
    End Sub
End Class
