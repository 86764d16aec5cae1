Option Strict Off
Imports System.Data.Odbc
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports jp.co

' Drawing tools, room plans, map features, parts, pictures and the format dialogs,
' each started from the main window's palettes and menus and drawn with mouse events on the canvas.
Public Class DrawingToolsTests

    ' The canvas under test and the main window; points are given in canvas units and, on a room
    ' plan, snapped to its 12-unit grid as the program snaps the clicks.
    Private w As MainWindow
    ''' <summary>
    ''' Reassigned by NewCanvas and by the part-making tests each time a canvas opens, so the
    ''' helpers below act on the newest canvas and not the first one.
    ''' </summary>
    Private c As MainCanbus

    ''' <summary>
    ''' Converts a canvas x to the screen pixel the mouse events need, through the window's own
    ''' conversion at the canvas zoom.
    ''' </summary>
    Private Function X(ByVal v As Single) As Integer
        ' Math.Round rounds halves to even, so 100 becomes 96 (8.33 → 8), 30 becomes 24 (2.5 → 2)
        ' and 18 also becomes 24 (1.5 → 2); the tests mostly use multiples of 12, which the snap
        ' leaves unchanged.
        If c.G_CurCbus = 2 Then v = Math.Round(v / 12) * 12
        Return CInt(w.getScrPosFromDef_X(c, c.Zoom, v))
    End Function

    ''' <summary>
    ''' The vertical counterpart of X, with the same grid snap on a room plan.
    ''' </summary>
    Private Function Y(ByVal v As Single) As Integer
        If c.G_CurCbus = 2 Then v = Math.Round(v / 12) * 12
        Return CInt(w.getScrPosFromDef_Y(c, c.Zoom, v))
    End Function

    ''' <summary>
    ''' what is "Down", "Move" or "Up", and the handler name passed to Modal.Raise is built from it;
    ''' each event is a single left-button press at the converted screen point.
    ''' </summary>
    Private Sub Mouse(ByVal what As String, ByVal px As Single, ByVal py As Single)
        Modal.Raise(c, "OnMouse" & what, New MouseEventArgs(MouseButtons.Left, 1, X(px), Y(py), 0))
    End Sub

    Private Sub Click(ByVal px As Single, ByVal py As Single)
        ' Down and up at the same point with no move between, so a tool takes it as a pick or a
        ' placement and not as a drag.
        Mouse("Down", px, py) : Mouse("Up", px, py)
    End Sub

    Private Sub Drag(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        ' A single move straight to the end point stands for the whole drag; no intermediate
        ' positions are sent.
        Mouse("Down", x1, y1) : Mouse("Move", x2, y2) : Mouse("Up", x2, y2)
    End Sub

    ' A polyline: one click per vertex, ended by a double click.
    Private Sub Poly(ByVal ParamArray pts() As Single)
        ' pts holds x, y pairs, so Poly(396, 96, 600, 96, 600, 300) gives three clicks, at (396,
        ' 96), (600, 96) and (600, 300).
        For i = 0 To pts.Length - 1 Step 2
            Click(pts(i), pts(i + 1))
        Next
        ' The double click carries no position, so it only ends the shape begun by the clicks.
        Modal.Raise(c, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ' The part types of the canvas in table order, spaces shown as "_".
    Private Function Types() As String
        ' Def is indexed by field, then row. Field 0 holds the type: top-level parts carry two
        ' leading spaces (shown as "__SZ"), and the rows that follow them, such as XYHD, carry
        ' none.
        Dim l As New List(Of String)
        ' The last column of Def is not read and empty type cells are skipped, so the string lists
        ' only filled rows.
        For i = 0 To UBound(c.Def, 2) - 1
            If c.Def(0, i) IsNot Nothing Then l.Add(CStr(c.Def(0, i)).Replace(" ", "_"))
        Next
        Return String.Join(" ", l)
    End Function

    ' The last head row of type pType.
    Private Function Last(ByVal pType As String) As Integer
        ' Scanning downward returns the newest row of that type. Only top-level rows match,
        ' because of the two-space prefix, and -1 comes back when there is none.
        For i = UBound(c.Def, 2) - 1 To 0 Step -1
            If CStr(c.Def(0, i)) = "  " & pType Then Return i
        Next
        Return -1
    End Function

    Private Function Selected() As Integer()
        ' Each element of G_CurParts except the final one is read as a selected row number.
        Return c.G_CurParts.Take(UBound(c.G_CurParts)).Select(Function(o) CInt(o)).ToArray()
    End Function

    ''' <summary>
    ''' item picks the menu entry from the window, which does not exist until the next line, hence a
    ''' function and not a menu item.
    ''' </summary>
    Private Sub Start(ByVal item As Func(Of MainWindow, MenuItem))
        w = New MainWindow
        w.Show()
        ' Lets the shown window handle its pending messages before the first menu click.
        Application.DoEvents()
        NewCanvas(item(w))
    End Sub

    ' File→新規作成: a room plan answers the grid dialog, a flyer opens blank from the template chooser.
    Private Sub NewCanvas(ByVal item As MenuItem)
        ' The callback answers whichever dialog the new-canvas command opens: the grid dialog is
        ' accepted as it stands, and the template chooser is set to blank and opened.
        Modal.Answering(Sub() item.PerformClick(),
                        Sub(f)
                            If TypeOf f Is setGrid Then CType(f, setGrid).btnOk.PerformClick()
                            If TypeOf f Is dlgOpen Then CType(f, dlgOpen).selOff.Checked = True : CType(f, dlgOpen).btnOpen.PerformClick()
                        End Sub)
        ' Pending messages run before the open canvas is fetched, so chkOpenCanbus returns the one
        ' just made.
        Application.DoEvents()
        c = CType(w.chkOpenCanbus(), MainCanbus)
    End Sub

    Private Sub Finish()
        ' Closing may ask questions, such as whether to save; each one is answered through
        ' Modal.Yes.
        Modal.Answering(Sub() w.Close(), AddressOf Modal.Yes)
        ' These flags live in [global], outside the window. Without this reset, a tool left armed
        ' in one test would carry over into the next.
        [global].DrawSW = False : [global].DrawParts = ""
    End Sub

    Private Function PartsPicture() As PictureBox
        ' The picture of the first part in the palette panel; First throws if the panel holds
        ' none.
        Return w.pnlParts.Controls.OfType(Of PictureBox)().First()
    End Function

    ' Text, rectangle, line, circle, arc, window, compass and zigzag from the menus and palette.
    <Fact>
    Public Sub DrawsShapesAndText()
        Start(Function(m) m.mnuNewRoom)
        Try
            w.mnuDrawText.PerformClick()
            ' With the text tool, a click opens the inline text box instead of drawing a part.
            Click(96, 96)
            Assert.True(c.inText.Visible)
            c.inText.Text = "玄関"
            ' Entering the text closes the box and adds a TX row holding it.
            c.btnEntText.PerformClick()
            ' selBase1 opens the basic palette, whose buttons selBase1_1, _2 and _6 are used
            ' below.
            w.selBase1.PerformClick()
            w.selBase1_1.PerformClick() : Drag(96, 204, 204, 264)
            w.selBase1_2.PerformClick() : Drag(96, 300, 204, 300)
            w.mnuDrawCircle.PerformClick() : Drag(300, 204, 360, 264)
            w.mnuDrawPai.PerformClick() : Drag(396, 204, 456, 264)
            w.selBase1_6.PerformClick() : Drag(504, 204, 600, 204)
            w.mnuDrawHoi.PerformClick() : Click(696, 204)
            w.mnuDrawZigzag.PerformClick() : Poly(96, 396, 204, 396, 204, 504)
            ' Row 0 is the canvas's SZ row. The compass adds an MKCI row under its MK, and the
            ' three-vertex zigzag adds two ZGHD rows under its ZG.
            Assert.Equal("__SZ __TX __RC __LI __CI __CR __WD __MK MKCI __ZG ZGHD ZGHD", Types())
            ' Row 1 is the text, the first part after SZ; its words sit in field 36.
            Assert.Equal("玄関", c.Def(36, 1))
            ' Row 2, the rectangle, keeps the drag's start and end points in fields 3 to 6. All
            ' four values are multiples of 12 (8, 17, 17 and 22 × 12), so the grid snap did not
            ' move them.
            Assert.Equal(New Single() {96, 204, 204, 264}, {c.Def(3, 2), c.Def(4, 2), c.Def(5, 2), c.Def(6, 2)})
        Finally
            Finish()
        End Try
    End Sub

    ' Rooms (rectangle, polygon, land, round), stairs, walls, pillar, wall opening and dimension line.
    <Fact>
    Public Sub DrawsRoomPlanStructure()
        Start(Function(m) m.mnuNewRoom)
        Try
            ' selTop0 opens the room palette, whose buttons _1 to _5 each start a different shape.
            w.selTop0.PerformClick()
            w.selTop0_1.PerformClick() : Drag(96, 96, 300, 300)
            ' A polygon room made from three clicks and closed by the double click.
            w.selTop0_2.PerformClick() : Poly(396, 96, 600, 96, 600, 300)
            w.selTop0_3.PerformClick() : Poly(696, 96, 900, 96, 900, 300)
            ' Field 28 of the newest XY row, the one drawn with selTop0_3, is 1.
            Assert.Equal(1, c.Def(28, Last("XY")))
            w.selTop0_4.PerformClick() : Poly(96, 396, 204, 396, 204, 504)
            w.selTop0_5.PerformClick() : Drag(300, 396, 396, 492)
            ' Two walls are drawn with different menu entries and become WL and WW rows.
            w.mnuInsWallS.PerformClick() : Drag(96, 600, 396, 600)
            w.mnuInsWallW.PerformClick() : Drag(96, 696, 396, 696)
            ' The pillar comes from a 12 by 12 drag, one grid cell.
            w.mnuInsPoll.PerformClick() : Drag(504, 600, 516, 612)
            ' The opening is placed by a click on the wall drawn at y 600, 48 units from the
            ' wall's start.
            w.mnuCutWall.PerformClick() : Click(144, 600)
            w.munScale.PerformClick() : Drag(96, 804, 396, 804)
            ' The rectangle room leaves four XYHD rows and an XYTX. Each three-click polygon
            ' leaves three XYHD rows and an XYTX. The opening appears as a TG row with a TGLI row.
            Assert.Equal("__SZ __XY XYHD XYHD XYHD XYHD XYTX __XY XYHD XYHD XYHD XYTX __XY XYHD XYHD XYHD XYTX " &
                         "__SW SWHD SWHD __RW __WL __WW __PL __TG TGLI __SC", Types())
            ' The dimension line's field 36, multiplied by 72 and divided by getRoomDist, gives
            ' back the 300-unit drag length (396 − 96).
            Assert.Equal("300.0", Format(CSng(c.Def(36, Last("SC"))) * 72 / c.getRoomDist(), "0.0"))
        Finally
            Finish()
        End Try
    End Sub

    ' A wall's thickness from the menu, then a free thickness through selSize, then undone.
    <Fact>
    Public Sub SetsWallThickness()
        Start(Function(m) m.mnuNewRoom)
        Try
            w.mnuInsWallS.PerformClick() : Drag(96, 300, 396, 300)
            ' A click at the wall's midpoint (204, 300) selects the wall alone.
            Click(204, 300)
            Dim wall = Last("WL")
            Assert.Equal({wall}, Selected())
            ' mnuWallW2 gives the selected wall a thickness of 15 in field 33.
            w.mnuWallW2.PerformClick()
            Assert.Equal(15, CInt(c.Def(33, wall)))
            ' The free-size dialog, accepted with its defaults, stores a non-zero value in field
            ' 47.
            Modal.Answering(Sub() w.mnuWallfree.PerformClick(), Sub(f) CType(f, selSize).btnOk.PerformClick())
            Assert.NotEqual(0, CInt(c.Def(47, wall)))
            ' Clearing the free thickness sets field 47 back to 0.
            w.mnuWallfreeX.PerformClick()
            Assert.Equal(0, CInt(c.Def(47, wall)))
        Finally
            Finish()
        End Try
    End Sub

    ' Two rooms merged into one, the name parted from the room, the area label, name display.
    <Fact>
    Public Sub RoomOperations()
        Start(Function(m) m.mnuNewRoom)
        Try
            w.selTop0.PerformClick()
            ' A 144 by 144 room, 12 grid cells on each side.
            w.selTop0_1.PerformClick() : Drag(96, 96, 240, 240)
            ' A double click on the room, chosen by a frame, opens the text dialog for its name.
            Dim texts As Integer = 0
            ' A frame started in empty space and drawn around the whole room selects it.
            Drag(60, 60, 260, 260)
            ' Each setTextInfo form is counted and closed without saving, and any other form is
            ' answered Yes; the colon puts both of the first two statements in the Then branch.
            Modal.Answering(Sub() Modal.Raise(c, "OnDoubleClick", EventArgs.Empty), Sub(f) If TypeOf f Is setTextInfo Then texts += 1 : f.Close() Else Modal.Yes(f))
            Assert.Equal(1, texts)
            ' A second room that shares the edge x = 240 with the first.
            w.selTop0_1.PerformClick() : Drag(240, 96, 384, 240)
            ' The wider frame takes in both rooms, so two rows are selected.
            Drag(60, 60, 420, 280)
            Assert.Equal(2, Selected().Length)
            ' The merge asks for the room kind, which is accepted as offered; other prompts are
            ' answered Yes.
            Modal.Answering(Sub() w.mnuHeyaMarge.PerformClick(), Sub(f) If TypeOf f Is selRoomKind Then CType(f, selRoomKind).btnOk.PerformClick() Else Modal.Yes(f))
            ' The two rooms become one XY outline with eight XYHD rows and no XYTX row.
            Assert.Equal("__SZ __XY XYHD XYHD XYHD XYHD XYHD XYHD XYHD XYHD __TX", Types())
            Drag(60, 60, 420, 280)
            ' With the merged room selected again, mnuM2 adds an area label. It is the last row
            ' that Types reads, and its text ends in the unit 坪.
            w.mnuM2.PerformClick()
            Assert.EndsWith("坪", CStr(c.Def(36, UBound(c.Def, 2) - 1)))
            w.mnuDspName.PerformClick()
            ' The name display switch is held in field 10 of row 0, which ends up False.
            Assert.False(CBool(c.Def(10, 0)))
        Finally
            Finish()
        End Try
    End Sub

    ' A room, a fitting (through the picker selTg), equipment and a mark from the palettes.
    <Fact>
    Public Sub InsertsLibraryParts()
        Start(Function(m) m.mnuNewRoom)
        Try
            ' Choosing a library room arms DrawParts with XY, so the next click places the room.
            w.selTop1.PerformClick() : w.selTop1_1.PerformClick()
            Assert.Equal("XY", [global].DrawParts)
            Click(144, 144)
            w.selTop2.PerformClick() : w.selTop2_2.PerformClick()
            ' The fitting picker is a separate form; the newest open selTg is the one just shown.
            Dim picker = Application.OpenForms.OfType(Of selTg)().Last()
            ' Its placing buttons are named by number; clicking "2" stores placing 2 in TGNo.
            Modal.Raise(picker.Controls("2"), "OnClick", EventArgs.Empty)
            Assert.Equal(2, [global].TGNo)
            Click(600, 300)
            ' Closing the picker after placing leaves the fitting on the canvas.
            picker.btnClose.PerformClick()
            w.selTop3.PerformClick() : w.selTop3_1.PerformClick()
            ' The equipment is chosen by clicking the palette's part picture and placed by the
            ' click below.
            Modal.Raise(PartsPicture(), "OnClick", EventArgs.Empty)
            Click(696, 600)
            w.selBase2.PerformClick() : w.selBase2_1.PerformClick()
            ' The mark is the first entry of the parts list.
            w.lstParts.SelectedIndex = 0
            Click(804, 696)
            ' Each library part keeps its rows: the room its four XYHD rows and an XYTX, the
            ' fitting a TGLI, the equipment two JSRC rows, and the mark an MKCI.
            Assert.Equal("__SZ __XY XYHD XYHD XYHD XYHD XYTX __TG TGLI __JS JSRC JSRC __MK MKCI", Types())
            ' The fitting stands turned a quarter, from the click down to the left.
            Dim tg = Last("TG")
            ' The fitting was placed by a click at (600, 300), and field 3 keeps the click's x.
            Assert.Equal(600.0F, CSng(c.Def(3, tg)))
            Assert.True(CSng(c.Def(52, tg)) < 600 And CSng(c.Def(53, tg)) > 300)
        Finally
            Finish()
        End Try
    End Sub

    ' The area-map features from the map palette, the rotary and a road width.
    <Fact>
    Public Sub DrawsMapFeatures()
        ' mnuNewMap opens an area map instead of a room plan.
        Start(Function(m) m.mnuNewMap)
        Try
            ' Map buttons are looked up by name in GrpInsMap; selMap_1 makes an RD row.
            CType(w.GrpInsMap.Controls("selMap_1"), Button).PerformClick()
            Drag(100, 50, 400, 50)
            ' mnuMapW3 sets the width in field 30 of the newest road to 25.
            w.mnuMapW3.PerformClick()
            Assert.Equal(25, CInt(c.Def(30, Last("RD"))))
            Dim py = 100
            For Each b In {"selMap_1", "selMap_2", "selMap_4", "selMap_5", "selMap_6", "selMap_7", "selMap_8", "selMap_9", "selMap_10", "selMap_11"}
                CType(w.GrpInsMap.Controls(b), Button).PerformClick()
                Drag(100, py, 400, py)
                py += 50
            Next
            ' selMap_3 takes three clicks and leaves an RS row with two RSHD rows.
            CType(w.GrpInsMap.Controls("selMap_3"), Button).PerformClick()
            Poly(500, 100, 600, 100, 600, 200)
            ' The rotary is a drag and leaves an RT row, the same type that selMap_11 leaves.
            w.mnuMapRotary.PerformClick() : Drag(700, 100, 800, 200)
            Assert.Equal("__SZ __RD __RD __RH __JR __DN __MN __ST __TN __BR __RV __RT __RS RSHD RSHD __RT", Types())
        Finally
            Finish()
        End Try
    End Sub

    ' A large picture and a room plan inserted into a flyer; the picture is kept as a smaller
    ' JPEG under Temp. The plan reaches below the paper (y 900 of 780), so a short drag fits it
    ' to the corner corrected onto the paper, less 288, rather than moving it whole.
    <Fact>
    Public Sub InsertsPictureAndPlanIntoFlyer()
        ' Both files are made in the test's own folder and are removed in Finally.
        Dim pic = Modal.InOwnFolder("large.png")
        Dim plan = Modal.InOwnFolder("plan.rom")
        Start(Function(m) m.mnuNewRoom)
        ' The bitmap exceeds the import limits by 200 across and 100 down, so importing it must
        ' shrink it.
        Using b As New Bitmap([global].ImageImportX + 200, [global].ImageImportY + 100)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Try
            ' A 288 by 300 room from (144, 600) to (432, 900).
            w.selTop0.PerformClick() : w.selTop0_1.PerformClick() : Drag(144, 600, 432, 900)
            ' The plan is written to plan.rom so the flyer can import it.
            w.saveDefFile(c, c.DefNo, c.Def, plan)
            ' The flyer, asserted next to have G_CurCbus 1, gets no 12-unit snap in X and Y.
            NewCanvas(w.mnuNewZumen)
            Assert.Equal(1, c.G_CurCbus)
            ' The file chooser opened by the insert command is answered with the large picture;
            ' the drag below sets where it goes.
            Modal.Answering(Sub() w.mnuInsPic.PerformClick(), Sub(f) Modal.ChooseFile(f, pic))
            Drag(100, 100, 400, 300)
            Modal.Answering(Sub() w.mnuInsRoom.PerformClick(), Sub(f) Modal.ChooseFile(f, plan))
            Drag(500, 100, 800, 300)
            ' The imported plan brings its room rows in after the RM row.
            Assert.Equal("__SZ __PI __RM __XY XYHD XYHD XYHD XYHD XYTX", Types())
            Modal.Answering(Sub() w.mnuInsRoom.PerformClick(), Sub(f) Modal.ChooseFile(f, plan))
            ' This drag is only 30 by 30, far smaller than the plan.
            Drag(500, 350, 530, 380)
            ' Field 3 of the newest RM row equals the x at which the room was drawn in the saved
            ' plan.
            Assert.Equal({144.0F, 499.5F}, {CSng(c.Def(3, Last("RM"))), CSng(c.Def(5, Last("RM")))})
            ' Row 1 is the picture; field 30 holds the path of the file it now uses.
            Dim tmp = CStr(c.Def(30, 1))
            Assert.Equal(Path.Combine([global].RootPath, "Temp"), Path.GetDirectoryName(tmp))
            Using img = Image.FromFile(tmp)
                ' The copy under Temp is exactly ImageImportX by ImageImportY, although the source
                ' exceeded those limits by different amounts in each direction.
                Assert.Equal(New Size([global].ImageImportX, [global].ImageImportY), img.Size)
            End Using
            ' ImagePath takes the folder of the picture chosen last.
            Assert.Equal(Path.GetDirectoryName(pic), [global].ImagePath)
        Finally
            Finish()
            File.Delete(pic) : File.Delete(plan)
        End Try
    End Sub

    ' An underlay picture chosen through selUnderPic, placed by a drag, then deleted; the
    ' plan's silhouette is refused while the plan has no parts, then made of a room under Temp.
    <Fact>
    Public Sub InsertsAndDeletesUnderlay()
        Dim pic = Modal.InOwnFolder("under.png")
        Using b As New Bitmap(400, 300)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Start(Function(m) m.mnuNewRoom)
        Try
            ' mnuInsSitae first asks for the kind of underlay; choosing selFile brings up the file
            ' chooser, which is given the picture.
            Modal.Answering(Sub() w.mnuInsSitae.PerformClick(),
                            Sub(f)
                                If TypeOf f Is selUnderPic Then
                                    CType(f, selUnderPic).selFile.Checked = True
                                    CType(f, selUnderPic).btnOk.PerformClick()
                                Else
                                    Modal.ChooseFile(f, pic)
                                End If
                            End Sub)
            ' After the chooser closes, the tool is armed with UP and waits for the drag.
            Assert.Equal("UP", [global].DrawParts)
            Drag(96, 96, 504, 396)
            Assert.Equal("__SZ __UP", Types())
            ' A chosen file is referenced where it lies, unlike the silhouette below, whose file
            ' is written under Temp.
            Assert.Equal(pic, c.Def(30, 1))
            Assert.True(c.bUnderSW)
            ' mnuEdtSitae removes the underlay row and clears bUnderSW.
            w.mnuEdtSitae.PerformClick()
            Assert.Equal("__SZ", Types())
            Assert.False(c.bUnderSW)
            Dim message As String = Nothing
            ' Used for both attempts: it picks the silhouette kind, then records and answers any
            ' message that follows.
            Dim silhouette = Sub(f As Form)
                                 If TypeOf f Is selUnderPic Then
                                     CType(f, selUnderPic).selRoom.Checked = True
                                     CType(f, selUnderPic).btnOk.PerformClick()
                                 Else
                                     message = Modal.MessageText(f)
                                     Modal.Yes(f)
                                 End If
                             End Sub
            ' Only the SZ row is present, so the silhouette is refused with a message.
            Modal.Answering(Sub() w.mnuInsSitae.PerformClick(), silhouette)
            Assert.Equal("シルエットにする部品がありません。", message)
            ' A rectangle gives the silhouette a part to be made from.
            w.mnuDrawRect.PerformClick() : Drag(96, 96, 204, 204)
            Modal.Answering(Sub() w.mnuInsSitae.PerformClick(), silhouette)
            ' The UP row is appended after the rectangle.
            Assert.Equal("__SZ __RC __UP", Types())
            Assert.Equal(Path.Combine([global].RootPath, "Temp"), Path.GetDirectoryName(c.Def(30, Last("UP"))))
            Assert.True(File.Exists(c.Def(30, Last("UP"))))
        Finally
            Finish()
            File.Delete(pic)
        End Try
    End Sub

    ' A rectangle turned, mirrored and sent back; two parts grouped and fixed.
    <Fact>
    Public Sub RotatesGroupsAndFixesParts()
        Start(Function(m) m.mnuNewRoom)
        Try
            ' The rectangle becomes row 1 and the circle becomes row 2.
            w.mnuDrawRect.PerformClick() : Drag(96, 204, 204, 264)
            w.mnuDrawCircle.PerformClick() : Drag(300, 204, 360, 264)
            ' (144, 240) lies inside the rectangle (96–204 by 204–264) and outside the circle.
            Click(144, 240)
            Assert.Equal({1}, Selected())
            w.ROT_90.PerformClick()
            ' Field 16 holds the turn in degrees.
            Assert.Equal(90, CInt(c.Def(16, 1)))
            w.REV_H.PerformClick()
            ' (336, 240) lies inside the circle's box (300–360), so this click selects row 2 in
            ' place of row 1.
            Click(336, 240)
            w.mnuBack.PerformClick()
            ' DefNo lists the rows in drawing order; sending the circle back puts its number 2
            ' ahead of 1.
            Assert.True(Array.IndexOf(c.DefNo, 2) < Array.IndexOf(c.DefNo, 1))
            ' The frame from (60, 150) to (400, 300) takes in both parts.
            Drag(60, 150, 400, 300)
            Assert.Equal(2, Selected().Length)
            w.mnuGroupOn.PerformClick()
            ' Grouping gives both rows the same value in field 43.
            Assert.Equal(c.Def(43, 1), c.Def(43, 2))
            w.mnuFixOn.PerformClick()
            ' Fixing sets field 15 to 1 on each selected row.
            Assert.Equal(1, CInt(c.Def(15, 1)))
            Assert.Equal(1, CInt(c.Def(15, 2)))
        Finally
            Finish()
        End Try
    End Sub

    ' Line, colour, corner, fill (a texture from images\模様) and text dialogs on selected parts; the
    ' text dialog's station picker fills the text.
    <Fact>
    Public Sub FormatsSelectedParts()
        Start(Function(m) m.mnuNewRoom)
        ' A separate connection to the program's database seeds a test line and a test station; it
        ' is opened before Try and closed in Finally.
        Dim db As New OdbcConnection([global].dbConnSring)
        db.Open()
        ' ODBC binds ? markers by position, so the values are added in the order of their markers;
        ' the parameter names play no part.
        Dim run = Sub(sql As String, ps As String())
                      Using cmd As New OdbcCommand(sql, db)
                          For Each p In ps
                              cmd.Parameters.AddWithValue("p", p)
                          Next
                          cmd.ExecuteNonQuery()
                      End Using
                  End Sub
        ' Rows left by an earlier run are removed first, stations before their line, so the
        ' inserts start with no rows for this 沿線ＩＤ.
        run("DELETE FROM T_駅マスタ WHERE 沿線ＩＤ = ?", {"9901"})
        run("DELETE FROM T_沿線マスタ WHERE 沿線ＩＤ = ?", {"9901"})
        run("INSERT INTO T_沿線マスタ (沿線ＩＤ, 沿線名, 都道府県ＩＤ１) VALUES (?, ?, ?)", {"9901", "試験線", "01"})
        run("INSERT INTO T_駅マスタ (沿線ＩＤ, 駅ＩＤ, 駅名) VALUES (?, ?, ?)", {"9901", "001", "試験駅"})
        Try
            w.mnuDrawRect.PerformClick() : Drag(96, 204, 204, 264)
            Click(144, 240)
            ' The line dialog is set to width choice 5 and kind 2.
            Modal.Answering(Sub() w.mnuEditLine.PerformClick(), Sub(f)
                                                                          CType(f, setLineInfo).selWidth5.Checked = True
                                                                          CType(f, setLineInfo).selKind2.Checked = True
                                                                          CType(f, setLineInfo).btnOk.PerformClick()
                                                                      End Sub)
            ' Width choice 5 is stored as 7 in field 18, and the kind is stored as "2110" in field
            ' 17.
            Assert.Equal(7, CInt(c.Def(18, 1)))
            Assert.Equal("2110", c.Def(17, 1))
            Modal.Answering(Sub() w.mnuColorLine.PerformClick(), Sub(f) Modal.ChooseColor(f, Color.Red))
            ' Red is stored as its three colour components in fields 22 to 24.
            Assert.Equal({255, 0, 0}, {CInt(c.Def(22, 1)), CInt(c.Def(23, 1)), CInt(c.Def(24, 1))})
            Modal.Answering(Sub() w.mnuRound.PerformClick(), Sub(f)
                                                                      ' rAll sets all four corners at once, so fields 37
                                                                      ' to 40 each read 10.
                                                                      CType(f, setRoundInfo).rAll.Value = 10
                                                                      CType(f, setRoundInfo).btnOk.PerformClick()
                                                                  End Sub)
            Assert.Equal({10, 10, 10, 10}, {CInt(c.Def(37, 1)), CInt(c.Def(38, 1)), CInt(c.Def(39, 1)), CInt(c.Def(40, 1))})
            Modal.Answering(Sub() w.mnuEditPaint.PerformClick(),
                            Sub(f)
                                Dim h = CType(f, setHatch)
                                h.selTexture.Checked = True
                                ' The first leaf three levels down in the texture tree.
                                h.TreeTexture.SelectedNode = h.TreeTexture.Nodes(0).Nodes(0).Nodes(0)
                                h.btnOk.PerformClick()
                            End Sub)
            ' Field 42 reads "2", and field 58 holds the texture's path relative to its image
            ' folder.
            Assert.Equal("2", c.Def(42, 1))
            Assert.Equal("無地\無地.png", c.Def(58, 1))
            w.mnuDrawText.PerformClick() : Click(300, 300)
            c.inText.Text = "駅" : c.btnEntText.PerformClick()
            ' A click in the middle of the text selects it.
            Dim tx = CInt(w.getScrPosFromDef_X(c, c.Zoom, (CSng(c.Def(3, 2)) + CSng(c.Def(5, 2))) / 2))
            Dim ty = CInt(w.getScrPosFromDef_Y(c, c.Zoom, (CSng(c.Def(4, 2)) + CSng(c.Def(6, 2))) / 2))
            Modal.Raise(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, tx, ty, 0))
            Modal.Raise(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, tx, ty, 0))
            Assert.Equal({2}, Selected())
            Modal.Answering(Sub() w.mnuEditText.PerformClick(),
                            Sub(f)
                                ' Only setTextInfo is answered: its text is set directly and then
                                ' saved.
                                If TypeOf f Is setTextInfo Then
                                    CType(f, setTextInfo).TargetText.Text = "試験駅"
                                    CType(f, setTextInfo).btnSave.PerformClick()
                                End If
                            End Sub)
            Assert.Equal("試験駅", c.Def(36, 2))
        Finally
            Finish()
            ' The seeded rows are removed even when an assertion has failed.
            run("DELETE FROM T_駅マスタ WHERE 沿線ＩＤ = ?", {"9901"})
            run("DELETE FROM T_沿線マスタ WHERE 沿線ＩＤ = ?", {"9901"})
            db.Close()
        End Try
    End Sub

    ' An own fitting made from the template parts\建具.prt, saved as .prt under Data\建具 and
    ' then offered by the palette's own-parts button.
    <Fact>
    Public Sub MakesOwnPart()
        ' No canvas is opened here, because the part-making dialog creates its own.
        w = New MainWindow
        w.Show()
        ' The Data folder beside RootPath's parent, under which own fittings are kept.
        Dim own = Path.Combine(Path.GetDirectoryName([global].RootPath), "Data", "建具", "試験戸.prt")
        Try
            ' BtnTG starts a fitting from the template: a canvas with G_CurCbus 4 that holds a TG
            ' row and an LI row.
            Modal.Answering(Sub() w.mnuCreParts.PerformClick(), Sub(f) CType(f, selMakeParts).BtnTG.PerformClick())
            c = CType(w.chkOpenCanbus(), MainCanbus)
            Assert.Equal(4, c.G_CurCbus)
            Assert.Equal("__TG __LI", Types())
            w.mnuDrawLine.PerformClick()
            ' The drag retraces the template part's own bounds from row 0; the grid snap does not
            ' apply on this canvas.
            Drag(CSng(c.Def(3, 0)), CSng(c.Def(4, 0)), CSng(c.Def(5, 0)), CSng(c.Def(6, 0)))
            ' The save dialog is recognised by its type name and given the target path; other
            ' prompts are answered Yes.
            Modal.Answering(Sub() w.mnuSaveAs.PerformClick(), Sub(f) If f.GetType().Name = "DialogForm" Then Modal.ChooseFile(f, own) Else Modal.Yes(f))
            Assert.True(File.Exists(own))
            NewCanvas(w.mnuNewRoom)
            w.selTop2.PerformClick() : w.selTop2_8.PerformClick()
            ' The own-parts button lists the saved file by its name without the extension, and
            ' lists nothing else.
            Assert.Equal({"試験戸"}, w.lstParts.Items.Cast(Of String)().ToArray())
        Finally
            Finish()
            File.Delete(own)
        End Try
    End Sub

    ' The fitting picker's placings: a quarter turn swaps the part's width and height, which
    ' selectFile hands to the canvas as the size of the part being placed.
    <Fact>
    Public Sub FittingPickerTurnsThePartsSize()
        Start(Function(m) m.mnuNewRoom)
        Try
            w.selTop2.PerformClick() : w.selTop2_2.PerformClick()
            Dim picker = Application.OpenForms.OfType(Of selTg)().Last()
            ' Each placing button's Tag is read as two five-character halves; placing 0 starts
            ' with 00072.
            Dim size0 = CStr(picker.Controls("0").Tag)
            Assert.Equal("00072", size0.Substring(0, 5))
            ' Placing 2 carries the same two halves in swapped order.
            Assert.Equal(size0.Substring(5, 5) & size0.Substring(0, 5), picker.Controls("2").Tag)
            Modal.Raise(picker.Controls("2"), "OnClick", EventArgs.Empty)
            ' After placing 2 is clicked, sFileWidthX takes the second half of placing 0's Tag and
            ' sFileWidthY takes 72.
            Assert.Equal({CSng(size0.Substring(5, 5)), 72.0F}, {[global].sFileWidthX, [global].sFileWidthY})
            picker.btnClose.PerformClick()
            ' Closing the picker before any click on the canvas leaves the draw switch off.
            Assert.False([global].DrawSW)
        Finally
            Finish()
        End Try
    End Sub

    ' On the part-making canvas a second library part is refused.
    <Fact>
    Public Sub PartCanvasTakesOneLibraryPart()
        w = New MainWindow
        w.Show()
        Try
            ' BtnJs starts an equipment part, whose canvas holds a JS row with its RC row.
            Modal.Answering(Sub() w.mnuCreParts.PerformClick(), Sub(f) CType(f, selMakeParts).BtnJs.PerformClick())
            c = CType(w.chkOpenCanbus(), MainCanbus)
            Dim message As String = Nothing
            ' A library room is then armed and dragged onto the canvas, which this canvas refuses.
            w.selTop0.PerformClick() : w.selTop0_1.PerformClick()
            Modal.Answering(Sub() Drag(200, 200, 300, 300), Sub(f)
                                                             message = Modal.MessageText(f)
                                                             Modal.Yes(f)
                                                         End Sub)
            Assert.Equal("既に部品を挿入しています", message)
            ' The refusal leaves the canvas as it was.
            Assert.Equal("__JS __RC", Types())
        Finally
            Finish()
        End Try
    End Sub

    ' A line cannot be turned: the rotation is refused with the code's message.
    <Fact>
    Public Sub LineIsNotRotated()
        Start(Function(m) m.mnuNewRoom)
        Try
            w.mnuDrawLine.PerformClick() : Drag(96, 300, 204, 300)
            ' A click at the line's midpoint selects it.
            Click(144, 300)
            Dim message As String = Nothing
            Modal.Answering(Sub() w.ROT_90.PerformClick(), Sub(f)
                                                             message = Modal.MessageText(f)
                                                             Modal.Yes(f)
                                                         End Sub)
            Assert.Equal("選択している部品は回転できません", message)
            ' The refused turn leaves the line's end points as they were drawn.
            Assert.Equal({96.0F, 300.0F, 204.0F, 300.0F}, {CSng(c.Def(3, 1)), CSng(c.Def(4, 1)), CSng(c.Def(5, 1)), CSng(c.Def(6, 1))})
        Finally
            Finish()
        End Try
    End Sub
End Class
