' Keeps the main window's menus, tool bars and left-hand tool bar groups in step with the canvas
' that chkOpenCanbus returns, and carries out the edit and dialog commands for that canvas.
' setMenuItem sets the menus and tool bars for the canvas type and then calls resizeMain, which
' gives the space left over to the canvas area and, when tool bar 1 is showing, calls
' setPosGrpRoom to lay out the parts palette again. setGrpBase and setGrpInsRoom fold their group
' boxes through layoutGrp, which ends with the same setPosGrpRoom, so the boxes below always
' follow the new height. The commands share the form-level CopyDef buffer, iCopyCanbus, myColor,
' bColor and the bBase/bRoom open-group flags. Commands that change parts end with PrcAndo "SAVE"
' so undo can return to that state, and then repaint.
Option Strict Off
Option Explicit On
Imports System.Management
Imports jp.co.act.image
Imports System.Drawing.Printing

Partial Class MDIForm1
    Inherits SuperLinks

#Region " Windows フォーム デザイナで生成されたコード "

#End Region
    ''' <summary>
    ''' Lays the palette out before it is shown. A positive pKbn shows the parts panel, and in image
    ''' mode the parts list is hidden. A zero or negative pKbn leaves the panel's visibility as it
    ''' is, and the image mode check box follows the panel either way.
    ''' </summary>
    Private Sub setDspGrpRoom(ByVal pKbn As Short)

        Call setPosGrpRoom()
        If pKbn > 0 Then
            pnlParts.Visible = True
            If chkImgMode.Checked = True Then
                lstParts.Visible = False
            Else
                lstParts.Visible = True
            End If
        End If
        chkImgMode.Visible = pnlParts.Visible
    End Sub
    ''' <summary>
    ''' Places the three insert groups 2 pixels under the base group, all at the same Top, because
    ''' only one of them shows at a time. It then divides what is left of tool bar 1 between the
    ''' parts list and the parts panel, using the height of the group that belongs to the current
    ''' canvas type.
    ''' </summary>
    Private Sub setPosGrpRoom()
        Dim myHeight As Integer
        Dim objCbus = chkOpenCanbus()
        ' With no open canvas nothing is moved.
        If IsNothing(objCbus) Then
            Exit Sub
        End If

        GrpInsZumen.Top = GrpBase.Top + GrpBase.Height + 2
        GrpInsRoom.Top = GrpInsZumen.Top
        GrpInsMap.Top = GrpInsZumen.Top

        ' Type 4 uses the room plan group's height, which matches the group that setToolbar1 shows
        ' for that type.
        Select Case objCbus.G_CurCbus
            Case 1
                myHeight = GrpInsZumen.Height
            Case 2, 4
                myHeight = GrpInsRoom.Height
            Case 3
                myHeight = GrpInsMap.Height
            Case Else
                myHeight = GrpInsZumen.Height
        End Select

        ' In image mode there is no list, so the panel runs from 2 pixels below the insert group
        ' down to 16 pixels short of tool bar 1's height.
        If chkImgMode.Checked = True Then
            pnlParts.Top = GrpInsRoom.Top + myHeight + 2
            pnlParts.Height = ToolBar1.Height - 16 - pnlParts.Top
        Else
            pnlParts.Height = 90
            lstParts.Top = GrpInsRoom.Top + myHeight + 2
            ' In list mode the panel is a fixed 90 pixels and the list takes the rest. For
            ' example, with the tool bar at Top 0 and Height 700, base group Top 0 and Height 200,
            ' and an insert group of 150, the list gets 700-202-152-92-14-6 = 234 at Top 354, the
            ' panel goes to Top 590 and ends at 680, and the check box sits at 686.
            lstParts.Height = ToolBar1.Top + ToolBar1.Height - (GrpBase.Height + 2) - (myHeight + 2) - (pnlParts.Height + 2) - 14 - 6
            pnlParts.Top = lstParts.Top + lstParts.Height + 2
        End If

        ' The mode check box is placed 14 pixels above the tool bar's bottom edge in both modes.
        chkImgMode.Top = ToolBar1.Top + ToolBar1.Height - 14

    End Sub

    ''' <summary>
    ''' Sets every menu and tool bar for the current state: the no-canvas state or the active
    ''' canvas's type. setMenuSelItem narrows this further to the current selection.
    ''' </summary>
    Public Sub setMenuItem()
        Dim objCbus = chkOpenCanbus()

        ' With no canvas, only the New, Open, tool bar, wizard and parts menus can be used.
        If IsNothing(objCbus) Then
            ToolBar1.Visible = False
            ToolBar2.Visible = False
            ToolBar3.Visible = False
            mnuToolbarCanbus.Enabled = False

            mnuNew.Enabled = True
            mnuOpen.Enabled = True
            mnuClose.Enabled = False
            mnuSave.Enabled = False
            mnuSaveAs.Enabled = False
            mnuSaveImage.Enabled = False
            mnuMargin.Enabled = False
            mnuPreview.Enabled = False
            mnuPrint.Enabled = False
            Preview.Enabled = False
            printZumen.Enabled = False
            mnuEdit.Enabled = False
            mnuZoom.Enabled = False
            mnuGrid.Enabled = False
            mnuOnGrid.Enabled = False
            mnuToolbar.Enabled = True
            ' In "FP" start mode the wizard menu is left as it is, not switched on.
            If STARTMODE <> "FP" Then
                mnuWizzard.Enabled = True
            End If
            mnuSitae.Enabled = False
            mnuZumen.Enabled = False
            mnuRoom.Enabled = False
            mnuMap.Enabled = False
            mnuDraw.Enabled = False
            mnuParts.Enabled = True
            mnuSelParts.Enabled = False
            mnuWindow.Enabled = False
        Else
            ' In "PR" start mode all three tool bars stay hidden even when a canvas is open.
            If STARTMODE = "PR" Then
                ToolBar1.Visible = False
                ToolBar2.Visible = False
                ToolBar3.Visible = False
            Else
                ToolBar1.Visible = mnuToolbarCanbus.Checked
                ToolBar2.Visible = True
                ToolBar3.Visible = mnuToolbarFormat.Checked
            End If
            mnuToolbarCanbus.Enabled = True
            mnuNew.Enabled = True
            mnuOpen.Enabled = True
            mnuClose.Enabled = True
            mnuSave.Enabled = True
            mnuSaveAs.Enabled = True
            mnuSaveImage.Enabled = True
            mnuMargin.Enabled = True
            mnuPreview.Enabled = True
            mnuPrint.Enabled = True
            Preview.Enabled = True
            printZumen.Enabled = True
            mnuEdit.Enabled = True
            undo.Enabled = True
            redo.Enabled = True
            ' Undo needs at least one saved step before SavPos, and redo needs a filled undo table
            ' slot just after it.
            If objCbus.SavPos <= 0 Then
                undo.Enabled = False
            End If
            If IsNothing(objCbus.AndoTBL(objCbus.SavPos + 1)) Then
                redo.Enabled = False
            End If
            mnuUndo.Enabled = undo.Enabled
            mnuRedo.Enabled = redo.Enabled
            mnuZoom.Enabled = True
            mnuGrid.Enabled = True
            mnuOnGrid.Enabled = True
            mnuToolbar.Enabled = True
            If STARTMODE <> "FP" Then
                mnuWizzard.Enabled = True
            End If
            mnuSitae.Enabled = True
            mnuZumen.Enabled = False
            mnuRoom.Enabled = False
            mnuMap.Enabled = False
            ' Only the menu for the active canvas's type is enabled. Any other type, such as 4
            ' (part making), also loses print and preview.
            Select Case CType(objCbus, MainCanbus).G_CurCbus
                Case 1
                    mnuZumen.Enabled = True
                Case 2
                    mnuRoom.Enabled = True
                Case 3
                    mnuMap.Enabled = True
                Case Else
                    mnuPrint.Enabled = False
                    mnuPreview.Enabled = False
                    Preview.Enabled = False
                    printZumen.Enabled = False
            End Select
            mnuDraw.Enabled = True
            mnuParts.Enabled = True
            mnuSelParts.Enabled = True
            mnuWindow.Enabled = True
        End If
        ' Tool bar visibility may have changed above, so the canvas area is sized again.
        resizeMain()
    End Sub

    ''' <summary>
    ''' Follows the selection on canvas pObj. The commands that act on selected parts are enabled
    ''' only while a part is selected: cut, copy, delete, text, colour, fill, line type, corners,
    ''' order and fixing. Grouping needs two or more parts, rotating exactly one; paste needs
    ''' something in the copy buffer, and undo and redo follow the undo table as in setMenuItem.
    ''' The same state goes to the tool bar buttons and to the canvas's own pop-up menu.
    ''' </summary>
    Public Sub setMenuSelItem(ByVal pObj As MainCanbus)
        If IsNothing(pObj) Then Exit Sub

        ' G_CurParts keeps one spare trailing slot, so UBound is the number of selected parts.
        Dim iSel As Integer = UBound(pObj.G_CurParts)
        ' For example, two selected parts give a UBound of 2: bSel and bMulti are True and bOne is
        ' False, so grouping is enabled and rotating is not.
        Dim bSel As Boolean = (iSel > 0)
        Dim bOne As Boolean = (iSel = 1)
        Dim bMulti As Boolean = (iSel > 1)
        ' Paste depends only on the buffer that editCopy and editCut fill, not on which canvas the
        ' parts came from.
        Dim bPaste As Boolean = (CopyDef.Length > 0)
        Dim bUndo As Boolean = (pObj.SavPos > 0)
        Dim bRedo As Boolean = False
        ' The bounds check means a SavPos at the last slot of the table gives no redo instead of
        ' reading past the end.
        If pObj.SavPos + 1 <= UBound(pObj.AndoTBL) Then
            bRedo = Not IsNothing(pObj.AndoTBL(pObj.SavPos + 1))
        End If

        mnuUndo.Enabled = bUndo
        mnuRedo.Enabled = bRedo
        undo.Enabled = bUndo
        redo.Enabled = bRedo

        mnuCut.Enabled = bSel
        mnuCopy.Enabled = bSel
        mnuPaste.Enabled = bPaste
        mnuDel.Enabled = bSel
        mnuEditText.Enabled = bSel
        mnuEditColor.Enabled = bSel
        mnuEditPaint.Enabled = bSel
        mnuEditLine.Enabled = bSel
        mnuRound.Enabled = bSel
        mnuGroup.Enabled = bSel
        mnuGroupOn.Enabled = bMulti
        mnuGroupOff.Enabled = bSel
        mnuReverse.Enabled = bSel
        mnuRotate.Enabled = bOne
        ' Unfixing clears every part, so it needs no selection.
        mnuFixOn.Enabled = bSel

        copyParts.Enabled = bSel
        cutParts.Enabled = bSel
        pasteParts.Enabled = bPaste
        colorLine.Enabled = bSel
        colorBack.Enabled = bSel
        Draw.Enabled = bSel
        Line.Enabled = bSel
        Round.Enabled = bSel
        front.Enabled = bSel
        back.Enabled = bSel
        groupOn.Enabled = bMulti
        groupOff.Enabled = bSel
        rotate.Enabled = bOne
        RotateH.Enabled = bOne
        RotateV.Enabled = bOne
        Rotate180.Enabled = bOne
        Rotate90l.Enabled = bOne
        Rotate90r.Enabled = bOne

        ' The canvas's own pop-up menu gets the same flags as the main menu.
        pObj.mnuCut.Enabled = bSel
        pObj.mnuCopy.Enabled = bSel
        pObj.mnuPaste.Enabled = bPaste
        pObj.mnuDel.Enabled = bSel
        pObj.mnuEditText.Enabled = bSel
        pObj.mnuEditColor.Enabled = bSel
        pObj.mnuEditPaint.Enabled = bSel
        pObj.mnuEditLine.Enabled = bSel
        pObj.mnuRound.Enabled = bSel
        pObj.mnuGroup.Enabled = bSel
        pObj.mnuGroupOn.Enabled = bMulti
        pObj.mnuGroupOff.Enabled = bSel
        pObj.mnuReverse.Enabled = bSel
        pObj.mnuRotate.Enabled = bOne
        pObj.mnuFixOn.Enabled = bSel
    End Sub

    ''' <summary>
    ''' Shows the insert group of tool bar 1 that belongs to a canvas of type pType, as
    ''' setPosGrpRoom measures them: the room plan group for room plans (2) and the part-making
    ''' canvas (4), the map group for maps (3), and the flyer group otherwise. The parts palette
    ''' below it is laid out again.
    ''' </summary>
    Public Sub setToolbar1(ByVal pType As Short)
        GrpInsZumen.Visible = False
        GrpInsRoom.Visible = False
        GrpInsMap.Visible = False
        Select Case pType
            Case 2, 4
                GrpInsRoom.Visible = True
            Case 3
                GrpInsMap.Visible = True
            Case Else
                GrpInsZumen.Visible = True
        End Select
        ' A positive type also makes the parts palette visible.
        setDspGrpRoom(pType)
    End Sub

    ''' <summary>
    ''' Opens group pNo of the base group box (0 text, 1 figures, 2 common parts) and closes the
    ''' others: only the open group's buttons show under its head button, and the box and the
    ''' groups below it follow its new height. A negative pNo closes every group of the box.
    ''' </summary>
    Public Sub setGrpBase(ByVal pNo As Integer)
        ' These flags remember the open group, so that setGrpBase(False) can lay the box out again
        ' the same way.
        bBase0 = (pNo = 0)
        bBase1 = (pNo = 1)
        bBase2 = (pNo = 2)
        layoutGrp(GrpBase, _
                  New Control() {selBase0, selBase1, selBase2}, _
                  New Control()() { _
                    New Control() {selBase0_1, selFont, selFontSize, selForeColor, selBase0_2, selBase0_3, selBase0_4, selBase0_5, selBase0_6, selBase0_7, selBase0_8}, _
                    New Control() {selBase1_1, selBase1_2, selBase1_3, selBase1_4, selBase1_5, selBase1_6}, _
                    New Control() {selBase2_1, selBase2_2, selBase2_3, selBase2_4, selBase2_5, selBase2_6}}, _
                  pNo)
    End Sub

    ''' <summary>
    ''' True lays the base group box out for the first time with every group closed; False lays it
    ''' out again with the group that is open now.
    ''' </summary>
    Public Sub setGrpBase(ByVal pInit As Boolean)
        If pInit Then
            setGrpBase(-1)
        Else
            setGrpBase(getOpenGrp(New Boolean() {bBase0, bBase1, bBase2}))
        End If
    End Sub

    ''' <summary>
    ''' Opens group pNo of the room plan group box (0 hand-drawn rooms, 1 room parts, 2 fittings,
    ''' 3 equipment) and closes the others, as setGrpBase does. The open group also tells
    ''' pbSum_core which kind of part a palette picture inserts. A negative pNo, or 4 (a group with
    ''' no head button), closes every group of the box.
    ''' </summary>
    Public Sub setGrpInsRoom(ByVal pNo As Integer)
        ' bRoom4 is stored even though only four head buttons are passed below. With pNo 4 no head
        ' matches, so every group closes, and setGrpInsRoom(False) will repeat that while bRoom4
        ' is set.
        bRoom0 = (pNo = 0)
        bRoom1 = (pNo = 1)
        bRoom2 = (pNo = 2)
        bRoom3 = (pNo = 3)
        bRoom4 = (pNo = 4)
        layoutGrp(GrpInsRoom, _
                  New Control() {selTop0, selTop1, selTop2, selTop3}, _
                  New Control()() { _
                    New Control() {selTop0_1, selTop0_2, selTop0_3, selTop0_4, selTop0_5}, _
                    New Control() {selTop1_1, selTop1_2, selTop1_3, selTop1_4, selTop1_5, selTop1_6, selTop1_7}, _
                    New Control() {selTop2_1, selTop2_2, selTop2_3, selTop2_4, selTop2_5, selTop2_6, selTop2_7, selTop2_8}, _
                    New Control() {selTop3_1, selTop3_2, selTop3_3, selTop3_4, selTop3_5, selTop3_6, selTop3_7, selTop3_8, selTop3_9, selTop3_10}}, _
                  pNo)
    End Sub

    ''' <summary>
    ''' True lays the room plan group box out for the first time with every group closed; False
    ''' lays it out again with the group that is open now.
    ''' </summary>
    Public Sub setGrpInsRoom(ByVal pInit As Boolean)
        If pInit Then
            setGrpInsRoom(-1)
        Else
            setGrpInsRoom(getOpenGrp(New Boolean() {bRoom0, bRoom1, bRoom2, bRoom3, bRoom4}))
        End If
    End Sub

    ''' <summary>
    ''' Returns the index of the first True flag, or -1 when none is set, which lays the box out
    ''' with every group closed.
    ''' </summary>
    Private Function getOpenGrp(ByVal pOpen() As Boolean) As Integer
        Dim i As Integer
        For i = 0 To UBound(pOpen)
            If pOpen(i) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Design-time Top of every head and member button that layoutGrp has arranged.
    ''' </summary>
    Private grpDesignTop As Hashtable

    ''' <summary>
    ''' Stacks the head buttons of pGrp from the first head's design position, 4 pixels apart. Under
    ''' the open group's head its member buttons keep their design offsets from the head; the
    ''' members of a closed group are parked below the box's bottom edge, where the box clips them,
    ''' so their own Visible setting (two fitting buttons are hidden by design) is left alone. A
    ''' member on the head's own row, such as the text input button, always stays beside its head.
    ''' The box then fits the stack, and the groups under it are placed again.
    ''' </summary>
    Private Sub layoutGrp(ByVal pGrp As GroupBox, ByVal pHeads() As Control, ByVal pMembers()() As Control, ByVal pOpen As Integer)
        Const GAP As Integer = 4
        Const PARK As Integer = 10000
        Dim g As Integer
        Dim c As Control
        Dim iTop As Integer
        Dim iBottom As Integer
        Dim iDesignHead As Integer

        ' Only the first Top seen for each control is kept. Later calls move the buttons, so every
        ' layout is worked out from the design positions and not from the previous layout.
        If IsNothing(grpDesignTop) Then grpDesignTop = New Hashtable
        For g = 0 To UBound(pHeads)
            If Not grpDesignTop.ContainsKey(pHeads(g)) Then grpDesignTop(pHeads(g)) = pHeads(g).Top
            For Each c In pMembers(g)
                If Not grpDesignTop.ContainsKey(c) Then grpDesignTop(c) = c.Top
            Next
        Next

        pGrp.SuspendLayout()
        ' The stack starts where the first head button was placed at design time.
        iTop = CInt(grpDesignTop(pHeads(0)))
        For g = 0 To UBound(pHeads)
            iDesignHead = CInt(grpDesignTop(pHeads(g)))
            pHeads(g).Top = iTop
            iBottom = iTop + pHeads(g).Height
            For Each c In pMembers(g)
                ' A member counts as being on the head's row when its design Top is above the
                ' head's design bottom. For example, with a head at 20 that is 24 high, a member
                ' at 30 stays beside the head (30 < 44) even when its group is closed, while a
                ' member at 50 is parked.
                If g = pOpen Or CInt(grpDesignTop(c)) < iDesignHead + pHeads(g).Height Then
                    ' An open or head-row member keeps its design distance from the head, moved
                    ' along with the head's new Top.
                    c.Top = iTop + (CInt(grpDesignTop(c)) - iDesignHead)
                    ' The group's bottom grows to its lowest placed member, so the next head
                    ' starts below it.
                    If c.Top + c.Height > iBottom Then iBottom = c.Top + c.Height
                Else
                    c.Top = PARK
                End If
            Next
            iTop = iBottom + GAP
        Next
        ' Takes back the last gap and adds an 8 pixel bottom margin. For example, one closed 24
        ' pixel head at 16 gives iTop 44 and a box height of 44-4+8 = 48.
        pGrp.Height = iTop - GAP + 8
        pGrp.ResumeLayout()

        ' The insert groups hang below GrpBase and the palette below them, so both are placed
        ' again for the new height.
        setPosGrpRoom()
    End Sub
    ''' <summary>
    ''' Takes the form size, less the hoseiX and hoseiY allowances and less each visible bar, and
    ''' passes the remainder on as the size of the canvas area.
    ''' </summary>
    Private Sub resizeMain()
        Dim iSizeW As Integer
        Dim iSizeH As Integer

        iSizeW = Me.Width - hoseiX
        iSizeH = Me.Height - hoseiY
        ' Tool bar 1 is a vertical strip and takes width. Its palette is laid out again here
        ' because the form's height may have changed.
        If ToolBar1.Visible = True Then
            iSizeW = iSizeW - ToolBar1.Width
            Call setPosGrpRoom()

        End If
        If ToolBar2.Visible = True Then iSizeW = iSizeW - ToolBar2.Width
        ' The format bar, the main tool bar and the status bar are horizontal and take height.
        If ToolBar3.Visible = True Then iSizeH = iSizeH - ToolBar3.Height
        If toolBarMain.Visible = True Then iSizeH = iSizeH - toolBarMain.Height
        If StatusBar.Visible = True Then iSizeH = iSizeH - StatusBar.Height


        Call putParentWidth(iSizeW)
        Call putParentHeight(iSizeH)

    End Sub
    Private Sub mnuZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoom.Click
        Call openDialog("Zoom")
    End Sub

    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        Dim objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        ' PrcAndo moves the canvas back one step in its undo table. Redo below moves it forward.
        Call PrcAndo(Me, objCbus, "UNDO")
    End Sub

    Private Sub mnuRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        Dim objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        Call PrcAndo(Me, objCbus, "REDO")
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Call editCopy()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        Call editCut()
    End Sub
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Call editPaste()
    End Sub

    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        Call editDelete()
    End Sub

    Private Sub mnuInsPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsPic.Click
        Call insPicture()
    End Sub

    Private Sub mnuNewZumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewZumen.Click
        ' A new flyer goes through openNewCanbus, while new room plans and maps open an empty
        ' canvas of type 2 or 3 directly.
        Call openNewCanbus(1)
    End Sub
    Private Sub mnuNewRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewRoom.Click
        Call openCanbus("", 2, "")
    End Sub
    Private Sub mnuNewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewMap.Click
        Call openCanbus("", 3, "")
    End Sub

    Private Sub mnuOpenZumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenZumen.Click
        ' The number passed is the canvas type to open: 1 flyer, 2 room plan, 3 map, as in the New
        ' handlers.
        Call openCanbusAs(1)
    End Sub
    Private Sub mnuOpenRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenRoom.Click
        Call openCanbusAs(2)
    End Sub
    Private Sub mnuOpenMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenMap.Click
        Call openCanbusAs(3)
    End Sub

    Private Sub mnuEditPaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPaint.Click
        Call openDialog("Hatch")
    End Sub

    Private Sub mnuColorBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorBack.Click
        Call DialogColor("B")
    End Sub
    Private Sub mnuColorFore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorFore.Click
        Call DialogColor("F")
    End Sub
    Private Sub mnuColorLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorLine.Click
        Call DialogColor("L")
    End Sub
    Private Sub mnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorOff.Click
        Dim objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        ' bColor and the menu check go together, and DialogColor passes the same check to
        ' getDefColor. The repaint shows the change at once.
        mnuColorOff.Checked = Not (mnuColorOff.Checked)
        bColor = mnuColorOff.Checked

        objCbus.refresh()
    End Sub

    Private Sub mnuEditLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditLine.Click
        Call openDialog("Line")
    End Sub
    Private Sub mnuRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRound.Click
        Call openDialog("Round")
    End Sub
    Private Sub mnuEditText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditText.Click
        Call openDialog("Text")
    End Sub

    ''' <summary>
    ''' pKbn picks the colour to edit: "B" back, "F" fore or "L" line, as the menu handlers pass
    ''' them. It needs at least one selected part.
    ''' </summary>
    Public Sub DialogColor(ByVal pKbn As String)
        Dim objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        If UBound(objCbus.G_CurParts) <= 0 Then
            Exit Sub
        End If
        Dim colorDialog As New ColorDialog()

        ' The dialog starts from the colour of the first selected part.
        colorDialog.Color = getDefColor(pKbn, CInt(objCbus.G_CurParts(0)), objCbus.Def, mnuColorOff.Checked)
        colorDialog.AllowFullOpen = True
        colorDialog.SolidColorOnly = False
        ' Custom colours are shared between dialogs through myColor and are stored back only when
        ' OK is pressed.
        colorDialog.CustomColors = myColor
        If colorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The colour goes to every selected part, and then an undo step is saved.
            Call setDefColor(pKbn, objCbus.G_CurParts, objCbus.Def, colorDialog.Color)

            Call PrcAndo(Me, objCbus, "SAVE")

            myColor = colorDialog.CustomColors

            objCbus.refresh()
        End If
        ' The dialog is disposed whether or not OK was pressed.
        colorDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the settings dialog named by pForm, modally. "DbBai" and "DbChin" need no canvas.
    ''' "Zoom", "Paper" and "Image" need an open canvas. Every other name also needs at least one
    ''' selected part.
    ''' </summary>
    Public Sub openDialog(ByVal pForm As String)
        Dim frmDlg As Object
        Dim objCbus As MainCanbus

        If pForm <> "DbBai" And pForm <> "DbChin" Then
            objCbus = chkOpenCanbus()
            If IsNothing(objCbus) Then
                Exit Sub
            End If
            If pForm <> "Zoom" And pForm <> "Paper" And pForm <> "Image" Then
                If UBound(objCbus.G_CurParts) <= 0 Then
                    Exit Sub
                End If
            End If
        End If
        Select Case pForm
            Case "DbBai"
                frmDlg = New frmBaibaiView
            Case "DbChin"
                frmDlg = New frmChintaiView
            Case "Round"
                frmDlg = New setRoundInfo(Me, objCbus)
            Case "Line"
                frmDlg = New setLineInfo(Me, objCbus)
            Case "Hatch"
                frmDlg = New setHatch(objCbus)
            Case "Zoom"
                frmDlg = New setZoom(objCbus, getParentWidth(), getParentHeight())
            Case "Text"
                frmDlg = New setTextInfo(objCbus)
            Case "Paper"
                frmDlg = New setPaperInfo(objCbus)
            Case "Image"
                ' The part-making canvas (type 4) cannot be saved as an image, so a warning is
                ' shown and no dialog opens.
                If objCbus.G_CurCbus = 4 Then
                    MsgBox("部品作成画面から画像ファイルは作成できません。", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
                    Exit Sub
                End If
                frmDlg = New setImageInfo(objCbus)
            Case "WallF"
                frmDlg = New selSize(Me, objCbus)
        End Select

        ' frmDlg is typed Object, so these calls are late bound under Option Strict Off.
        frmDlg.ShowInTaskbar = False
        frmDlg.ShowDialog(Me)
        frmDlg.Dispose()

    End Sub
    Public Sub editCopy()
        Dim objCbus As MainCanbus
        Dim i As Integer

        objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        If UBound(objCbus.G_CurParts) <= 0 Then
            Exit Sub
        End If

        ' Empties the copy buffer, so a new copy replaces the previous one instead of adding to
        ' it.
        ReDim CopyDef.Def(60, 0)
        ' Walks the selection from its last used slot back to 0, skipping G_CurParts' spare
        ' trailing slot.
        For i = UBound(objCbus.G_CurParts) - 1 To 0 Step -1
            Call CopyDef.setDef(objCbus.Def, objCbus.G_CurParts(i))
        Next
        ' Records which type of canvas the parts came from, along with the buffer.
        iCopyCanbus = objCbus.G_CurCbus
        ' Run again so that paste becomes enabled now that the buffer is filled.
        Call setMenuSelItem(objCbus)

    End Sub
    Public Sub editCut()
        Dim objCbus As Object
        Dim i As Integer

        Try

            objCbus = chkOpenCanbus()
            If IsNothing(objCbus) Then
                Exit Sub
            End If
            If UBound(objCbus.G_CurParts) <= 0 Then
                Exit Sub
            End If

            ' Cutting starts the same way as editCopy, but also deletes each part from the canvas
            ' after copying it.
            ReDim CopyDef.Def(60, 0)
            For i = UBound(objCbus.G_CurParts) - 1 To 0 Step -1
                Call CopyDef.setDef(objCbus.Def, objCbus.G_CurParts(i))
                Call delDef(objCbus.Def, objCbus.G_CurParts(i))
            Next

            ' The removed parts can no longer stay selected, so the selection is cleared before
            ' the undo step is saved.
            Call iniCurParts(objCbus)
            Call PrcAndo(Me, objCbus, "SAVE")

            iCopyCanbus = objCbus.G_CurCbus

            objCbus.refresh()
            Call setMenuSelItem(objCbus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected parts one step for an arrow key. The step is scaled by getSpan of the
    ''' paper settings, and only the area the parts covered before and after the move is redrawn.
    ''' </summary>
    Public Sub editMove(ByVal pKeyCode As Integer)
        Dim objCbus As MainCanbus
        Dim posx As Single
        Dim posy As Single
        Dim hoseiRate As Single

        objCbus = chkOpenCanbus()
        If IsNothing(objCbus) Then
            Exit Sub
        End If
        hoseiRate = getSpan(objCbus.PaperInfo)
        ' The previous redraw region is disposed before a new one replaces it.
        If Not IsNothing(objCbus.rgnSel) Then
            objCbus.rgnSel.Dispose()
            objCbus.rgnSel = Nothing
        End If

        ' Records where the selection is before the move.
        objCbus.rgnSel = New Region(getRedrawRegion(objCbus, objCbus.Def, objCbus.G_CurParts, objCbus.Zoom))

        Select Case pKeyCode
            Case Keys.Left
                posx = (-1 * hoseiRate)
                posy = 0
            Case Keys.Right
                posx = (1 * hoseiRate)
                posy = 0
            Case Keys.Up
                posx = 0
                posy = (-1 * hoseiRate)
            Case Keys.Down
                posx = 0
                posy = (1 * hoseiRate)
            ' For any other key the method ends here with the region already replaced, and nothing
            ' moves.
            Case Else
                Exit Sub
        End Select
        Call editOffset(objCbus, objCbus.G_CurParts, objCbus.Def, posx, posy)

        ' Adding the area after the move makes the redraw clear the old place and paint the new
        ' one.
        objCbus.rgnSel.Union(getRedrawRegion(objCbus, objCbus.Def, objCbus.G_CurParts, objCbus.Zoom))
        Call PrcAndo(Me, objCbus, "SAVE")

        ' Only rgnSel is redrawn, and the result is kept in hRgn.
        objCbus.hRgn = drawCanbus(objCbus, New jp.co.act.graphics.classGDI(objCbus), objCbus.rgnSel)
    End Sub

End Class
