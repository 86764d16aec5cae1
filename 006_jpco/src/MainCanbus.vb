' Runs one drawing window of the editor. Its parts live in the Def table, with one column per part
' and one row per attribute, and a new part is written to the column at UBound(Def, 2). Mouse,
' keyboard and pop-up menu events here turn into adding, selecting, moving, resizing and rotating
' those parts. A gesture shares DrawMode, DrawFlg, pointFocus and the module-wide X1, Y1, X2, Y2
' across three handlers: MouseDown picks the operation and start point, MouseMove draws the rubber
' band through drawFocus and shows sizes, and MouseUp (DoubleClick for polylines) stores the
' change with setCanbusInfo, then PrcAndo "SAVE" for undo, then a repaint either of a collected
' region through drawCanbus, which also returns the hit regions kept in hRgn, or of the whole
' window. The selection is G_CurParts, whose last slot stays empty, so its upper bound is the
' number of selected parts.
Option Strict Off
Option Explicit On 
Imports jp.co.act.common
Imports jp.co.act.graphics

Public Class MainCanbus
    ''' <summary>
    ''' Child number of this window: Activated passes it to setChildId, and Closed passes it to
    ''' closeChild, whose result decides whether the owner's menus are reset.
    ''' </summary>
    Public Cbus As Integer

    Public _fileName As String = ""
    Public _fileId As String = ""

    ''' <summary>
    ''' Part table: the second index is the part, the first an attribute. Rows read here are 0 (type
    ''' code string, Nothing for an empty column), 3 to 6 (the two stored corners), 15 (1 marks a
    ''' part hit tests pass over), 16 (rotation angle), 18 (line width), 30 (map width), 31 and 32
    ''' (a window's middle point), 43 (the number compared when a group is double-clicked) and 44
    ''' (text checked for a grouped text part).
    ''' </summary>
    Public Def(60, 0) As Object
    ''' <summary>
    ''' Drawing order as Def column numbers; hit tests and frame selection walk it from the end, so
    ''' the part drawn last is found first.
    ''' </summary>
    Public DefNo(0) As Integer
    ''' <summary>
    ''' Hit region of each Def column as returned by drawCanbus after each repaint; a Nothing entry
    ''' is passed over by hit tests.
    ''' </summary>
    Public hRgn(0) As System.Drawing.Region
    ''' <summary>
    ''' Scratch upper bound of the used Def columns, set to UBound(Def, 2) - 1 right before the
    ''' loops that read it.
    ''' </summary>
    Public DefCtr As Integer


    ''' <summary>
    ''' The last slot stays empty, so UBound(G_CurParts) is the number of selected parts: New
    ''' Object(1) with slot 0 set is a single selection, and an upper bound of 0 means nothing is
    ''' selected.
    ''' </summary>
    Public G_CurParts(0) As Object       'Def内の部品位置
    ''' <summary>
    ''' DoubleClick on a group edits the member whose column equals this value.
    ''' </summary>
    Public G_CurPartsNo As Integer      'Def内の部品位置（外部よりの部品制御で使用）
    ''' <summary>
    ''' Handle regions of the selected parts, first index the handle, second the selected part;
    ''' MouseDown tests handles 0 to 3 of the first part to start a resize, and MouseMove tests them
    ''' to pick the cursor shape.
    ''' </summary>
    Public G_CurReGion(8, 0) As Object     '回転するパーツ情報
    ''' <summary>
    ''' Canvas kind given to the constructor: Load copies it into PaperInfo.iType, kind 2 gets the
    ''' room measurements in MouseMove, and kind 4 gets the part-sheet rules in MouseUp.
    ''' </summary>
    Public G_CurCbus As Short

    ''' <summary>
    ''' Room spacing used to turn drag lengths into millimetres; it is 0 until MouseMove loads
    ''' iniRoomDist or setRoomDist sets it, and getRoomDist returns it as it stands.
    ''' </summary>
    Dim RoomDist As Integer

    ''' <summary>
    ''' Load overwrites it from [global].PaperInfo and then sets the kind and the sizes for this
    ''' window.
    ''' </summary>
    Public PaperInfo As strPaperInfo    '設定情報

    ''' <summary>
    ''' Screen pixels per canvas unit in this window; Load picks it per kind, and every conversion
    ''' between client and Def coordinates here passes it.
    ''' </summary>
    Public Zoom As Single       '拡大率
    ''' <summary>
    ''' saveImage replaces it with the fit-to-size scale during an export and puts the old value
    ''' back in Finally.
    ''' </summary>
    Public ZoomEtc As Single    '拡大率予備(png jpg出力で使用)
    Public ZoomText As String   '拡大率表示モード
    ''' <summary>
    ''' Offset added to canvas points by drawCanbus_core; changed through setOffsetP and, during
    ''' saveImage, set to centre the exported area.
    ''' </summary>
    Public OffsetP As PointF

    Public DbNameTbl() As String
    Public DbKey1Tbl() As String
    Public DbKey2Tbl() As String
    Public PrintPaperSize As String
    Public PrintLandscape As Boolean
    Public ChooseTbl(16) As Integer
    Public SavPos As Integer

    Public AndoTBL(10)
    Public AndoTBLNO(10)

    Public bUnderSW As Boolean = False
    ''' <summary>
    ''' Copied into the owner's snap menu (mnuOnGrid) whenever the window is activated; the mouse
    ''' handlers read that menu, not this field.
    ''' </summary>
    Public bGridSW As Boolean = True
    ''' <summary>
    ''' Main window that owns the menus, status bar and dialogs this window drives.
    ''' </summary>
    Public _Owner As MDIForm1

    ''' <summary>
    ''' Key state passed back and forth: setKeyDown returns it, and KeyUp hands it to setKeyUp,
    ''' which returns the next value.
    ''' </summary>
    Dim kModify As Integer

    ''' <summary>
    ''' Operation of the current gesture: "ADD", "MOVE", "SELECT" or one of the "ZOOM_" resize
    ''' modes, empty when idle; MouseUp dispatches on it and clears it.
    ''' </summary>
    Private DrawMode As String = ""
    ''' <summary>
    ''' True from a MouseDown that starts a gesture until MouseUp, or DoubleClick for a polyline,
    ''' ends it; without it MouseMove only updates the cursor and the idle preview.
    ''' </summary>
    Private DrawFlg As Boolean = False
    ''' <summary>
    ''' Client-coordinate corners of what is dragged: the part's stored corners for a resize, the
    ''' whole selection's area for a move.
    ''' </summary>
    Private pointFocus() As System.Drawing.PointF = {New System.Drawing.PointF(0, 0), New System.Drawing.PointF(0, 0)}
    Private PointS As System.Drawing.PointF
    Private PointE As System.Drawing.PointF
    Private PointM As System.Drawing.PointF
    ''' <summary>
    ''' Polyline vertices in client coordinates from index 1; index 0 stays unused, so Length - 1 is
    ''' the vertex count.
    ''' </summary>
    Public PointH(0) As System.Drawing.PointF
    Private clipPath As System.Drawing.Drawing2D.GraphicsPath
    Private clipRect(0) As System.Drawing.RectangleF
    ''' <summary>
    ''' Area collected for the next partial repaint; MouseUp rebuilds it and releases it in Finally,
    ''' and DoubleClick replaces it with the new part's area.
    ''' </summary>
    Public rgnSel As System.Drawing.Region = Nothing
    Private bTextIn As Boolean
    Public iWallWidth As Single
    ''' <summary>
    ''' Shared by all canvases; DoubleClick sets it back to MAP_WIDTH when input ends.
    ''' </summary>
    Public Shared iMapWidth As Short
    Public ObjRgn As System.Drawing.Region
    Public LineRgn As System.Drawing.Region


#Region "canbasイベント"
    Private Sub MainCanbus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FocusSW = False 'canbasの生成時にフォーカスはずす
        OffsetP.X = 0
        OffsetP.Y = 0
        If STARTMODE = "PR" Then
            Me.ContextMenu.Dispose()
        End If

        '補助情報の保存
        PaperInfo = [global].PaperInfo
        ' The kind comes from the constructor, not from the global settings, so the cases below
        ' size the paper by the kind this window was opened as.
        PaperInfo.iType = G_CurCbus
        'キャンパスサイズの設定
        Select Case PaperInfo.iType
            Case 1
                Me.Text = "新規-流通図面"
                Me.Zoom = 0.7
            Case 2
                Me.Text = "新規-間取図"
                PaperInfo.iMaxWidth = PaperInfo.iMaxKenX * 72
                PaperInfo.iMaxHeight = PaperInfo.iMaxKenY * 72
                PaperInfo.iMarginLeft = 20
                PaperInfo.iMarginTop = 20
                setDefWallWidth(Me, WALL_WIDTH)
                Me.Zoom = sysZoom
            Case 3
                Me.Text = "新規-案内図"
                PaperInfo.iMaxHeight = 1000
                PaperInfo.iMaxWidth = 1500
                setDefMapWidth(Me, MAP_WIDTH)
                Me.Zoom = 0.7
            Case Else
                Me.Text = "新規-部品作成"
                PaperInfo.iMaxWidth = 1000
                PaperInfo.iMaxHeight = 1000
                PaperInfo.fGridSpan = 4
                PaperInfo.iGridGroupCnt = 18
                PaperInfo.iMarginLeft = 20
                PaperInfo.iMarginTop = 20
                Me.Zoom = 1.5
        End Select
        ' Status text for the zoom, e.g. 1.5 gives "ズーム：150%"; Activated hands it to the owner's
        ' status bar.
        Me.ZoomText = "ズーム：" & Me.Zoom * 100 & "%"
        '↓２タイトルの場合は"_"と枝番号をつける
        Dim chd As Integer = getChildCount()
        ' A positive getChildCount result is appended after "_", e.g. 2 turns the title into
        ' "新規-間取図_2".
        If chd > 0 Then Me.Text = Me.Text & "_" & chd
        ' Needs the zoom and paper sizes chosen above, because the size marker is placed from
        ' them.
        setCanbusSize()

        'Undo用ポインターのリセット
        PrcAndo(Me._Owner, Me, "RESET")
        _Owner.setMenuSelItem(Me)

        ' The part sheet opens at its top-left corner; other kinds scroll to the middle of the
        ' paper, e.g. a 1500 by 1000 sheet at 0.7 scrolls to (525, 350).
        If PaperInfo.iType = 4 Then
            Me.AutoScrollPosition = New Point(0, 0)
        Else
            Me.AutoScrollPosition = New Point(PaperInfo.iMaxWidth / 2 * Zoom, PaperInfo.iMaxHeight / 2 * Zoom)
        End If
    End Sub

    ''' <summary>
    ''' Stores the owner and the canvas kind before Load runs, since Load reads G_CurCbus to size
    ''' the paper; MouseDown and MouseLeave are attached here with AddHandler instead of Handles.
    ''' </summary>
    Public Sub New(ByVal pOwner As MDIForm1, ByVal pType As Short)
        Me.InitializeComponent()

        _Owner = pOwner
        G_CurCbus = pType
        AddHandler Me.MouseDown, AddressOf MainCanbus_MouseDown
        AddHandler Me.MouseLeave, AddressOf MainCanbus_MouseLeave
    End Sub
#End Region

    Private Sub MainCanbus_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed


        ' Drops the hit regions and the selection of this window before the owner's child count is
        ' updated.
        initRegion(hRgn)    '在のcanbusをクリアー
        iniCurParts(Me)

        ' When closeChild returns zero or less, the owner's menus are reset through setMenuItem.
        If closeChild(Cbus) <= 0 Then
            _Owner.setMenuItem()
        End If

        FocusSW = False 'canbasの生成時にフォーカスはずす
        ' When chkSellatraMode is True, closing a type 1 canvas shuts the main window and ends the
        ' whole process with End.
        If chkSellatraMode() = True AndAlso Me.PaperInfo.iType = 1 Then
            setModeClear()
            _Owner.MDIForm1_Closed(Nothing, Nothing)
            End
        End If
    End Sub

#Region "Canbusイベント"

    Private Sub MainCanbus_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        ' sRightSW is set by MouseDown for a right press, so a right double click neither ends a
        ' polyline nor opens a dialog.
        If sRightSW = True Then Exit Sub

        If (Control.MouseButtons And MouseButtons.Right) = MouseButtons.Right Then Exit Sub

        Dim bCheck As Boolean, bCheck2 As Boolean
        Dim wG As Integer, wG2 As Integer, wStr(2) As String
        Dim wCnt As Integer, wGG As Integer
        Dim wName As String
        Dim wFlg As Boolean

        ' Ending a polyline: the vertices MouseDown collected in PointH become one part.
        If DrawParts = "HD" Or DrawParts = "SW" Or DrawParts = "RS" Or DrawParts = "RZ" Or DrawParts = "ZG" Then
            ' Index 0 is unused, so a length of 2 or less means fewer than two vertices, and
            ' nothing is stored.
            If PointH.Length <= 2 Then Exit Sub
            ' MouseDown removed the pop-up menu while vertices were taken; it comes back here.
            Me.ContextMenu = MenuEdit        'ポップアップメニュー設定

            '部品移動により座標補正
            wG = (PointH.Length - 1)
            ' An "HD" outline is closed: when the last click (X2, Y2) differs from the first
            ' vertex, the first vertex is appended, e.g. (10,10), (50,10), (50,40) gets (10,10) as
            ' vertex 4.
            If DrawParts = "HD" Then
                If PointH(1).X <> X2 Or _
                   PointH(1).Y <> Y2 Then
                    wG = wG + 1
                    ReDim Preserve PointH(wG)
                    PointH(wG).X = PointH(1).X
                    PointH(wG).Y = PointH(1).Y
                End If
            End If

            ' Erases the rubber-band segments MouseDown left on the screen, moving vertex pairs
            ' (1, 2) up to (wG - 2, wG - 1) into screen coordinates with FocusPosS.
            For wCnt = 1 To wG - 2
                FocusSW = True
                FocusPoint(0).X = PointH(wCnt).X - FocusPosS.X
                FocusPoint(0).Y = PointH(wCnt).Y - FocusPosS.Y
                FocusPoint(1).X = PointH(wCnt + 1).X - FocusPosS.X
                FocusPoint(1).Y = PointH(wCnt + 1).Y - FocusPosS.Y
                drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
            Next
            DrawMode = "ADD"

            ' The new part goes to the Def column at UBound(Def, 2) and becomes the single
            ' selection, with slot 1 left empty.
            G_CurParts = New Object(1) {}
            G_CurParts(0) = UBound(Def, 2)

            ' Stores the part; the undo snapshot is taken only after it exists.
            setCanbusInfo(Me, DrawMode, Me._Owner.mnuOnGrid.Checked)
            PrcAndo(Me._Owner, Me, "SAVE")

            ' Cleared only after setCanbusInfo has run, so the next polyline starts with no
            ' vertices.
            ReDim PointH(0)     '部品配置情報を初期化 

            ' The old region is disposed before it is replaced, and the repaint is limited to the
            ' area getRedrawRegion gives for the new part.
            If IsNothing(rgnSel) = False Then rgnSel.Dispose()
            rgnSel = New Region(getRedrawRegion(Me, Def, G_CurParts, Me.Zoom))
            DrawFlg = False
            ' Unless bInpRenzoku is set, input mode ends through setModeInputChg and the shared
            ' map width returns to MAP_WIDTH; with it set the tool stays armed for the next
            ' polyline.
            If bInpRenzoku = False Then
                Me._Owner.setModeInputChg()
                iMapWidth = MAP_WIDTH
            End If
            hRgn = drawCanbus(Me, New classGDI(Me), rgnSel)     '９章キャンバスを描画

            _Owner.setMenuSelItem(Me)
            Exit Sub
        End If


        ' Other double clicks open the editor that fits the selected part.
        If IsNothing(G_CurParts) = True Then Exit Sub

        wG = 0
        ReDim wStr(2)
        bCheck = False : bCheck2 = False
        ' For one selected part its type code decides the editor; slot 0 is used and wGG stays 0.
        wName = getDefType("R", Def, G_CurParts(wG))
        '↓グループの場合
        If UBound(G_CurParts, 1) <> 1 Then
            wG2 = NVL(Me.Def(43, G_CurParts(0)), -1)
            For wG = 0 To UBound(G_CurParts, 1) - 1
                If NVL(Me.Def(43, G_CurParts(wG)), -1) < 0 Then Exit Sub
                If NVL(Me.Def(43, G_CurParts(wG)), -1) <> wG2 Then Exit Sub
                If getDefType("R", Def, G_CurParts(wG)) = "DB" Then bCheck = True
                If getDefType("R", Def, G_CurParts(wG)) = "TX" Then bCheck2 = True
                wG2 = NVL(Me.Def(43, G_CurParts(wG)), -1)
                If G_CurParts(wG) = G_CurPartsNo Then wGG = wG
            Next
            If bCheck = False Then Exit Sub
            If bCheck2 = False Then Exit Sub
            wName = getDefType("R", Def, G_CurParts(wGG))
            Select Case wName
                Case "TX"
                    If NVL(Me.Def(44, G_CurParts(wGG)), "") = "" Then Exit Sub
                Case "DB"
                    If chkSellatraMode() Then Exit Sub
                Case Else
                    Exit Sub
            End Select
        End If

        ' Text-like types open the text dialog and "LI" the line dialog; "DB" opens the data form
        ' for its column, then saves an undo state and repaints.
        Select Case wName
            Case "ST"
                _Owner.openDialog("Text")
            Case "SC"
                _Owner.openDialog("Text")   'テキストのダイヤログへのリンク
            Case "TX"
                _Owner.openDialog("Text")
            Case "XY"
                wFlg = False
                ' A room ("XY") opens the text dialog only if it has a text part: the columns
                ' after it are scanned while they are filled and their left code is "XY", and a
                ' right code "TX" among them is enough. E.g. a room at column 5 with columns 6 and
                ' 7 both "XY" on the left and 7 "TX" on the right opens it, while an empty column
                ' 6 stops the scan.
                For wCnt = G_CurParts(wGG) + 1 To DefCtr
                    If IsNothing(Def(0, wCnt)) = True Then Exit For
                    If "XY" <> getDefType("L", Def, wCnt) Then Exit For
                    If getDefType("R", Def, wCnt) = "TX" Then wFlg = True : Exit For
                Next
                If wFlg = True Then
                    _Owner.openDialog("Text")   'テキストのダイヤログへのリンク
                End If
            Case "DB"
                openDbForm(Me._Owner, Me, G_CurParts(wGG))
                PrcAndo(Me._Owner, Me, "SAVE")
                Me.Refresh()
            Case "LI"
                _Owner.openDialog("Line")
        End Select
    End Sub

    ''' <summary>
    ''' Every drawing operation starts here; MouseMove follows the drag and MouseUp finishes it (a
    ''' polyline is finished by DoubleClick). The press sets DrawMode and DrawFlg, the start point
    ''' X1, Y1 (X2, Y2 start there too) and, for moving and resizing, pointFocus, the corners of
    ''' what is dragged, in client coordinates; FocusPosS is the client-to-screen offset that
    ''' MouseMove and DoubleClick use for the rubber-band marks.
    ''' - While rotating (RotateSW) the click turns the part toward the pointer and ends rotating.
    ''' - With a drawing tool armed (DrawSW) the part is added from the grid-snapped click ("ADD").
    '''   A polyline (HD, SW, ZG, RS, RZ) takes one vertex in PointH per click, and the pop-up menu
    '''   is off until DoubleClick ends it. Text ("TX") opens the inline text box at the click;
    '''   btnEntText adds it.
    ''' - On a handle of the single selected part the part is resized: "ZOOM_S" and "ZOOM_E" for the
    '''   ends of a line or window, "ZOOM_WD" for a window's middle handle, and "ZOOM_NW", "ZOOM_SW",
    '''   "ZOOM_SE", "ZOOM_NE" for the corners of other parts.
    ''' - On a part it is selected (Shift or Ctrl adds it to the selection) and the selection is
    '''   dragged ("MOVE"). Fixed parts (Def(15) = 1) and the underlay cannot be picked, as in
    '''   MouseUp's frame selection.
    ''' - Elsewhere the selection is cleared (kept with Shift or Ctrl) and a frame is dragged to
    '''   select ("SELECT").
    ''' The right button cancels a rotation or an unfinished polyline; otherwise it selects the part
    ''' under the pointer, if it is not selected yet, for the pop-up menu.
    ''' </summary>
    Private Sub MainCanbus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim wCnt As Integer
        Dim wHit As Integer
        Dim bAdd As Boolean
        Dim bGrid As Boolean = Me._Owner.mnuOnGrid.Checked

        ' Read by DoubleClick to ignore a right double click.
        sRightSW = (e.Button = MouseButtons.Right)
        ' Client minus screen position of the press, e.g. client (100, 50) at screen (400, 300)
        ' gives (-300, -250); subtracting it turns client points into the screen points drawFocus
        ' draws with.
        FocusPosS.X = e.X - System.Windows.Forms.Cursor.Position.X
        FocusPosS.Y = e.Y - System.Windows.Forms.Cursor.Position.Y

        If e.Button = MouseButtons.Right Then
            If RotateSW = True Then
                drawFocus(Me, "INI", "ROTATE", New classGDI(Me), FocusPoint)
                RotateSW = False
                Me._Owner.StatusBarPosition.Text = ""
            ElseIf DrawFlg = True And chkPolyParts(DrawParts) Then
                ' The unfinished polyline is dropped; the repaint takes its marks off the screen.
                ReDim PointH(0)
                DrawFlg = False
                DrawMode = ""
                FocusSW = False
                Me.ContextMenu = MenuEdit
                Me.Refresh()
            ElseIf DrawFlg = False And DrawSW = False Then
                wHit = getPartsAtPos(e.X, e.Y)
                ' Only an unselected part is picked, so a multi-selection under the pointer
                ' survives for the pop-up menu.
                If wHit >= 0 AndAlso chkSelectedParts(wHit) = False Then
                    setSelectParts(wHit, False)
                End If
            End If
            Exit Sub
        End If
        If e.Button <> MouseButtons.Left Then Exit Sub

        If RotateSW = True Then
            setRotateFree(e.X, e.Y)
            Exit Sub
        End If

        ' A click elsewhere drops a text box that was not entered.
        If Me.inText.Visible = True Then
            Me.inText.Visible = False
            Me.btnEntText.Visible = False
        End If

        ' The second press of a double click belongs to DoubleClick, which ends a polyline or
        ' opens the part's dialog.
        If e.Clicks > 1 Then Exit Sub

        If DrawSW = True And DrawParts <> "" Then
            ' The press point is clamped to the paper by setCursorPosX and setCursorPosY, then
            ' snapped when the owner's grid menu is on.
            X1 = onGridPosFocusX(setCursorPosX(e.X), bGrid)
            Y1 = onGridPosFocusY(setCursorPosY(e.Y), bGrid)
            X2 = X1
            Y2 = Y1
            If chkPolyParts(DrawParts) Then
                ' First vertex: the selection and any stale preview are cleared and PointH gets
                ' slot 1; later vertices grow it by one, e.g. length 3 becomes 4 with the new
                ' vertex at index 3.
                If DrawFlg = False Or PointH.Length <= 1 Then
                    drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
                    clearSelectParts()
                    ReDim PointH(1)
                    Me.ContextMenu = Nothing
                Else
                    ' The rubber band up to this vertex stays on the screen as a drawn segment;
                    ' DoubleClick erases the segments when the part is stored.
                    FocusSW = False
                    ReDim Preserve PointH(PointH.Length)
                End If
                PointH(UBound(PointH)) = New System.Drawing.PointF(X1, Y1)
                DrawMode = "ADD"
                DrawFlg = True
            ElseIf DrawParts = "TX" Then
                drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
                clearSelectParts()
                Me.inText.Text = ""
                ' The inline box sits at the snapped press point with its enter button at its
                ' right edge; the part is made only when btnEntText is clicked.
                Me.inText.Location = New Point(CInt(X1), CInt(Y1))
                Me.btnEntText.Location = New Point(Me.inText.Right, Me.inText.Top)
                Me.inText.Visible = True
                Me.btnEntText.Visible = True
                Me.inText.Focus()
                DrawMode = ""
                DrawFlg = False
            Else
                ' Takes the preview box of a picture-like part off the screen.
                drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
                clearSelectParts()
                DrawMode = "ADD"
                DrawFlg = True
            End If
            Exit Sub
        End If

        ' Clears any preview box before a selection gesture; the press point is kept unsnapped so
        ' handle and part hit tests use the real pointer.
        drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
        X1 = e.X
        Y1 = e.Y
        X2 = X1
        Y2 = Y1

        ' Resizing: a handle of the single selected part.
        If UBound(G_CurParts) = 1 Then
            For wCnt = 0 To 3
                If IsNothing(G_CurReGion(wCnt, 0)) = False Then
                    If G_CurReGion(wCnt, 0).IsVisible(e.X, e.Y) = True Then
                        ' Lines use handle 0 for the start and any other for the end; windows add
                        ' handle 1 for the middle, whose drag starts from the stored middle point
                        ' Def(31), Def(32) in client coordinates rather than from the pointer.
                        If chkPartsLine(-1) = True Then
                            If wCnt = 0 Then DrawMode = "ZOOM_S" Else DrawMode = "ZOOM_E"
                        ElseIf chkPartsWind(-1) = True Then
                            Select Case wCnt
                                Case 0
                                    DrawMode = "ZOOM_S"
                                Case 1
                                    DrawMode = "ZOOM_WD"
                                    X1 = getScrPosFromDef_X(Me, Zoom, NVL(Def(31, G_CurParts(0)), 0))
                                    Y1 = getScrPosFromDef_Y(Me, Zoom, NVL(Def(32, G_CurParts(0)), 0))
                                Case Else
                                    DrawMode = "ZOOM_E"
                            End Select
                        Else
                            ' Other parts map handles 0 to 3 to the NW, SW, SE and NE corners.
                            Select Case wCnt
                                Case 0
                                    DrawMode = "ZOOM_NW"
                                Case 1
                                    DrawMode = "ZOOM_SW"
                                Case 2
                                    DrawMode = "ZOOM_SE"
                                Case Else
                                    DrawMode = "ZOOM_NE"
                            End Select
                        End If
                        ' The box to reshape comes from the part's stored corners Def(3) to
                        ' Def(6), converted to client coordinates.
                        pointFocus(0).X = getScrPosFromDef_X(Me, Zoom, Def(3, G_CurParts(0)))
                        pointFocus(0).Y = getScrPosFromDef_Y(Me, Zoom, Def(4, G_CurParts(0)))
                        pointFocus(1).X = getScrPosFromDef_X(Me, Zoom, Def(5, G_CurParts(0)))
                        pointFocus(1).Y = getScrPosFromDef_Y(Me, Zoom, Def(6, G_CurParts(0)))
                        X2 = X1
                        Y2 = Y1
                        DrawFlg = True
                        Exit Sub
                    End If
                End If
            Next
        End If

        bAdd = ((Control.ModifierKeys And (Keys.Shift Or Keys.Control)) <> Keys.None)
        wHit = getPartsAtPos(e.X, e.Y)
        If wHit >= 0 Then
            ' Moving: a part, with the rest of the selection when it is already selected.
            If chkSelectedParts(wHit) = False Then
                setSelectParts(wHit, bAdd)
            End If
            ' The moved box covers the whole selection (getDefArea over its columns, given the
            ' paper size), so MouseMove's edge checks hold the whole selection on the paper.
            Dim wArea() As PointF = getDefArea(setSelectDef(Def, G_CurParts), False, getCanbusWidth, getCanbusHeight)
            pointFocus(0).X = getScrPosFromDef_X(Me, Zoom, wArea(0).X)
            pointFocus(0).Y = getScrPosFromDef_Y(Me, Zoom, wArea(0).Y)
            pointFocus(1).X = getScrPosFromDef_X(Me, Zoom, wArea(1).X)
            pointFocus(1).Y = getScrPosFromDef_Y(Me, Zoom, wArea(1).Y)
            ' The start is snapped like the end MouseMove computes, so the move distance X2 - X1
            ' is measured between snapped points.
            X1 = onGridPosFocusX(e.X, bGrid)
            Y1 = onGridPosFocusY(e.Y, bGrid)
            X2 = X1
            Y2 = Y1
            DrawMode = "MOVE"
            DrawFlg = True
        Else
            ' Frame selection.
            If bAdd = False Then clearSelectParts()
            DrawMode = "SELECT"
            DrawFlg = True
        End If
        _Owner.setMenuSelItem(Me)
    End Sub

    ''' <summary>
    ''' When nothing is being dragged, the pointer leaving the canvas takes the preview box of a
    ''' picture-like part off the screen, so that it is not left behind, and clears the size
    ''' readouts.
    ''' </summary>
    Private Sub MainCanbus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If DrawFlg = True Or RotateSW = True Then Exit Sub
        drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)
        Me._Owner.StatusBarSize.Text = ""
        Me._Owner.StatusBarScale.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' True for the parts drawn vertex by vertex and finished by DoubleClick.
    ''' </summary>
    Private Function chkPolyParts(ByVal pParts As String) As Boolean
        Select Case pParts
            Case "HD", "SW", "ZG", "RS", "RZ"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' The Def column of the topmost part whose drawn region holds the client point, or -1. Parts
    ''' are tried in reverse drawing order (DefNo), as MouseUp's frame selection walks them; fixed
    ''' parts and the underlay are skipped.
    ''' </summary>
    Private Function getPartsAtPos(ByVal pX As Single, ByVal pY As Single) As Integer
        Dim xIndex As Integer
        Dim wNo As Integer
        If IsNothing(hRgn) Then Return -1
        ' Starts at the lower of Def's last used column and DefNo's end, so a DefNo shorter than
        ' the part table is never indexed past its end.
        For xIndex = Math.Min(UBound(Def, 2) - 1, UBound(DefNo)) To 0 Step -1
            wNo = DefNo(xIndex)
            ' Numbers outside hRgn's range are passed over.
            If wNo >= 0 And wNo <= UBound(hRgn) Then
                If IsNothing(hRgn(wNo)) = False Then
                    If hRgn(wNo).IsVisible(pX, pY) = True And NVL(Def(15, wNo), 0) <> 1 Then
                        If getDefType("R", Def, wNo) <> "UP" Then Return wNo
                    End If
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' True when Def column pNo is in the selection; the empty last slot is not read and Nothing
    ''' entries are passed over.
    ''' </summary>
    Private Function chkSelectedParts(ByVal pNo As Integer) As Boolean
        Dim i As Integer
        For i = 0 To UBound(G_CurParts) - 1
            If IsNothing(G_CurParts(i)) = False AndAlso CInt(G_CurParts(i)) = pNo Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Selects part pNo, added to the selection when pAdd is set, and repaints the handles.
    ''' </summary>
    Private Sub setSelectParts(ByVal pNo As Integer, ByVal pAdd As Boolean)
        Dim wRgn As Region
        ' With pAdd the current handles' region is taken first; otherwise iniCurParts clears the
        ' selection and returns the area to repaint.
        If pAdd = True Then
            wRgn = drawSelecter(False, Nothing, Me, Def, Nothing)
        Else
            wRgn = iniCurParts(Me)
        End If
        ' setSelParts adds pNo; the second drawSelecter call starts from wRgn, and the new part's
        ' area is added before one partial repaint.
        setSelParts(Me, pNo)
        wRgn = drawSelecter(False, Nothing, Me, Def, wRgn)
        ' When drawSelecter gives no region, nothing is repainted.
        If IsNothing(wRgn) = False Then
            wRgn.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))
            hRgn = drawCanbus(Me, New classGDI(Me), wRgn)
            wRgn.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection and repaints where its handles were.
    ''' </summary>
    Private Sub clearSelectParts()
        ' Nothing selected (upper bound 0 or less): no repaint, and the owner's menus stay as they
        ' are.
        If UBound(G_CurParts) <= 0 Then Exit Sub
        Dim wRgn As Region = iniCurParts(Me)
        If IsNothing(wRgn) = False Then
            hRgn = drawCanbus(Me, New classGDI(Me), wRgn)
            wRgn.Dispose()
        End If
        _Owner.setMenuSelItem(Me)
    End Sub

    ''' <summary>
    ''' Ends free rotation (started by setRotateFreePoints): the selected part is turned so that it
    ''' points from its pivot toward the client point, the angle getRotateAngle gives and MouseMove
    ''' shows, stored whole in Def(16).
    ''' </summary>
    Private Sub setRotateFree(ByVal pX As Single, ByVal pY As Single)
        Dim wPos As Integer
        Dim wAngle As Single
        Dim wRgn As Region

        drawFocus(Me, "INI", "ROTATE", New classGDI(Me), FocusPoint)
        RotateSW = False
        Me._Owner.StatusBarPosition.Text = ""
        ' Only a single selected part is turned; for any other selection only the rotation mode
        ' ends.
        If UBound(G_CurParts) <> 1 Then Exit Sub

        wPos = CInt(G_CurParts(0))
        wAngle = getRotateAngle(Def, wPos, New PointF(getDefFromScrPos_X(Me, Zoom, pX), getDefFromScrPos_Y(Me, Zoom, pY)))
        ' The region is taken before the angle changes, so the part's old area is repainted too.
        wRgn = drawSelecter(False, Nothing, Me, Def, Nothing)
        wRgn.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))

        ' Rounded to whole degrees, then reduced with Mod, which keeps the sign: 372.6 gives 13
        ' and -30.4 gives -30.
        Def(16, wPos) = CSng(Math.Round(wAngle) Mod 360)
        ' setDrawPoints runs on the part after its angle is stored.
        setDrawPoints(Def, wPos)
        ' A room's name text is measured again for the turned room, as setRotatePoints does.
        If getDefType("R", Def, wPos) = "XY" Then
            editTextInfo(Me, wPos, setTextInfoRoom(Me, wPos))
        End If
        ' The undo state is saved after the change and before the repaint.
        PrcAndo(Me._Owner, Me, "SAVE")

        wRgn.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))
        wRgn = drawSelecter(False, Nothing, Me, Def, wRgn)
        hRgn = drawCanbus(Me, New classGDI(Me), wRgn)
        wRgn.Dispose()
        _Owner.setMenuSelItem(Me)
    End Sub

    Private Sub MainCanbus_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        'マウス座標が描画エリア内かつ描画中にマウスカーソルを変更する
        If DrawSW = True Then
            If bTochi = True Then
                Me.Cursor = Me._Owner.drawCursor2
            Else
                Me.Cursor = Me._Owner.drawCursor
            End If
        Else
            Me.Cursor = Cursors.Default
        End If

        Dim wCnt As Integer, wG As Integer
        Dim wExp(3) As System.Drawing.Point
        Dim wDefX As Single, wDefY As Single
        Dim wDefCol As Long, wDefRow As Long
        Dim wFocusP(1) As System.Drawing.Point
        'RotateSWがOnの場合、回転用ファン枠を描く
        If RotateSW = True Then
            '角度測定開始
            wDefX = getDefFromScrPos_X(Me, Zoom, e.X)
            wDefY = getDefFromScrPos_Y(Me, Zoom, e.Y)
            ' The angle is computed as setRotateFree computes it, from the pointer in Def
            ' coordinates, and shown rounded.
            Me._Owner.StatusBarPosition.Text = "回転中　角度:" & Math.Round(getRotateAngle(Me.Def, Me.G_CurParts(0), New PointF(wDefX, wDefY)))

            ' The fan's pivot is the anchor point Def(3), Def(4) for "TG", "TN", "ST" and "BR",
            ' and the middle of the stored box for the rest, e.g. corners (100, 200) and (300,
            ' 400) give (200, 300).
            Select Case getDefType("R", Def, Me.G_CurParts(0))
                Case "TG", "TN", "ST", "BR"   '建具、文字、文字群
                    wDefCol = Def(3, Me.G_CurParts(0))
                    wDefRow = Def(4, Me.G_CurParts(0))
                Case Else
                    wDefCol = Def(3, Me.G_CurParts(0)) + ((Def(5, Me.G_CurParts(0)) - Def(3, Me.G_CurParts(0))) / 2)
                    wDefRow = Def(4, Me.G_CurParts(0)) + ((Def(6, Me.G_CurParts(0)) - Def(4, Me.G_CurParts(0))) / 2)
            End Select

            '上のベクトルをもとに、回転中の図形のリージョン上座標を返す。
            wFocusP = New System.Drawing.Point(1) {}
            ' The pivot is moved into screen coordinates with the current client-to-screen offset;
            ' the second point is the pointer's screen position.
            wFocusP(0).X = getScrPosFromDef_X(Me, Zoom, wDefCol) - (e.X - System.Windows.Forms.Cursor.Position.X)
            wFocusP(0).Y = getScrPosFromDef_Y(Me, Zoom, wDefRow) - (e.Y - System.Windows.Forms.Cursor.Position.Y)
            wFocusP(1).X = System.Windows.Forms.Cursor.Position.X
            wFocusP(1).Y = System.Windows.Forms.Cursor.Position.Y
            ' The fan is drawn only once the counter passes 2; it is then parked at 10, so each
            ' later move draws it.
            sFocusCnt += 1
            If sFocusCnt > 2 Then
                drawFocus(Me, "draw", "ROTATE", New classGDI(Me), wFocusP)
                sFocusCnt = 10
            End If
            Exit Sub
        End If
        'カーソル位置によりアイコン変更
        Try
            ' Handle cursors: line and window handles get a diagonal cursor, other parts one
            ' diagonal per corner pair. Any exception in this lookup is swallowed, leaving the
            ' cursor as set above.
            For wG = 0 To UBound(G_CurParts, 1) - 1
                For wCnt = 0 To 3
                    If IsNothing(G_CurReGion(wCnt, wG)) = False Then
                        If G_CurReGion(wCnt, wG).IsVisible(e.X, e.Y) = True Then
                            If chkPartsLine(-1) = True Then
                                Select Case wCnt
                                    Case 0, 1
                                        Me.Cursor = Cursors.SizeNESW
                                    Case Else
                                End Select
                            ElseIf chkPartsWind(-1) = True Then
                                Select Case wCnt
                                    Case 0, 1, 2
                                        Me.Cursor = Cursors.SizeNESW
                                    Case Else
                                End Select
                            Else
                                Select Case wCnt
                                    Case 0, 2
                                        Me.Cursor = Cursors.SizeNWSE
                                    Case 1, 3
                                        Me.Cursor = Cursors.SizeNESW
                                    Case 4, 6
                                        Me.Cursor = Cursors.SizeWE
                                    Case 5, 7
                                        Me.Cursor = Cursors.SizeNS
                                    Case Else
                                End Select
                            End If
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try

        ' When idle with a picture-like tool ("XY", "MK", "JS") armed, a box of the file's size
        ' follows the pointer as a preview; MouseLeave and the next MouseDown take it off.
        If DrawMode = "" Then
            If DrawParts = "XY" Or _
               DrawParts = "MK" Or _
               DrawParts = "JS" Then

                PointS.X = onGridPosFocusX(e.X, Me._Owner.mnuOnGrid.Checked)
                PointS.Y = onGridPosFocusY(e.Y, Me._Owner.mnuOnGrid.Checked)
                PointE.X = PointS.X + (sFileWidthX * Me.Zoom)
                PointE.Y = PointS.Y + (sFileWidthY * Me.Zoom)
                ' Outside the part sheet a "JS" preview is at most 288 units wide and an "MK" one
                ' 72, keeping the aspect: a 144 by 100 "MK" at zoom 1 shows as 72 by 50.
                If G_CurCbus <> 4 Then
                    If DrawParts = "JS" Then
                        If sFileWidthX > 288 Then
                            PointE.X = PointS.X + (288 * Me.Zoom)
                            PointE.Y = PointS.Y + (sFileWidthY * Me.Zoom * (288 / sFileWidthX))
                        End If
                    End If
                    If DrawParts = "MK" Then
                        If sFileWidthX > 72 Then
                            PointE.X = PointS.X + (72 * Me.Zoom)
                            PointE.Y = PointS.Y + (sFileWidthY * Me.Zoom * (72 / sFileWidthX))
                        End If
                    End If
                End If
                ' Moved into screen coordinates for drawFocus.
                PointS.X = PointS.X - (e.X - System.Windows.Forms.Cursor.Position.X)
                PointS.Y = PointS.Y - (e.Y - System.Windows.Forms.Cursor.Position.Y)
                PointE.X = PointE.X - (e.X - System.Windows.Forms.Cursor.Position.X)
                PointE.Y = PointE.Y - (e.Y - System.Windows.Forms.Cursor.Position.Y)

                wExp(0).X = PointS.X
                wExp(0).Y = PointS.Y
                wExp(1).X = PointE.X
                wExp(1).Y = PointE.Y
                wExp(2).X = PointS.X
                wExp(2).Y = PointE.Y
                wExp(3).X = PointE.X
                wExp(3).Y = PointS.Y
                drawFocus(Me, "draw", DrawMode, New classGDI(Me), wExp)
            End If
        End If

        If DrawFlg = False Then Exit Sub

        Dim wW As Single = 0
        Dim wH As Single = 0
        ' Moving: X2 and Y2 are adjusted so the dragged box stays on the paper.
        If DrawMode = "MOVE" Then
            ' Where the box would be with the pointer's current offset from the press.
            PointS.X = (NVL(pointFocus(0).X, 0) + (e.X - X1))
            PointS.Y = (NVL(pointFocus(0).Y, 0) + (e.Y - Y1))
            PointE.X = (NVL(pointFocus(1).X, 0) + (e.X - X1))
            PointE.Y = (NVL(pointFocus(1).Y, 0) + (e.Y - Y1))

            Dim wPosX As Single = 0

            'キャンバスより左にカーソルが移動できないようにする
            If PointS.X < 0 Or _
               PointE.X < 0 Then
            Else
                ' If either box edge is left of the client area, the X2 of the previous move is
                ' kept, so the box stops. Otherwise X2 is the pointer pulled back by how far the
                ' left edge lies outside the paper, then limited so the right edge stays in: with
                ' the paper spanning 14 to 1064, a left edge at 10 gives e.X + 4, and a right edge
                ' at 1070 limits X2 to e.X - 6.
                X2 = e.X - (PointS.X - setCursorPosX(PointS.X))
                If PointE.X > setCursorPosX(PointE.X) Then
                    wPosX = e.X - (PointE.X - setCursorPosX(PointE.X))
                    If X2 > wPosX Then
                        X2 = wPosX
                    End If
                End If

                If PointS.X > setCursorPosX(PointS.X) Then
                    wPosX = e.X - (PointS.X - setCursorPosX(PointS.X))
                    If X2 > wPosX Then
                        X2 = wPosX
                    End If
                End If
                ' A window also keeps its middle point Def(31) on the paper the same way.
                If chkPartsWind(-1) = True Then
                    PointM.X = getScrPosFromDef_X(Me, Zoom, Def(31, Me.G_CurParts(0))) + (e.X - X1)
                    If PointM.X < 0 Then
                        X2 = e.X - (PointM.X - setCursorPosX(PointM.X))
                    Else
                        If PointM.X > setCursorPosX(PointM.X) Then
                            wPosX = e.X - (PointM.X - setCursorPosX(PointM.X))
                            If X2 > wPosX Then X2 = wPosX
                        End If
                    End If
                End If
            End If

            'キャンバスより上にカーソルが移動できないようにする
            If PointS.Y < 0 Or _
               PointE.Y < 0 Then
            Else
                ' The same limits apply vertically, with wPosX reused for Y.
                Y2 = e.Y - (PointS.Y - setCursorPosY(PointS.Y))
                If PointE.Y > setCursorPosY(PointE.Y) Then
                    wPosX = e.Y - (PointE.Y - setCursorPosY(PointE.Y))
                    If Y2 > wPosX Then Y2 = wPosX
                End If
                If PointS.Y > setCursorPosY(PointS.Y) Then
                    wPosX = e.Y - (PointS.Y - setCursorPosY(PointS.Y))
                    If Y2 > wPosX Then Y2 = wPosX
                End If
                If chkPartsWind(-1) = True Then
                    PointM.Y = getScrPosFromDef_Y(Me, Zoom, Def(32, Me.G_CurParts(0))) + (e.Y - Y1)
                    If PointM.Y < 0 Then
                        Y2 = e.Y - (PointM.Y - setCursorPosY(PointM.Y))
                    Else
                        If PointM.Y > setCursorPosY(PointM.Y) Then
                            wPosX = e.Y - (PointM.Y - setCursorPosY(PointM.Y))
                            If Y2 > wPosX Then Y2 = wPosX
                        End If
                    End If
                End If
            End If
        Else
            ' Other modes follow the pointer clamped to the paper.
            X2 = setCursorPosX(e.X)
            Y2 = setCursorPosY(e.Y)
        End If

        ' Snapped after clamping, when the owner's grid menu is on.
        X2 = onGridPosFocusX(X2, Me._Owner.mnuOnGrid.Checked)
        Y2 = onGridPosFocusY(Y2, Me._Owner.mnuOnGrid.Checked)

        Dim wExp2(3) As System.Drawing.Point
        PointS.X = Me.pointFocus(0).X
        PointS.Y = Me.pointFocus(0).Y
        PointE.X = Me.pointFocus(1).X
        PointE.Y = Me.pointFocus(1).Y
        ' The box to draw: a move shifts both corners by X2 - X1, Y2 - Y1; a corner resize
        ' replaces the dragged corner; "ZOOM_S" and "ZOOM_E" replace the start or the end; the
        ' rest ("ADD", "SELECT", "ZOOM_WD") span from X1, Y1 to X2, Y2.
        Select Case DrawMode
            Case "MOVE"     '移動
                PointS.X = PointS.X + (X2 - X1)
                PointS.Y = PointS.Y + (Y2 - Y1)
                PointE.X = PointE.X + (X2 - X1)
                PointE.Y = PointE.Y + (Y2 - Y1)
            Case "ZOOM_NW"      '変形
                PointS.X = X2
                PointS.Y = Y2
            Case "ZOOM_SW"      '変形
                PointS.X = X2
                PointE.Y = Y2
            Case "ZOOM_SE"      '変形
                PointE.X = X2
                PointE.Y = Y2
            Case "ZOOM_NE"      '変形
                PointE.X = X2
                PointS.Y = Y2
            Case "ZOOM_S"      '変形
                PointS.X = X2
                PointS.Y = Y2
            Case "ZOOM_E"      '変形
                PointE.X = X2
                PointE.Y = Y2
            Case Else
                PointS.X = X1
                PointS.Y = Y1
                PointE.X = X2
                PointE.Y = Y2
        End Select

        'スクリーン座標をフォーカス座標に変換
        PointS.X = PointS.X - FocusPosS.X
        ' PointS uses the offset saved at the press and PointE the current one; both are client
        ' minus screen, so the two agree while the window stays put.
        PointS.Y = PointS.Y - FocusPosS.Y
        PointE.X = PointE.X - (e.X - System.Windows.Forms.Cursor.Position.X)
        PointE.Y = PointE.Y - (e.Y - System.Windows.Forms.Cursor.Position.Y)
        wExp2(0).X = PointS.X
        wExp2(0).Y = PointS.Y
        wExp2(1).X = PointE.X
        wExp2(1).Y = PointE.Y
        wExp2(2).X = PointS.X
        wExp2(2).Y = PointE.Y
        wExp2(3).X = PointE.X
        wExp2(3).Y = PointS.Y

        drawFocus(Me, "draw", DrawMode, New classGDI(Me), wExp2)
        ' On a floor plan (kind 2), while adding or resizing, the status bar shows real sizes: the
        ' canvas length divided by Zoom, then by 72, times RoomDist gives millimetres, and
        ' millimetres over 2 × RoomDist give the 間 count.
        If Me.G_CurCbus = 2 And (CStr(NVL(DrawMode, "XXXX")).Substring(0, 3) = "ADD" Or _
                                 CStr(NVL(DrawMode, "XXXX")).Substring(0, 3) = "ZOO") Then
            If RoomDist = 0 Then RoomDist = iniRoomDist

            Select Case DrawParts
                Case "LI", "HD", "RW"
                    Dim wLen As Single
                    Dim wGDI As classGDI

                    wGDI = New classGDI
                    ' E.g. a 144-pixel line at zoom 1 with RoomDist 1000: 144 / 72 × 1000 = 2000
                    ' mm, and 2000 / 2000 gives "1.0間".
                    wLen = wGDI.GetLineLen(PointS, PointE) / Me.Zoom / 72 * RoomDist
                    Me._Owner.StatusBarSize.Text = "長さ：" & Format(wLen, "0") & "mm  " & Format(wLen / (RoomDist * 2), "0.0間")
                    Me._Owner.StatusBarScale.Text = ""
                    wGDI = Nothing
                Case Else
                    ' Width and height in millimetres; the area is shown as w × h / (2 ×
                    ' RoomDist²) 帖 and in square metres, so 2000 by 3000 with RoomDist 1000 gives
                    ' 3.00帖 and 6.00平米.
                    wW = Math.Abs(PointE.X - PointS.X) / Me.Zoom / 72 * RoomDist
                    wH = Math.Abs(PointE.Y - PointS.Y) / Me.Zoom / 72 * RoomDist

                    Me._Owner.StatusBarSize.Text = "幅：" & Format(wW, "0") & "mm  " & Format(wW / (RoomDist * 2), "0.0間") & "  高さ：" & Format(wH, "0") & "mm  " & Format(wH / (RoomDist * 2), "0.0間")
                    Me._Owner.StatusBarScale.Text = "広さ：" & Format(wW * wH / (RoomDist * 2 * RoomDist), "0.00帖") & " " & Format((wW * wH) / (1000 * 1000), "0.00平米")
            End Select

        End If
    End Sub

    Private Sub MainCanbus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Dim wVec As Single, wVec2 As Single
        Dim wPath As System.Drawing.Drawing2D.GraphicsPath
        Dim wGrid As Single
        Dim wCnt As Integer, wG As Integer

        ' Nothing to end during rotation or without a gesture; polylines end in DoubleClick, so
        ' the releases of their presses are ignored.
        If RotateSW = True Then Exit Sub
        If DrawFlg = False Then Exit Sub
        If DrawParts = "HD" Then Exit Sub
        If DrawParts = "SW" Then Exit Sub
        If DrawParts = "ZG" Then Exit Sub
        If DrawParts = "RS" Then Exit Sub
        If DrawParts = "RZ" Then Exit Sub

        If IsNothing(rgnSel) = False Then
            rgnSel.Dispose()
            rgnSel = Nothing
        End If

        ' rgnSel restarts as a 2 by 2 square at (1, 1), a base the cases below add repaint areas
        ' to; Finally disposes it on each way out of the Try.
        wPath = New System.Drawing.Drawing2D.GraphicsPath
        wPath.AddRectangle(New Rectangle(1, 1, 2, 2))
        rgnSel = New Region(wPath)
        wPath.Dispose()
        ' Cleared before the checks below, so a refused insertion also ends the gesture.
        DrawFlg = False

        ' wGrid is the smallest size in client pixels a drawn or resized part may have: fGridSpan
        ' × Zoom, halved for kinds 1 and 3, 2 × Zoom on the part sheet, and 72 / iGridGroupCntRoom
        ' × Zoom on a floor plan (8 at zoom 1 gives 9).
        wGrid = PaperInfo.fGridSpan * Me.Zoom
        Select Case PaperInfo.iType
            Case 2
                wGrid = Math.Round((72 / PaperInfo.iGridGroupCntRoom * 1) * Me.Zoom, 2)
            Case 4
                wGrid = 2 * Me.Zoom
            Case 1, 3
                wGrid = wGrid / 2
            Case Else
        End Select

        ' The rubber band and the size readouts are removed before anything is stored.
        drawFocus(Me, "INI", DrawMode, New classGDI(Me), FocusPoint)

        Me._Owner.StatusBarPosition.Text = ""
        Me._Owner.StatusBarSize.Text = ""
        Me._Owner.StatusBarScale.Text = ""
        setCursorAll(Cursors.Default)

        Try
            Select Case DrawMode
                Case "ADD"
                    If DrawParts = "" Then Exit Sub

                    ' On the part sheet the parts other than the underlay are counted: "XY", "TG",
                    ' "JS", "MK" and "RR" may go only on an empty sheet, "TX", "LI", "RC", "CI",
                    ' "CR", "ZG", "WD" and "SC" only after another part, "UP" at any time, and
                    ' anything else is refused. Each refusal disarms the tool and shows a message.
                    If G_CurCbus = 4 Then
                        DefCtr = UBound(Def, 2) - 1
                        wG = 0
                        For wCnt = 0 To DefCtr
                            If IsNothing(Def(0, wCnt)) = False Then
                                If getDefType("R", Def, wCnt) <> "UP" Then
                                    wG = wG + 1         '総部品数
                                End If
                            End If
                        Next
                        Select Case DrawParts
                            Case "XY", "TG", "JS", "MK", "RR"  '共用部品
                                If wG > 0 Then
                                    Me.Cursor = Cursors.Default
                                    DrawSW = False
                                    DrawFlg = False
                                    DrawParts = ""
                                    MsgBox("既に部品を挿入しています", MsgBoxStyle.Exclamation, "部品の作成")
                                    Exit Sub
                                End If
                            Case "TX", "LI", "RC", "CI", "CR", "ZG", "WD", "SC"
                                If wG <= 0 Then
                                    'AutoCADの仕様に倣う
                                    Me.Cursor = Cursors.Default
                                    DrawSW = False
                                    DrawFlg = False
                                    DrawParts = ""
                                    MsgBox("最初に部屋の部品を挿入してください", MsgBoxStyle.Exclamation, "部品の作成")
                                    Exit Sub
                                End If
                                If getDefType("R", Def, 1) = "UP" Then
                                End If
                            Case "UP"
                            Case Else
                                Me.Cursor = Cursors.Default
                                DrawSW = False
                                DrawFlg = False
                                DrawParts = ""
                                MsgBox("選択した部品は挿入できません", MsgBoxStyle.Exclamation, "部品の作成")
                                Exit Sub
                        End Select
                    End If
                    ' Size rules per tool: "TG" only on kinds 2 and 4; the listed line-like and
                    ' text tools ignore a click without a drag (disarming unless bInpRenzoku);
                    ' "RR", "RC", "CI" and "CR" get each side at least wGrid; other tools get
                    ' width wGrid when both sides are under it, e.g. a 3 by 4 drag with wGrid 9
                    ' becomes 9 wide and 4 high.
                    Select Case DrawParts
                        Case "TG"
                            If G_CurCbus <> 2 And G_CurCbus <> 4 Then
                                Me.Cursor = Cursors.Default
                                DrawSW = False
                                DrawFlg = False
                                DrawParts = ""
                                MsgBox("間取図のキャンバス以外に挿入できません", MsgBoxStyle.Exclamation, "建具の挿入")
                                Exit Sub
                            End If
                        Case "XY", "JS", "MK", "RW", "TP", "PI", "UP"
                        Case "LI", "WL", "WW", "SC", "ST", "TN", "BR"
                            If X1 = X2 And Y1 = Y2 Then
                                If bInpRenzoku = False Then
                                    DrawSW = False
                                    DrawParts = ""
                                End If
                                Exit Sub
                            End If
                        Case "RR", "RC", "CI", "CR"
                            If Math.Abs(X1 - X2) < wGrid Then X2 = X1 + wGrid
                            If Math.Abs(Y1 - Y2) < wGrid Then Y2 = Y1 + wGrid
                        Case Else
                            If Math.Abs(X1 - X2) < wGrid And _
                               Math.Abs(Y1 - Y2) < wGrid Then
                                X2 = X1 + wGrid
                            End If
                    End Select
                    Dim wParts As String
                    wParts = DrawParts

                    ' The part is stored in the Def column at UBound(Def, 2) as the single
                    ' selection; setCanbusInfo returns a non-empty message when it refuses, and
                    ' then the tool is disarmed with no undo state.
                    If DrawSW = True Then
                        G_CurParts = New Object(1) {}
                        G_CurParts(0) = UBound(Def, 2)
                        Dim wRet As String
                        wRet = setCanbusInfo(Me, DrawMode, Me._Owner.mnuOnGrid.Checked)
                        If wRet <> "" Then
                            Me.Cursor = Cursors.Default
                            DrawSW = False
                            DrawFlg = False
                            DrawParts = ""
                            MsgBox(wRet, MsgBoxStyle.Exclamation, "部品の挿入")
                            Exit Sub
                        End If
                        PrcAndo(Me._Owner, Me, "SAVE")
                        If bInpRenzoku = False Then
                            DrawSW = False
                            DrawParts = ""
                        End If
                    End If
                    ' The part sheet and the text-like parts repaint the whole window; other parts
                    ' repaint only rgnSel joined with the new part's area.
                    If G_CurCbus = 4 Or wParts = "ST" Or wParts = "TN" Or wParts = "BR" Then
                        Me.Refresh()
                    Else
                        rgnSel.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))
                        hRgn = drawCanbus(Me, New classGDI(Me), rgnSel)
                    End If
                Case "SELECT"
                    Dim xIndex As Integer, wDefNoBuf As Integer, wCheck As Boolean

                    ' Frame selection: each drawn part whose hit region meets the frame and whose
                    ' Def(15) is not 1 is added, walking DefNo from the top; swapRect orders the
                    ' corners so the frame can be dragged in any direction.
                    DefCtr = UBound(Def, 2) - 1
                    wCheck = False
                    For xIndex = DefCtr To 0 Step -1
                        wDefNoBuf = DefNo(xIndex)
                        If IsNothing(hRgn(wDefNoBuf)) = False Then
                            'ADD　Ver3.2+ 非表示部品は選択しない　↓　2016.4.15
                            If hRgn(wDefNoBuf).IsVisible(swapRect(X1, Y1, X2, Y2)) = True And NVL(Def(15, wDefNoBuf), 0) <> 1 Then
                                setSelParts(Me, wDefNoBuf)
                                wCheck = True
                            End If
                        End If
                    Next
                    ' Handles are drawn into rgnSel, which then bounds the repaint.
                    Call drawSelecter(True, New classGDI(Me), Me, Def, rgnSel)
                    hRgn = drawCanbus(Me, New classGDI(Me), rgnSel)
                Case "MOVE"
                    Dim wW As Single, wH As Single

                    ' A release at the press point changes nothing and saves no undo state.
                    wW = X2 - X1
                    wH = Y2 - Y1
                    If wW <> 0 Or wH <> 0 Then
                        Dim tRgn As RectangleF, sRgn As Region
                        ' The repaint covers the old area and the same area shifted by the move.
                        tRgn = getRedrawRegion(Me, Def, G_CurParts, Zoom)
                        rgnSel.Union(tRgn)

                        If wW <> 0 Then
                            pointFocus(0).X = (pointFocus(0).X + wW)
                            pointFocus(1).X = (pointFocus(1).X + wW)
                        End If
                        If wH <> 0 Then
                            pointFocus(0).Y = (pointFocus(0).Y + wH)
                            pointFocus(1).Y = (pointFocus(1).Y + wH)
                        End If

                        sRgn = New Region(tRgn)
                        sRgn.Translate(wW, wH)
                        rgnSel.Union(sRgn)
                        Call setCanbusInfo(Me, DrawMode, Me._Owner.mnuOnGrid.Checked)
                        PrcAndo(Me._Owner, Me, "SAVE")

                        ' The tool code is cleared after a move.
                        Dim wParts As String : wParts = DrawParts
                        DrawParts = ""
                        If G_CurCbus = 4 Or wParts = "ST" Or wParts = "TN" Or wParts = "BR" Then
                            Me.Refresh()
                        Else
                            hRgn = drawCanbus(Me, New classGDI(Me), rgnSel)
                        End If
                        sRgn.Dispose()
                    End If
                Case Else
                    ' Resize: the box is taken from the part's stored corners, read again from Def
                    ' and converted to client coordinates.
                    PointS.X = Me.pointFocus(0).X
                    PointS.Y = Me.pointFocus(0).Y
                    PointE.X = Me.pointFocus(1).X
                    PointE.Y = Me.pointFocus(1).Y

                    '　図形が消えて復活時に座標単位いレンジが変わっているため

                    PointS.X = getScrPosFromDef_X(Me, Zoom, Def(3, Me.G_CurParts(0)))
                    PointS.Y = getScrPosFromDef_Y(Me, Zoom, Def(4, Me.G_CurParts(0)))
                    PointE.X = getScrPosFromDef_X(Me, Zoom, Def(5, Me.G_CurParts(0)))
                    PointE.Y = getScrPosFromDef_Y(Me, Zoom, Def(6, Me.G_CurParts(0)))

                    ' Read before the resize is stored, while the single part is selected; both
                    ' calls also set DrawParts to the part's code when they return True.
                    Dim w0 As Boolean = chkPartsLine(-1)
                    Dim w0W As Boolean = chkPartsWind(-1)

                    rgnSel.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))
                    wVec = X2 - X1
                    wVec2 = Y2 - Y1
                    ' wVec ends as the part's stored angle Def(16).
                    wVec = NVL(Def(16, G_CurParts(0)), 0)


                    '移動した場合、参照点も回転のため
                    Select Case DrawMode
                        ' Corner modes replace the dragged corner by the released point.
                        Case "ZOOM_NW"    '変形
                            PointS.X = X2
                            PointS.Y = Y2
                            If wVec = 999 Then
                                Dim rMap As New classGDI
                                Dim wPos As PointF
                                wPos = rMap.GetRotatePoint(PointS.X, PointS.Y, PointE.X, PointE.Y, -(wVec * rMap.Rad))
                                rMap = Nothing
                                Dim wwV() As Single : wwV = setSwap(PointS.X, wPos.X, PointS.Y, wPos.Y)
                                PointE.X = wwV(1) - (wwV(0) - PointS.X)
                                PointE.Y = wwV(3) - (wwV(2) - PointS.Y)
                            End If
                        Case "ZOOM_SW"    '変形
                            PointS.X = X2
                            PointE.Y = Y2
                            If wVec = 999 Then
                                Dim rMap As New classGDI
                                Dim wPos As PointF
                                wPos = rMap.GetRotatePoint(PointS.X, PointS.Y, PointE.X, PointE.Y, -(wVec * rMap.Rad))
                                rMap = Nothing
                                Dim wwV() As Single : wwV = setSwap(PointS.X, wPos.X, PointS.Y, wPos.Y)
                                PointE.X = wwV(1) - (wwV(0) - PointS.X)
                                PointE.Y = wwV(3) - (wwV(2) - PointS.Y)
                            End If
                        Case "ZOOM_SE"    '変形
                            PointE.X = X2
                            PointE.Y = Y2
                            If wVec = 999 Then
                                Dim rMap As New classGDI
                                Dim wPos As PointF
                                wPos = rMap.GetRotatePoint(PointS.X, PointS.Y, PointE.X, PointE.Y, -(wVec * rMap.Rad))
                                rMap = Nothing
                                Dim wwV() As Single : wwV = setSwap(PointS.X, wPos.X, PointS.Y, wPos.Y)
                                PointE.X = wwV(1) - (wwV(0) - PointS.X)
                                PointE.Y = wwV(3) - (wwV(2) - PointS.Y)
                            End If
                        Case "ZOOM_NE"    '変形
                            PointE.X = X2
                            PointS.Y = Y2
                            If wVec = 999 Then
                                Dim rMap As New classGDI
                                Dim wPos As PointF
                                wPos = rMap.GetRotatePoint(PointS.X, PointS.Y, PointE.X, PointE.Y, -(wVec * rMap.Rad))
                                rMap = Nothing
                                Dim wwV() As Single : wwV = setSwap(PointS.X, wPos.X, PointS.Y, wPos.Y)
                                PointE.X = wwV(1) - (wwV(0) - PointS.X)
                                PointE.Y = wwV(3) - (wwV(2) - PointS.Y)
                            End If
                        ' A "TG" start drag with a non-zero angle first replaces the end by
                        ' GetRotatePoint's result for the stored angle, then moves the start to
                        ' the released point.
                        Case "ZOOM_S"    '変形
                            If getDefType("R", Def, Me.G_CurParts(0)) = "TG" Then
                                If wVec <> 0 Then
                                    Dim rMap As New classGDI
                                    Dim wPos As PointF
                                    wPos = rMap.GetRotatePoint(PointS.X, PointS.Y, PointE.X, PointE.Y, (wVec * rMap.Rad))
                                    rMap = Nothing
                                    PointE.X = wPos.X
                                    PointE.Y = wPos.Y
                                End If
                            End If
                            PointS.X = X2
                            PointS.Y = Y2
                        Case "ZOOM_E"    '変形
                            PointE.X = X2
                            PointE.Y = Y2
                        ' The middle handle's drag runs from the stored middle, set as X1, Y1 by
                        ' MouseDown, to the release.
                        Case "ZOOM_WD"    '変形
                            PointS.X = X1
                            PointS.Y = Y1
                            PointE.X = X2
                            PointE.Y = Y2
                    End Select
                    ' Line ends, window middles and "CR" keep their direction; everything else is
                    ' ordered by setSwap so the start is the upper-left corner.
                    If DrawMode = "ZOOM_WD" Or DrawMode = "ZOOM_S" Or DrawMode = "ZOOM_E" Or getDefType("R", Def, Me.G_CurParts(0)) = "CR" Then
                    Else
                        Dim wV() As Single
                        wV = setSwap(PointS.X, PointE.X, PointS.Y, PointE.Y)
                        PointS.X = wV(0)
                        PointE.X = wV(1)
                        PointS.Y = wV(2)
                        PointE.Y = wV(3)
                    End If
                    X1 = PointS.X
                    Y1 = PointS.Y
                    X2 = PointE.X
                    Y2 = PointE.Y
                    Dim wCom As Boolean = False
                    ' Lines, windows and middle drags are stored when the two points differ; other
                    ' parts only when both sides reach wGrid after rounding to one decimal, e.g.
                    ' 8.96 against 9 passes as 9.0.
                    If w0 Or w0W Or DrawMode = "ZOOM_WD" Then
                        If X1 <> X2 Or Y1 <> Y2 Then
                            wCom = True
                        End If
                    Else
                        If Math.Round(Math.Abs(X1 - X2), 1) >= Math.Round(wGrid, 1) And _
                           Math.Round(Math.Abs(Y1 - Y2), 1) >= Math.Round(wGrid, 1) Then
                            wCom = True
                        End If
                    End If
                    Dim wParts As String
                    wParts = DrawParts
                    ' Only a kept resize is stored, saved for undo and added to the repaint area.
                    If wCom = True Then
                        Call setCanbusInfo(Me, DrawMode, Me._Owner.mnuOnGrid.Checked)
                        PrcAndo(Me._Owner, Me, "SAVE")
                        DrawParts = ""
                        rgnSel.Union(getRedrawRegion(Me, Def, G_CurParts, Zoom))
                    End If


                    If G_CurCbus = 4 Or wParts = "ST" Or wParts = "TN" Or wParts = "BR" Then
                        Me.Refresh()
                    Else
                        hRgn = drawCanbus(Me, New classGDI(Me), rgnSel)
                    End If
            End Select

            ' Gesture state is cleared for the next press; the Exit Sub cases above return before
            ' this and leave DrawMode as it was.
            DrawMode = ""
            X1 = 0
            Y1 = 0
            X2 = 0
            Y2 = 0

            _Owner.setMenuSelItem(Me)

        Catch wE As Exception
            ' Any failure while storing is shown in a message box with the exception text.
            Dim wM As String = wE.Message
            MsgBox(wM)
        Finally
            If IsNothing(rgnSel) = False Then
                rgnSel.Dispose()
                rgnSel = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Orders two X and two Y values into {smaller X, larger X, smaller Y, larger Y}; the arguments
    ''' come as X1, X2, Y1, Y2, e.g. (300, 100, 50, 20) gives {100, 300, 20, 50}.
    ''' </summary>
    Function setSwap(ByVal pX1 As Single, _
                  ByVal pX2 As Single, _
                  ByVal pY1 As Single, _
                  ByVal pY2 As Single) As Single()

        Dim wV(3) As Single
        If pX1 < pX2 Then
            wV(0) = pX1
            wV(1) = pX2
        Else
            wV(0) = pX2
            wV(1) = pX1
        End If
        If pY1 < pY2 Then
            wV(2) = pY1
            wV(3) = pY2
        Else
            wV(2) = pY2
            wV(3) = pY1
        End If

        Return wV
    End Function

    Private Sub MainCanbus_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Each repaint draws the clipped area and refreshes hRgn, the hit regions MouseDown and
        ' MouseUp test.
        hRgn = drawCanbus(Me, New classGDI(Me), e.ClipRectangle)     '９章キャンバスを描画
    End Sub

    Private Sub MainCanbus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'キャンバスオープン時にタイトルの他ボタンの設定などを行う。
        '描画中にウィンドＷが切り替わった際の処理（移動禁止）

        If sWinSW = True Then Exit Sub
        ' Skipped while sWinSW is set; otherwise this window becomes the current child, and the
        ' owner's grid, zoom, toolbar and menus are loaded from its settings.
        setChildId(Me.Cbus)

        _Owner.mnuGrid.Checked = Me.PaperInfo.bGridSW

        Me._Owner.setStatusZoom(Me.ZoomText)
        Me._Owner.setToolbar1(Me.PaperInfo.iType)

        Me._Owner.boxGrid.Visible = False
        _Owner.mnuOnGrid.Checked = bGridSW
        ' Only a floor plan shows the grid box, filled from this window's room spacing and span.
        Select Case PaperInfo.iType
            Case 2  '間取図の場合のみGridをみせる
                Me._Owner.boxGrid.Visible = True
                Me._Owner.selLenList.Text = getRoomDist()
                Me._Owner.prcSelGrid(getRoomSpan())
                Me._Owner.chkGrid.Checked = _Owner.mnuOnGrid.Checked
            Case 3
            Case Else
        End Select
        Me._Owner.setMenuItem()
        ' Switching windows ends any free rotation and erases its fan.
        RotateSW = False
        drawFocus(Me, "INI", "ROTATE", New classGDI(Me), FocusPoint)
    End Sub

    ''' <summary>
    ''' Places Mark at the far corner of the paper plus margins times Zoom, offset by the scroll
    ''' position (negative when scrolled), which extends an auto-scrolling form's scroll area to
    ''' that point; e.g. width 1000, margins 20 and 20, zoom 1.5 and scroll -100 give 1460.
    ''' </summary>
    Public Sub setCanbusSize()
        'キャンパス枠を設定する
        Mark.Left = ((Me.PaperInfo.iMaxWidth + _
                     Me.PaperInfo.iMarginLeft + Me.PaperInfo.iMarginRight) * Me.Zoom) + Me.AutoScrollPosition.X
        Mark.Top = ((Me.PaperInfo.iMaxHeight + _
                    Me.PaperInfo.iMarginTop + Me.PaperInfo.iMarginBottom) * Me.Zoom) + Me.AutoScrollPosition.Y
    End Sub

    ''' <summary>
    ''' pMode "+" adds pPos to the offset, "-" subtracts it, and an unmatched mode resets it to (0,
    ''' 0).
    ''' </summary>
    Public Sub setOffsetP(ByVal pPos As System.Drawing.PointF, ByVal pMode As String)
        Select Case pMode
            Case "+"
                OffsetP.X = OffsetP.X + pPos.X
                OffsetP.Y = OffsetP.Y + pPos.Y
            Case "-"
                OffsetP.X = OffsetP.X - pPos.X
                OffsetP.Y = OffsetP.Y - pPos.Y
            Case "-"
                OffsetP.X = pPos.X
                OffsetP.Y = pPos.Y
            Case Else
                OffsetP.X = 0
                OffsetP.Y = 0
        End Select
    End Sub


    Public Sub setPaperInfoGridSW(ByVal pSW As Boolean)
        ' Stores the grid switch that Activated copies into the owner's grid menu.
        PaperInfo.bGridSW = pSW
    End Sub

    Public Sub setPaperInfo(ByVal pPaperInfo As strPaperInfo)
        PaperInfo = pPaperInfo
    End Sub

    ''' <summary>
    ''' Writes the drawing of pObj as an image for setImageInfo: the paper, or with pTrim only the
    ''' area its parts cover, drawn off screen as for printing (no grid, underlay or selection),
    ''' scaled to fit pSize and centred on white. "emf" is recorded as a metafile; the other types go
    ''' to SaveImageToFileByType, a capacity in KB (JPEG only) in its mode 0 (the first quality that
    ''' reaches it), for "jpeg" in mode 1 (that size within 0.5 %, else nothing is saved).
    ''' </summary>
    Public Function saveImage(ByVal pObj As MainCanbus, ByVal pFileName As String, ByVal pType As String, _
                              ByVal pSize As System.Drawing.Size, ByVal pCapasity As Integer, ByVal pTrim As Boolean) As Boolean
        Dim rArea As New RectangleF(0, 0, pObj.PaperInfo.iMaxWidth, pObj.PaperInfo.iMaxHeight)
        If pTrim Then
            Dim wArea() As PointF = getDefArea(pObj.Def)
            ' Trimmed only when getDefArea gives a non-empty box; otherwise the whole paper is
            ' kept.
            If wArea(1).X > wArea(0).X And wArea(1).Y > wArea(0).Y Then rArea = RectangleF.FromLTRB(wArea(0).X, wArea(0).Y, wArea(1).X, wArea(1).Y)
        End If
        ' One scale for both axes so nothing is cut: a 1000 by 500 area into 800 by 800 gives 0.8.
        Dim fZoom As Single = Math.Min(pSize.Width / rArea.Width, pSize.Height / rArea.Height)
        Dim img As Image = Nothing
        ' The window's own ZoomEtc and OffsetP are kept and put back in Finally, because
        ' drawCanbus_core reads them from pObj.
        Dim keepZoom As Single = pObj.ZoomEtc
        Dim keepOffset As PointF = pObj.OffsetP
        saveImage = False
        Try
            If pType = "emf" Then
                Dim gr As Graphics = pObj.CreateGraphics()
                ' The metafile takes the window's device context as reference, and the context is
                ' released right after.
                Dim hdc As IntPtr = gr.GetHdc()
                img = New System.Drawing.Imaging.Metafile(pFileName, hdc, New Rectangle(0, 0, pSize.Width, pSize.Height), System.Drawing.Imaging.MetafileFrameUnit.Pixel)
                gr.ReleaseHdc(hdc)
                gr.Dispose()
            Else
                img = New Bitmap(pSize.Width, pSize.Height)
            End If
            ' classGDI paints the picture white; drawCanbus_core puts canvas point p at
            ' (OffsetP + margin + p) * ZoomEtc and releases the GDI.
            Dim GDI As New classGDI(img)
            GDI.setBrush(Color.White)
            pObj.ZoomEtc = fZoom
            ' Centres the area: with pSize 800 by 800, area 1000 by 500 at (0, 0), fZoom 0.8 and
            ' margins 20, the offset is (-20, 230), so canvas point (0, 0) lands at (0, 200) and
            ' the 400-high picture sits from 200 to 600.
            pObj.OffsetP = New PointF((pSize.Width / fZoom - rArea.Width) / 2 - rArea.X - pObj.PaperInfo.iMarginLeft, _
                                      (pSize.Height / fZoom - rArea.Height) / 2 - rArea.Y - pObj.PaperInfo.iMarginTop)
            drawCanbus_core(pObj, pObj.DefNo, pObj.Def, GDI, False)
            If pType = "emf" Then
                img.Dispose()
                img = Nothing
                ' GDI+ writes the metafile when it is disposed; where it records nothing the file is
                ' empty, which is no image.
                saveImage = New System.IO.FileInfo(pFileName).Length > 0
                If Not saveImage Then System.IO.File.Delete(pFileName)
            Else
                Dim pb As New PictureBox
                pb.Image = img
                saveImage = SaveImageToFile.SaveImageLibrary.SaveImageToFileByType(IIf(pType = "jpeg", 1, 0), pb, pFileName, pType, pCapasity)
                pb.Dispose()
            End If
        Catch ex As Exception
            saveImage = False
        Finally
            ' sDrawProc is cleared however the export ends.
            sDrawProc = False
            pObj.ZoomEtc = keepZoom
            pObj.OffsetP = keepOffset
            If Not IsNothing(img) Then img.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Clamps a client X to the paper: the left edge is iMarginLeft × Zoom plus the scroll position
    ''' (negative when scrolled), the right edge (iMaxWidth + iMarginLeft) × Zoom plus it; e.g.
    ''' margin 20, width 720, zoom 1 and scroll -50 give -30 to 690.
    ''' </summary>
    Public Function setCursorPosX(ByVal pPos As Single) As Single
        '存在する座標を返却する（部品配置などで使用）
        If pPos < PaperInfo.iMarginLeft * Zoom + AutoScrollPosition.X Then
            setCursorPosX = PaperInfo.iMarginLeft * Zoom + AutoScrollPosition.X
        ElseIf pPos > (PaperInfo.iMaxWidth + PaperInfo.iMarginLeft) * Zoom + AutoScrollPosition.X Then
            setCursorPosX = (PaperInfo.iMaxWidth + PaperInfo.iMarginLeft) * Zoom + AutoScrollPosition.X
        Else
            setCursorPosX = pPos
        End If
    End Function
    ''' <summary>
    ''' Same clamp vertically, with iMarginTop and iMaxHeight.
    ''' </summary>
    Public Function setCursorPosY(ByVal pPos As Single) As Single
        '存在する座標を返却する（部品配置などで使用）
        If pPos < PaperInfo.iMarginTop * Zoom + AutoScrollPosition.Y Then
            setCursorPosY = PaperInfo.iMarginTop * Zoom + AutoScrollPosition.Y
        ElseIf pPos > (PaperInfo.iMaxHeight + PaperInfo.iMarginTop) * Zoom + AutoScrollPosition.Y Then
            setCursorPosY = (PaperInfo.iMaxHeight + PaperInfo.iMarginTop) * Zoom + AutoScrollPosition.Y
        Else
            setCursorPosY = pPos
        End If
    End Function

    ''' <summary>
    ''' With the switch on, the client X goes to Def coordinates, is snapped by OnGridPos with tGrid
    ''' 1 and comes back, so the snap follows the paper, not the screen; with it off the value is
    ''' returned unchanged.
    ''' </summary>
    Private Function onGridPosFocusX(ByVal pValue As Single, ByVal bSW As Boolean) As Single
        'Xの部品位置をGrid上に変換
        If bSW = False Then Return pValue

        Dim wPos As Single = getDefFromScrPos_X(Me, Zoom, pValue)
        Dim tGrid As Single : tGrid = 1

        wPos = OnGridPos(True, PaperInfo, wPos, tGrid)
        Return getScrPosFromDef_X(Me, Zoom, wPos)
    End Function

    ''' <summary>
    ''' Y counterpart of onGridPosFocusX.
    ''' </summary>
    Private Function onGridPosFocusY(ByVal pValue As Single, ByVal bSW As Boolean) As Single
        'Yの部品位置をGrid上に変換
        If bSW = False Then Return pValue
        Dim wPos As Single = getDefFromScrPos_Y(Me, Zoom, pValue)
        Dim tGrid As Single : tGrid = 1

        wPos = OnGridPos(True, PaperInfo, wPos, tGrid)
        Return getScrPosFromDef_Y(Me, Zoom, wPos)
    End Function

    ''' <summary>
    ''' Same test as chkPartsWind: pPos &lt; 0 means the first selected part and gives False when
    ''' more are selected; with nothing selected the armed tool code DrawParts is tested. A True
    ''' result also writes the tested code into DrawParts.
    ''' </summary>
    Public Function chkPartsRwnd(ByVal pPos As Integer) As Boolean
        '線を含む部品かチェック（True=線を含む)
        Dim wW As String
        If pPos < 0 Then
            If UBound(G_CurParts, 1) > 1 Then Return False '第１部品以外(グループ化は対象含まない)
            pPos = G_CurParts(0)
        End If
        wW = ""
        If UBound(G_CurParts, 1) = 0 Then
            wW = DrawParts
        Else
            wW = getDefType("R", Def, pPos)
        End If
        If chkPartsCategory(wW) = "WIND" Then DrawParts = wW : Return True
        Return False
    End Function

    ''' <summary>
    ''' True for codes chkPartsCategory puts in "LINE". pPos &lt; 0 tests the single selected part
    ''' (False when more are selected), or the armed tool when none is; an "SW" with at most one
    ''' child counts as "LI". On True, DrawParts is overwritten with the code.
    ''' </summary>
    Public Function chkPartsLine(ByVal pPos As Integer) As Boolean
        '線を含む部品かチェック（True=線を含む)
        Dim wW As String
        If pPos < 0 Then
            If UBound(G_CurParts, 1) > 1 Then Return False  '第１部品以外(グループ化は対象含まない)
            pPos = G_CurParts(0)
        End If
        wW = ""

        If UBound(G_CurParts, 1) = 0 Then
            wW = DrawParts
        Else
            wW = getDefType("R", Def, pPos)
            If wW = "SW" Then
                If getDefChildCount(Def, pPos) <= 1 Then wW = "LI"
            End If
        End If
        If chkPartsCategory(wW) = "LINE" Then DrawParts = wW : Return True
        Return False
    End Function

    ''' <summary>
    ''' Category "WIND" test with the same selection rules and DrawParts side effect as
    ''' chkPartsLine.
    ''' </summary>
    Public Function chkPartsWind(ByVal pPos As Integer) As Boolean
        '線を含む部品かチェック（True=線を含む)
        Dim wW As String
        If pPos < 0 Then
            If UBound(G_CurParts, 1) > 1 Then Return False  '第１部品以外(グループ化は対象含まない)
            pPos = G_CurParts(0)
        End If
        wW = ""
        If UBound(G_CurParts, 1) = 0 Then
            wW = DrawParts
        Else
            wW = getDefType("R", Def, pPos)
        End If
        If chkPartsCategory(wW) = "WIND" Then DrawParts = wW : Return True
        Return False
    End Function

    ''' <summary>
    ''' Category "POLL" test; unlike the others it reads characters 3 and 4 of Def(0) directly, so a
    ''' code shorter than four characters throws.
    ''' </summary>
    Public Function chkPartsPoll(ByVal pPos As Integer) As Boolean
        '線を含む部品かチェック（True=線を含む)
        Dim wW As String
        If pPos < 0 Then
            If UBound(G_CurParts, 1) > 1 Then Return False  '第１部品以外(グループ化は対象含まない)
            pPos = G_CurParts(0)
        End If
        wW = ""
        If UBound(G_CurParts, 1) = 0 Then
            wW = DrawParts
        Else
            wW = CStr(Def(0, pPos)).Substring(2, 2)
        End If

        If chkPartsCategory(wW) = "POLL" Then DrawParts = wW : Return True
        Return False
    End Function

    'リージョン
    Private Function getPartsRegion(ByVal pX1 As Single, _
                                    ByVal pY1 As Single, _
                                    ByVal pX2 As Single, _
                                    ByVal pY2 As Single) _
                                    As Region
        ' Hit area around a box: getRectRegion gets a width of (fGridSpan / 2 + 4) × Zoom plus 20,
        ' or on a floor plan (72 / iGridGroupCntRoom + 4) × Zoom plus 20; e.g. span 4 at zoom 1
        ' gives 26.
        Dim wSingle As Single
        Dim wRgn As Region

        wSingle = (PaperInfo.fGridSpan / 2 + 4) * (Me.Zoom)
        If PaperInfo.iType = 2 Then
            wSingle = ((72 / PaperInfo.iGridGroupCntRoom + 4) * Me.Zoom)
        End If

        wRgn = getRectRegion(pX1, pY1, pX2, pY2, wSingle + 20)
        ' A line part also gets a band along the line, Def(18) × Zoom wide (at least 4) plus 20.
        If chkPartsLine(-1) = True Then
            Dim wLineSize As Single
            wLineSize = (NVL(Def(18, G_CurParts(0)), 1) * Me.Zoom)
            If wLineSize < 4 Then wLineSize = 4
            wRgn.Union(getPolyRegion(pX1, pY1, pX2, pY2, wLineSize + 20))
        End If

        Return wRgn
    End Function

    Private Sub MainCanbus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        kModify = Me._Owner.setKeyDown(e.KeyCode)    'キーボード押下処理
    End Sub

    Private Sub MainCanbus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        kModify = Me._Owner.setKeyUp(kModify, e.KeyCode)    'キーボード開放処理
    End Sub

    Private Sub btnEntText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEntText.Click
        Me.inText.Visible = False
        Me.btnEntText.Visible = False
        ' Double quotes become single quotes before the text is stored.
        Me.inText.Text = Replace(Me.inText.Text, Chr(34), "'")

        ' The text takes the current font, size, colour and alignment defaults, with the remaining
        ' options at "0" or empty.
        TextInfo.TargetText = Me.inText.Text
        TextInfo.FontName = [global].font
        TextInfo.FontSize = fontSize
        TextInfo.FontColor = fontColor
        TextInfo.FontTate = "0"
        TextInfo.FontStyle = "0"
        TextInfo.TextAlign = CStr(CInt(textHpos))
        TextInfo.TextValign = CStr(CInt(textVpos))
        TextInfo.TextPos = "0"
        TextInfo.TextAngle = 0
        TextInfo.DbCol = ""
        TextInfo.DbFormat = ""
        TextInfo.DbColChk = ""

        ' DrawParts is "TX" only for the store call; then the tool, continuous input and cursors
        ' are reset and the window is repainted.
        DrawParts = "TX"
        setCanbusInfo(Me, "ADD", Me._Owner.mnuOnGrid.Checked)
        PrcAndo(Me._Owner, Me, "SAVE")
        DrawParts = ""
        DrawSW = False
        DrawFlg = False
        bInpRenzoku = False
        Me.Cursor = Cursors.Default
        setCursorAll(Cursors.Default)
        Me.Refresh()
    End Sub

    Private Sub MainCanbus_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop

    End Sub

    Private Sub MainCanbus_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter

    End Sub

    Private Sub MainCanbus_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragOver

    End Sub
#End Region

    ''間取図情報（オンブジェクトな設計実施時にはメソッド化）
    Public Function getCanbusWidth() As Integer
        getCanbusWidth = PaperInfo.iMaxWidth

    End Function
    Public Function getCanbusHeight() As Integer
        getCanbusHeight = PaperInfo.iMaxHeight

    End Function
    Public Function getRoomSpan() As Integer
        getRoomSpan = PaperInfo.iGridGroupCntRoom
    End Function
    Public Function getRoomDist() As Integer
        ' Returns 0 until MouseMove or setRoomDist sets the spacing.
        Return RoomDist
    End Function
    Public Sub setRoomSpan(ByVal pSpan As Integer)
        PaperInfo.iGridGroupCntRoom = pSpan

    End Sub
    Public Sub setRoomDist(ByVal pDist As Integer)
        RoomDist = pDist
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        Me._Owner.editCut()

    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Me._Owner.editCopy()
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Me._Owner.editPaste()

    End Sub

    Private Sub mnuDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        Me._Owner.editDelete()
    End Sub

    Private Sub mnuEditText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditText.Click
        Me._Owner.openDialog("Text")
    End Sub

    ''' <summary>
    ''' Each width item sets the owner's check and the open canvas's default map width; the five
    ''' items use 10, 15, 20, 25 and 30.
    ''' </summary>
    Private Sub mnuMapW0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW0.Click
        Me._Owner.setMapWidth(Me, 10)
        setDefMapWidth(chkOpenCanbus(), 10)
    End Sub
    Private Sub mnuMapW1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW1.Click
        Me._Owner.setMapWidth(Me, 15)
        setDefMapWidth(chkOpenCanbus(), 15)
    End Sub
    Private Sub mnuMapW2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW2.Click
        Me._Owner.setMapWidth(Me, 20)
        setDefMapWidth(chkOpenCanbus(), 20)
    End Sub
    Private Sub mnuMapW3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW3.Click
        Me._Owner.setMapWidth(Me, 25)
        setDefMapWidth(chkOpenCanbus(), 25)
    End Sub
    Private Sub mnuMapW4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW4.Click
        Me._Owner.setMapWidth(Me, 30)
        setDefMapWidth(chkOpenCanbus(), 30)
    End Sub
    ''' <summary>
    ''' Before the menu opens, a selected part of one of the listed types shows its own map width
    ''' Def(30) as checked, 20 when unset; with nothing selected or another type the check is left
    ''' as it is.
    ''' </summary>
    Private Sub mnuMapW_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW.Popup
        Dim wCBus As MainCanbus = chkOpenCanbus()
        If IsNothing(wCBus) = True Then Exit Sub
        If UBound(wCBus.G_CurParts, 1) <= 0 Then Exit Sub

        Dim wDefname As String
        wDefname = getDefType("R", wCBus.Def, wCBus.G_CurParts(0))
        If IsNothing(wDefname) = False Then
            If wDefname = "RD" Or _
               wDefname = "RS" Or _
               wDefname = "RZ" Or _
               wDefname = "RH" Or _
               wDefname = "JR" Or _
               wDefname = "DN" Or _
               wDefname = "MN" Or _
               wDefname = "RV" Or _
               wDefname = "TN" Or _
               wDefname = "BR" Or _
               wDefname = "ST" Then

                Dim wMapWidth As Integer
                wMapWidth = NVL(wCBus.Def(30, CInt(wCBus.G_CurParts(0))), 20)
                Me._Owner.setMapWidth(Me, wMapWidth)
            End If
        End If
    End Sub

    Private Sub mnuWallfree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallfree.Click
        Me._Owner.setWallFree()
    End Sub

    Private Sub mnuWallfreeX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallfreeX.Click
        Me._Owner.setWallFreeX()
    End Sub

    Private Sub mnuWallOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallOff.Click
        Me._Owner.setWallOff()
    End Sub

    Private Sub mnuSetPosWall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWall.Click
    End Sub

    Private Sub mnuSetPosWallOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWallOn.Click
        ' Both wall position items act only on a selection of the open canvas, and save an undo
        ' state before repainting.
        Dim wCBus As MainCanbus = chkOpenCanbus()
        If IsNothing(wCBus) = True Then Exit Sub
        If UBound(wCBus.G_CurParts, 1) <= 0 Then Exit Sub

        setPosWall(wCBus, True)
        PrcAndo(Me._Owner, wCBus, "SAVE")  '/2016/05/19
        wCBus.Refresh()
    End Sub

    Private Sub mnuSetPosWallOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWallOff.Click
        Dim wCBus As MainCanbus = chkOpenCanbus()
        If IsNothing(wCBus) = True Then Exit Sub
        If UBound(wCBus.G_CurParts, 1) <= 0 Then Exit Sub

        setPosWall(wCBus, False)
        PrcAndo(Me._Owner, wCBus, "SAVE")  '/2016/05/19
        wCBus.Refresh()
    End Sub

    Private Sub mnuDivName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDivName.Click
        divHeyaName()

    End Sub

    Private Sub mnuInsPoll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsPoll.Click
        ' These items arm a tool: DrawSW and DrawParts are set and the cursor changes, so the next
        ' left press on the canvas places the part through MouseDown and MouseUp.
        DrawSW = True
        DrawParts = "PL"
        setCursorAll(Me._Owner.drawCursor)
    End Sub

    Private Sub mnuInsWallS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsWallS.Click
        DrawSW = True
        DrawParts = "WL"
        setCursorAll(Me._Owner.drawCursor)
    End Sub

    Private Sub mnuInsWallW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsWallW.Click
        DrawSW = True
        DrawParts = "WW"
        setCursorAll(Me._Owner.drawCursor)
    End Sub

    Private Sub mnuScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScale.Click
        DrawSW = True
        DrawParts = "SC"
        setCursorAll(Me._Owner.drawCursor)
    End Sub

    Private Sub mnuHeyaMarge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHeyaMarge.Click
        '選択された部屋を結合
        setHeyaMarge(Me)

    End Sub

    Private Sub mnuM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuM2.Click
        addMenseki()
    End Sub

    Private Sub mnuWallW1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW1.Click
        ' The four wall width items act as one choice: each checks itself, unchecks the others,
        ' mirrors all four into the owner's menu and sets the open canvas's default width (W0 0,
        ' W1 10, W2 15, W3 20).
        Me.mnuWallW0.Checked = False
        Me.mnuWallW1.Checked = True
        Me.mnuWallW2.Checked = False
        Me.mnuWallW3.Checked = False

        Me._Owner.mnuWallW0.Checked = Me.mnuWallW0.Checked
        Me._Owner.mnuWallW1.Checked = Me.mnuWallW1.Checked
        Me._Owner.mnuWallW2.Checked = Me.mnuWallW2.Checked
        Me._Owner.mnuWallW3.Checked = Me.mnuWallW3.Checked
        setDefWallWidth(chkOpenCanbus(), 10)

    End Sub

    Private Sub mnuWallW2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW2.Click
        Me.mnuWallW0.Checked = False
        Me.mnuWallW1.Checked = False
        Me.mnuWallW2.Checked = True
        Me.mnuWallW3.Checked = False

        Me._Owner.mnuWallW0.Checked = Me.mnuWallW0.Checked
        Me._Owner.mnuWallW1.Checked = Me.mnuWallW1.Checked
        Me._Owner.mnuWallW2.Checked = Me.mnuWallW2.Checked
        Me._Owner.mnuWallW3.Checked = Me.mnuWallW3.Checked
        setDefWallWidth(chkOpenCanbus(), 15)

    End Sub

    Private Sub mnuWallW3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW3.Click
        Me.mnuWallW0.Checked = False
        Me.mnuWallW1.Checked = False
        Me.mnuWallW2.Checked = False
        Me.mnuWallW3.Checked = True

        Me._Owner.mnuWallW0.Checked = Me.mnuWallW0.Checked
        Me._Owner.mnuWallW1.Checked = Me.mnuWallW1.Checked
        Me._Owner.mnuWallW2.Checked = Me.mnuWallW2.Checked
        Me._Owner.mnuWallW3.Checked = Me.mnuWallW3.Checked
        setDefWallWidth(chkOpenCanbus(), 20)

    End Sub
    Private Sub mnuWallW0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW0.Click
        Me.mnuWallW0.Checked = True
        Me.mnuWallW1.Checked = False
        Me.mnuWallW2.Checked = False
        Me.mnuWallW3.Checked = False

        Me._Owner.mnuWallW0.Checked = Me.mnuWallW0.Checked
        Me._Owner.mnuWallW1.Checked = Me.mnuWallW1.Checked
        Me._Owner.mnuWallW2.Checked = Me.mnuWallW2.Checked
        Me._Owner.mnuWallW3.Checked = Me.mnuWallW3.Checked
        setDefWallWidth(chkOpenCanbus(), 0)

    End Sub

    Private Sub mnuConnDrawOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConnDrawOff.Click
        conDrawToHeya(False)

    End Sub

    Private Sub mnuConnDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConnDraw.Click
        conDrawToHeya(True)

    End Sub

    Private Sub MainCanbus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Losing focus disarms any tool and resets the cursors.
        DrawSW = False
        DrawParts = ""
        setCursorAll(Cursors.Default)
    End Sub


    Private Sub mnuColorFore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuColorFore.Click
        Me._Owner.DialogColor("F")
    End Sub

    Private Sub mnuColorBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuColorBack.Click
        Me._Owner.DialogColor("B")
    End Sub

    Private Sub mnuColorLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuColorLine.Click
        Me._Owner.DialogColor("L")
    End Sub

    Private Sub mnuEditPaint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditPaint.Click
        Me._Owner.openDialog("Hatch")
    End Sub

    Private Sub mnuEditLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditLine.Click
        Me._Owner.openDialog("Line")
    End Sub

    Private Sub mnuRound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRound.Click
        Me._Owner.openDialog("Round")
    End Sub
    Private Sub mnuGroupOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupOn.Click
        setGroup(chkOpenCanbus(), True)
    End Sub

    Private Sub mnuGroupOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGroupOff.Click
        setGroup(chkOpenCanbus(), False)     'グループの解除
    End Sub
    Private Sub mnuFixOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFixOn.Click
        setFix(chkOpenCanbus(), True)
    End Sub

    Private Sub mnuFixOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFixOff.Click
        setFix(chkOpenCanbus(), False)
    End Sub
    Private Sub mnuFront_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFront.Click
        Me._Owner.setPos(1)
    End Sub
    Private Sub mnuBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        Me._Owner.setPos(-1)
    End Sub

    Private Sub ROT_90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_90.Click
        ' Turns or mirrors the selection of the open canvas through a late-bound Object, then
        ' repaints it.
        Dim wCBus As Object = chkOpenCanbus()
        setRotatePoints(wCBus, "ROT_90")
        wCBus.refresh()
    End Sub

    Private Sub ROT_270_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_270.Click
        Dim wCBus As Object = chkOpenCanbus()
        setRotatePoints(wCBus, "ROT_270")
        wCBus.refresh()
    End Sub

    Private Sub ROT_180_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_180.Click
        Dim wCBus As Object = chkOpenCanbus()
        setRotatePoints(wCBus, "ROT_180")
        wCBus.refresh()
    End Sub

    Private Sub REV_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles REV_V.Click
        Dim wCBus As Object = chkOpenCanbus()
        setReversePoints(wCBus, "REV_V")
        wCBus.refresh()
    End Sub

    Private Sub REV_H_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles REV_H.Click
        Dim wCBus As Object = chkOpenCanbus()
        setReversePoints(wCBus, "REV_H")
        wCBus.refresh()
    End Sub

    Private Sub ROT_FREE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_FREE.Click
        ' Starts free rotation; MouseMove then shows the angle, and the next left click
        ' (setRotateFree) or a right click ends it.
        setRotateFreePoints(Me._Owner, chkOpenCanbus())
    End Sub

    Private Sub MainCanbus_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.StyleChanged

    End Sub

    Private Sub MainCanbus_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Asks for confirmation with No as the default button; answering No cancels the close, so
        ' Closed and its cleanup do not run.
        If MsgBox("保存を確認してください。よろしければ画面を閉じます。", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, "SUPERLinks Ver3.52") = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

End Class
