Option Strict Off
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports jp.co
Imports jp.co.act.common

' Drawings from the main window: new, open, save, close; the mouse, edit, undo, zoom and grid on the canvas.
Public Class DrawingTests

    ' tests/JpcoTests/Drawings/plan.rom, saved by the program: a room (XY head, four XYHD walls, its XYTX name) at
    ' (384,552)-(552,684), a line from (636,552) to (804,552), the text テスト文字 at (636,708) and a 150x100 red
    ' picture embedded in the file, in that order.
    Private Shared ReadOnly Plan As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Drawings", "plan.rom")
    Private Shared ReadOnly PlanTypes() As String = {"  SZ", "  XY", "XYHD", "XYHD", "XYHD", "XYHD", "XYTX", "  LI", "  TX", "  PI"}
    Private Const ROOM As Integer = 1, LINE As Integer = 7, TEXT As Integer = 8, PICTURE As Integer = 9

    ' A copy of the plan in a folder of its own.
    Private Shared Function CopyOfPlan() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "jpco-drawing-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Plan, Path.Combine(dir, "plan.rom"))
        Return Path.Combine(dir, "plan.rom")
    End Function

    Private Shared Function IsMsgBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ' Mono's file dialogs (OpenFileDialog, SaveFileDialog) show this form.
    Private Shared Function IsFileDialog(ByVal f As Form) As Boolean
        Return f.GetType().Name = "DialogForm"
    End Function

    Private Shared Sub Mouse(ByVal c As Control, ByVal pWhat As String, ByVal x As Single, ByVal y As Single, Optional ByVal b As MouseButtons = MouseButtons.Left, Optional ByVal pClicks As Integer = 1)
        Modal.Raise(c, "OnMouse" & pWhat, New MouseEventArgs(b, pClicks, CInt(x), CInt(y), 0))
    End Sub

    ' A press, a move and a release with the left button, in canvas units.
    Private Shared Sub Drag(ByVal w As MDIForm1, ByVal c As MainCanbus, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        Mouse(c, "Down", X(w, c, x1), Y(w, c, y1))
        Mouse(c, "Move", X(w, c, x2), Y(w, c, y2))
        Mouse(c, "Up", X(w, c, x2), Y(w, c, y2))
    End Sub

    Private Shared Function X(ByVal w As MDIForm1, ByVal c As MainCanbus, ByVal v As Single) As Single
        Return w.getScrPosFromDef_X(c, c.Zoom, v)
    End Function

    Private Shared Function Y(ByVal w As MDIForm1, ByVal c As MainCanbus, ByVal v As Single) As Single
        Return w.getScrPosFromDef_Y(c, c.Zoom, v)
    End Function

    ' Opens pFile as a drop does (its type from its extension) and lets the canvas paint, which maps its parts for
    ' the mouse.
    Private Shared Sub Open(ByVal w As MDIForm1, ByVal pFile As String)
        w.openCanbus(pFile, -1, "")
        Application.DoEvents()
    End Sub

    Private Shared Function Canvas(ByVal w As MDIForm1) As MainCanbus
        Return CType(w.chkOpenCanbus(), MainCanbus)
    End Function

    Private Shared Function Selected(ByVal c As MainCanbus) As Integer()
        Return c.G_CurParts.Take(UBound(c.G_CurParts)).Select(Function(o) CInt(o)).ToArray()
    End Function

    Private Shared Function Parts(ByVal c As MainCanbus) As Integer
        Return Enumerable.Range(0, UBound(c.Def, 2)).Count(Function(i) c.Def(0, i) IsNot Nothing)
    End Function

    Private Shared Function Corners(ByVal c As MainCanbus, ByVal i As Integer) As String
        Return String.Join(",", Enumerable.Range(3, 4).Select(Function(j) CSng(c.Def(j, i)).ToString("0.#")))
    End Function

    ' The started program; at the end every canvas is closed, its save question answered, and the window too.
    Private Shared Sub WithMain(ByVal pBody As Action(Of MainWindow))
        Dim w As New MainWindow
        w.Show()
        Application.DoEvents()
        Try
            pBody(w)
        Finally
            Modal.Answering(Sub() w.Close(), Sub(f) If IsMsgBox(f) Then Modal.Yes(f))
            [global].DrawSW = False : [global].DrawParts = "" : [global].bInpRenzoku = False : [global].RotateSW = False
        End Try
    End Sub

    ' The plan as the file holds it, part by part.
    Private Shared Sub AssertPlan(ByVal c As MainCanbus)
        Assert.Equal(PlanTypes, Enumerable.Range(0, UBound(c.Def, 2)).Select(Function(i) CStr(c.Def(0, i))).ToArray())
        Assert.Equal("384,552,552,684", Corners(c, ROOM))
        Assert.Equal("552,684,552,552", Corners(c, 4))
        Assert.Equal("636,552,804,552", Corners(c, LINE))
        Assert.Equal("テスト文字", c.Def(36, TEXT))
        Assert.Equal("ＭＳ ゴシック", c.Def(35, TEXT))
        Assert.Equal("636", CStr(c.Def(3, TEXT)))
        Using bmp As New System.Drawing.Bitmap(CStr(c.Def(30, PICTURE)))
            Assert.Equal(New System.Drawing.Size(150, 100), bmp.Size)
            Assert.Equal(System.Drawing.Color.Red.ToArgb(), bmp.GetPixel(75, 50).ToArgb())
        End Using
    End Sub

    ' Two canvases hold the same drawing: every part, every field, and the same picture bytes.
    Private Shared Sub AssertSameDrawing(ByVal a As MainCanbus, ByVal b As MainCanbus)
        Dim ia As Integer() = Enumerable.Range(0, UBound(a.Def, 2)).Where(Function(i) a.Def(0, i) IsNot Nothing).ToArray()
        Dim ib As Integer() = Enumerable.Range(0, UBound(b.Def, 2)).Where(Function(i) b.Def(0, i) IsNot Nothing).ToArray()
        Assert.Equal(ia.Length, ib.Length)
        For k As Integer = 0 To ia.Length - 1
            For j As Integer = 0 To 59
                If j = 30 AndAlso CStr(a.Def(0, ia(k))).EndsWith("PI") Then
                    Assert.Equal(File.ReadAllBytes(CStr(a.Def(30, ia(k)))), File.ReadAllBytes(CStr(b.Def(30, ib(k)))))
                Else
                    Assert.True(CStr(COM_FUNC.NVL(a.Def(j, ia(k)), "")) = CStr(COM_FUNC.NVL(b.Def(j, ib(k)), "")), "part " & k & " field " & j)
                End If
            Next
        Next
    End Sub

    ' New flyer (template or blank sheet through dlgOpen), room plan (setGrid first) and map; five canvases.
    <Fact>
    Public Sub NewFlyerRoomPlanAndMapUpToFiveCanvases()
        Dim tpl As String = Path.Combine(TestDb.AppDir, "Template", "賃貸", "見本.tpl")
        File.Copy(Plan, tpl, True)
        Try
            WithMain(Sub(w)
                         w.mnuNewMap.PerformClick()
                         Assert.Equal(3, Canvas(w).G_CurCbus)

                         Dim offered As String = ""
                         Modal.Answering(Sub() w.newOpenRoom.PerformClick(),
                                         Sub(f)
                                             If Not TypeOf f Is setGrid Then Return
                                             Dim g As setGrid = CType(f, setGrid)
                                             offered = g.getSpan() & "/" & g.selLen.Value
                                             g.span4.PerformClick()
                                             g.selLen.Value = 910
                                             g.btnOk.PerformClick()
                                         End Sub)
                         Assert.Equal("6/900", offered)     ' config.xml: GRIDCOUNTROOM 6, GRIDROOMDIST 900
                         Assert.Equal(2, Canvas(w).G_CurCbus)
                         Assert.Equal(4, Canvas(w).getRoomSpan())
                         Assert.Equal(910, Canvas(w).getRoomDist())

                         Dim listed As String = ""
                         Modal.Answering(Sub() w.mnuNewZumen.PerformClick(),
                                         Sub(f)
                                             If Not TypeOf f Is dlgOpen Then Return
                                             Dim d As dlgOpen = CType(f, dlgOpen)
                                             listed = d.KindList.Text & "/" & d.lblSumName1.Text & "/" & (d.lblSum1.Image IsNot Nothing)
                                             d.btnOpen.PerformClick()           ' the template shown first, selected
                                         End Sub)
                         Assert.Equal("賃貸/見本/True", listed)
                         Dim flyer As MainCanbus = Canvas(w)
                         Assert.Equal(1, flyer.G_CurCbus)
                         Assert.Equal("", flyer._fileName)
                         Assert.Equal(PlanTypes.Length, Parts(flyer))

                         Modal.Answering(Sub() w.newOpenZumen.PerformClick(),
                                         Sub(f)
                                             If Not TypeOf f Is dlgOpen Then Return
                                             CType(f, dlgOpen).selOff.Checked = True        ' 白紙から作成
                                             CType(f, dlgOpen).btnOpen.PerformClick()
                                         End Sub)
                         Assert.NotSame(flyer, Canvas(w))
                         Assert.Equal(1, Canvas(w).G_CurCbus)
                         Assert.Equal(1, Parts(Canvas(w)))

                         w.newOpenMap.PerformClick()
                         Assert.Equal(5, w.getChildCount())
                         Dim refused As String = ""
                         Modal.Answering(Sub() w.mnuNewMap.PerformClick(),
                                         Sub(f)
                                             If Not IsMsgBox(f) Then Return
                                             refused = Modal.MessageText(f)
                                             Modal.Yes(f)
                                         End Sub)
                         Assert.Equal("これ以上開けません", refused)
                         Assert.Equal(5, w.getChildCount())
                     End Sub)
        Finally
            File.Delete(tpl)
        End Try
    End Sub

    ' Open by the menu's file dialog and by dropping the file on the window; the embedded picture comes back.
    <Fact>
    Public Sub OpensADrawingByMenuAndByDrop()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Modal.Answering(Sub() w.mnuOpenRoom.PerformClick(), Sub(d) If IsFileDialog(d) Then Modal.ChooseFile(d, f))
                     Dim c As MainCanbus = Canvas(w)
                     Assert.Equal(f, c._fileName)
                     Assert.Equal("plan", c.Text)
                     Assert.Equal(2, c.G_CurCbus)
                     Assert.Equal(900, c.getRoomDist())      ' a plan holds no grid distance: config.xml's
                     AssertPlan(c)

                     Modal.Raise(w, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {f}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                     Assert.NotSame(c, Canvas(w))
                     Assert.Equal(2, w.getChildCount())
                     AssertPlan(Canvas(w))
                 End Sub)
    End Sub

    ' Save writes over the drawing's own file, Save As asks for a name; what is saved opens again the same.
    <Fact>
    Public Sub SavedDrawingOpensAgainAsItWas()
        Dim f As String = CopyOfPlan()
        Dim f2 As String = Path.Combine(Path.GetDirectoryName(f), "写し")
        WithMain(Sub(w)
                     Open(w, f)
                     Drag(w, Canvas(w), 720, 552, 720, 612)  ' the line moves down 60 units
                     Dim said As New List(Of String)
                     Dim answer As Action(Of Form) = Sub(d)
                                                         If IsFileDialog(d) Then Modal.ChooseFile(d, f2)
                                                         If IsMsgBox(d) Then said.Add(Modal.MessageText(d)) : Modal.Yes(d)
                                                     End Sub
                     Modal.Answering(Sub() w.saveFile.PerformClick(), answer)   ' tool bar 保存する → ファイル: no dialog, the canvas has its file
                     Assert.Equal({"保存しました。"}, said)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     Assert.Equal("636,612,804,612", Corners(c, LINE))
                     Assert.Equal("テスト文字", c.Def(36, TEXT))

                     Modal.Answering(Sub() w.mnuSaveAs.PerformClick(), answer)
                     Assert.Equal(2, said.Count)
                     Assert.Equal(f2 & ".rom", c._fileName)  ' the canvas type's extension is added
                     Assert.Equal("写し", c.Text)
                     Open(w, f2 & ".rom")
                     AssertSameDrawing(c, Canvas(w))
                 End Sub)
    End Sub

    ' Closing a canvas asks first; No keeps it open, Yes closes it.
    <Fact>
    Public Sub CloseAsksFirst()
        WithMain(Sub(w)
                     w.mnuNewMap.PerformClick()
                     Dim asked As String = ""
                     Modal.Answering(Sub() w.mnuClose.PerformClick(),
                                     Sub(m)
                                         If Not IsMsgBox(m) Then Return
                                         asked = Modal.MessageText(m)
                                         m.DialogResult = DialogResult.No
                                     End Sub)
                     Assert.StartsWith("保存を確認してください。", asked)
                     Assert.Equal(1, w.getChildCount())
                     Modal.Answering(Sub() w.mnuClose.PerformClick(), Sub(m) If IsMsgBox(m) Then Modal.Yes(m))
                     Assert.Equal(0, w.getChildCount())
                     Assert.False(w.mnuClose.Enabled)
                 End Sub)
    End Sub

    ' The mouse selects, moves, resizes and turns parts; Ctrl+arrow moves them by one grid step.
    <Fact>
    Public Sub MouseSelectsMovesResizesAndTurnsParts()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     ' A room plan snaps to 72 / 6 = 12 units.
                     Drag(w, c, 720, 552, 770, 585)
                     Assert.Equal({LINE}, Selected(c))
                     Assert.Equal("684,588,852,588", Corners(c, LINE))
                     Drag(w, c, 852, 588, 920, 588)          ' the end handle of the selected line
                     Assert.Equal("684,588,924,588", Corners(c, LINE))

                     Drag(w, c, 620, 690, 740, 750)          ' a frame from empty paper around the text
                     Assert.Equal({TEXT}, Selected(c))

                     Drag(w, c, 450, 600, 450, 600)          ' a click in the room
                     Assert.Equal({ROOM}, Selected(c))
                     Drag(w, c, 552, 684, 600, 720)          ' its lower right corner
                     Assert.Equal("384,552,600,720", Corners(c, ROOM))
                     Assert.Equal("384,720,600,720", Corners(c, 3))   ' the bottom wall follows

                     w.rotate.PerformClick()                 ' ToolBar3 自由回転, then a click where the room should point
                     Mouse(c, "Move", X(w, c, 492), Y(w, c, 800), MouseButtons.None)
                     Mouse(c, "Down", X(w, c, 492), Y(w, c, 800))
                     Assert.False([global].RotateSW)
                     Assert.NotEqual(0.0F, CSng(c.Def(16, ROOM)))

                     Drag(w, c, 800, 588, 800, 588)
                     Assert.Equal({LINE}, Selected(c))
                     w.setKeyUp(Keys.Control, Keys.Left)     ' what the canvas's KeyUp passes after KeyDown saw Ctrl held
                     Assert.Equal("672,588,912,588", Corners(c, LINE))

                     w.StatusBarSize.Text = "幅"
                     Modal.Raise(c, "OnMouseLeave", EventArgs.Empty)
                     Assert.Equal("", w.StatusBarSize.Text)
                 End Sub)
    End Sub

    ' Copy, cut, paste and delete through the Edit menu, ToolBar2, the canvas's pop-up menu and the Delete key.
    <Fact>
    Public Sub CutCopyPasteAndDelete()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     Drag(w, c, 720, 552, 720, 552)
                     w.mnuCopy.PerformClick()
                     w.mnuPaste.PerformClick()               ' two grid steps down and right
                     Assert.Equal(PlanTypes.Length + 1, Parts(c))
                     Dim pasted As Integer = Selected(c).Single()
                     Assert.Equal("  LI", c.Def(0, pasted))
                     Assert.Equal("660,576,828,576", Corners(c, pasted))

                     w.cutParts.PerformClick()
                     Assert.Equal(PlanTypes.Length, Parts(c))
                     w.pasteParts.PerformClick()
                     Assert.Equal(PlanTypes.Length + 1, Parts(c))

                     c.mnuDel.PerformClick()                 ' the pop-up menu's 削除
                     Assert.Equal(PlanTypes.Length, Parts(c))

                     Drag(w, c, 670, 718, 670, 718)
                     Assert.Equal({TEXT}, Selected(c))
                     Modal.Raise(c, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                     Modal.Raise(c, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                     Assert.Null(c.Def(0, TEXT))
                 End Sub)
    End Sub

    ' Undo and redo keep ten states of the drawing.
    <Fact>
    Public Sub UndoAndRedoKeepTenStates()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     Drag(w, c, 720, 552, 720, 552)
                     For i As Integer = 1 To 12
                         w.setKeyUp(Keys.Control, Keys.Right)
                     Next
                     Assert.Equal("780,552,948,552", Corners(c, LINE))
                     For i As Integer = 1 To 9
                         w.mnuUndo.PerformClick()
                     Next
                     Assert.Equal("672,552,840,552", Corners(c, LINE))   ' the oldest of the ten kept
                     Assert.False(w.mnuUndo.Enabled)
                     w.undo.PerformClick()
                     Assert.Equal("672,552,840,552", Corners(c, LINE))
                     w.redo.PerformClick()
                     Assert.Equal("684,552,852,552", Corners(c, LINE))
                     w.setKeyUp(Keys.Control, Keys.Z)
                     Assert.Equal("672,552,840,552", Corners(c, LINE))
                 End Sub)
    End Sub

    ' An edit made after an undo is undone in turn, and redo does not bring it back.
    <Fact>
    Public Sub AnEditAfterUndoIsUndoneToo()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     Drag(w, c, 720, 552, 720, 600)
                     w.mnuUndo.PerformClick()
                     Drag(w, c, 720, 552, 768, 552)
                     Assert.Equal("684,552,852,552", Corners(c, LINE))
                     w.mnuUndo.PerformClick()
                     Assert.Equal("636,552,804,552", Corners(c, LINE))
                     w.mnuRedo.PerformClick()
                     Assert.Equal("684,552,852,552", Corners(c, LINE))
                 End Sub)
    End Sub

    ' Grid on and off, snap, grid span and distance; zoom (setZoom, tool bar 10 % steps within 0.3 to 3).
    <Fact>
    Public Sub GridSnapSpanAndZoom()
        Dim f As String = CopyOfPlan()
        WithMain(Sub(w)
                     Open(w, f)
                     Dim c As MainCanbus = Canvas(w)
                     Dim grid As Boolean = c.PaperInfo.bGridSW
                     w.mnuGrid.PerformClick()
                     Assert.Equal(Not grid, c.PaperInfo.bGridSW)

                     w.mnuOnGrid.PerformClick()              ' snap off: the line goes where it is dragged
                     Assert.False(c.bGridSW)
                     Assert.False(w.chkGrid.Checked)
                     Drag(w, c, 720, 552, 725, 552)
                     Assert.Equal("641,552,809,552", Corners(c, LINE))
                     w.mnuOnGrid.PerformClick()
                     w.span4.PerformClick()                  ' snap on, in steps of 72 / 4 = 18 units
                     Assert.Equal(4, c.getRoomSpan())
                     Drag(w, c, 725, 552, 735, 552)
                     Assert.Equal("666,558,834,558", Corners(c, LINE))   ' and lands on that grid
                     w.selLenList.Text = "910"
                     Modal.Raise(w.selLenList, "OnLostFocus", EventArgs.Empty)
                     Assert.Equal(910, c.getRoomDist())

                     Modal.Answering(Sub() w.mnuZoom.PerformClick(),
                                     Sub(d)
                                         If Not TypeOf d Is setZoom Then Return
                                         CType(d, setZoom).sel200.Checked = True
                                         CType(d, setZoom).btnOk.PerformClick()
                                     End Sub)
                     Assert.Equal(2.0F, c.Zoom)
                     Assert.Equal("ズーム：200%", w.StatusBar.Panels(0).Text)
                     w.zoomDown.PerformClick()
                     Assert.Equal(1.9, c.Zoom, 3)
                     w.setZoom(3, "")
                     w.zoomUp.PerformClick()
                     Assert.Equal(3.0F, c.Zoom)
                 End Sub)
    End Sub

    ' In continuous mode a tool stays armed after each part; the switch button ends it after one.
    <Fact>
    Public Sub ContinuousOrSingleInput()
        WithMain(Sub(w)
                     w.mnuNewMap.PerformClick()
                     Dim c As MainCanbus = Canvas(w)
                     w.btnCnt.PerformClick()
                     w.mnuDrawLine.PerformClick()
                     Drag(w, c, 100, 100, 300, 100)
                     Drag(w, c, 100, 200, 300, 200)
                     Assert.Equal(3, Parts(c))
                     Assert.True([global].DrawSW)

                     w.btnChg.PerformClick()
                     Assert.False([global].DrawSW)
                     w.mnuDrawLine.PerformClick()
                     Drag(w, c, 100, 300, 300, 300)
                     Drag(w, c, 100, 400, 300, 400)
                     Assert.Equal(4, Parts(c))
                 End Sub)
    End Sub
End Class
