' Pastes copied parts onto the open canvas, deletes selected parts, forwards menu and toolbar
' clicks, and fills the parts palette with thumbnails of part files. Parts are columns of the
' canvas's Def array, 61 fields each. editPaste and editDelete keep one spare column at the end of
' Def and one spare slot at the end of G_CurParts, so their loops stop one short of UBound. Each
' edit goes through iniCurParts, changes Def, calls PrcAndo with "SAVE", then redraws.
' setSelImageList builds the palette boxes, and drawImage paints each one and leaves a size Tag
' that the palette code parses back.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports jp.co.act.common
Imports jp.co.act.graphics
Partial Public Class MDIForm1
    Inherits SuperLinks

    ''' <summary>
    ''' Appends every non-empty row of CopyDef to the open canvas, shifted down and right, and
    ''' renumbers the groups to follow the canvas's own. The pasted groups become the selection, and
    ''' only the area they cover is redrawn.
    ''' </summary>
    Public Sub editPaste()
        Dim rcClip As System.Drawing.RectangleF
        Dim Prs As Single
        Dim j As Integer
        Dim k As Integer
        Dim objWork As MainCanbus
        Dim ro2 As System.Drawing.PointF()
        Dim A_x1 As Single
        Dim A_y1 As Single
        Dim c1 As Integer
        Dim c2 As Integer
        Dim curDno As Integer
        Dim curGno As Integer
        Dim curCno As Integer
        Dim maxDno As Integer
        Dim objCanvas As System.Drawing.Region
        Dim Point_Diff As Single
        Dim moveX As Single
        Dim moveY As Single
        Dim PartType As String
        Dim SW_MK As Boolean
        Dim SW_KD As Boolean
        Dim msgPaste As String
        Dim LastNumCopy As Integer
        If CopyDef.Length <= 0 Then Exit Sub
        objWork = CType(chkOpenCanbus, MainCanbus)
        If IsNothing(objWork) Then Exit Sub
        ' A paste is refused unless the open canvas is the same kind as the one copied from. The
        ' message names the copied kind, and an unknown kind leaves that name empty.
        If iCopyCanbus <> objWork.G_CurCbus Then
            msgPaste = ""
            Select Case iCopyCanbus
                Case 2
                    msgPaste = "間取図"
                Case 1
                    msgPaste = "流通図面"
                Case 3
                    msgPaste = "案内図"
                Case 4
                    msgPaste = "部品作成"
            End Select
            MsgBox(msgPaste & "のキャンバス以外には貼り付けられません", MsgBoxStyle.Critical, "部品の貼付け")
            Exit Sub
        End If
        ' iniCurParts runs and the canvas is repainted with the region it returns before Def is
        ' grown.
        objCanvas = iniCurParts(objWork)
        objWork.hRgn = drawCanbus(objWork, New classGDI(objWork), objCanvas)

        maxDno = -1
        ' New group numbers continue after the value getLastGno reports for column 1 of the
        ' canvas.
        curGno = getLastGno(objWork.Def, 1)
        curCno = getLastGno(objWork.Def, 43)
        curDno = 1
        ' This is UBound, not UBound + 1, because the last column of Def is the spare slot: the
        ' first pasted part overwrites it, and the ReDim after the loop leaves one spare column
        ' again. Example: columns 0..9 (9 spare) and 3 copied rows grow to 0..12, parts fill 9, 10
        ' and 11, and the array is cut back to 0..12 with 12 spare.
        LastNumCopy = UBound(objWork.Def, 2)
        c2 = 0
        ReDim Preserve objWork.Def(60, LastNumCopy + CopyDef.Length)
        ReDim Preserve objWork.DefNo(LastNumCopy + CopyDef.Length)

        ' The paste offset is two spans from getSpan on the canvas's PaperInfo, applied to both
        ' axes so the paste lands beside the copied original.
        Prs = getSpan(objWork.PaperInfo, 1)
        moveX = Prs * 2
        moveY = Prs * 2

        ro2 = getDefArea(CopyDef.Def, False, objWork.getCanbusWidth(), objWork.getCanbusHeight())

        ' ro2(1) is the corner the redraw code below widens outward, i.e. the far corner. Its
        ' shifted screen position goes through setCursorPosX/Y, and when those give back a
        ' different position the offset shrinks by the gap in canvas units. Example: x 820
        ' returned as 800 at Zoom 2 cuts moveX by Round(20 / 2) = 10.
        A_x1 = getScrPosFromDef_X(objWork, objWork.Zoom, ro2(1).X + moveX)
        A_y1 = getScrPosFromDef_Y(objWork, objWork.Zoom, ro2(1).Y + moveY)
        If A_x1 <> objWork.setCursorPosX(A_x1) Then
            moveX = moveX - System.Math.Round((A_x1 - objWork.setCursorPosX(A_x1)) / objWork.Zoom, 0)
        End If
        If A_y1 <> objWork.setCursorPosY(A_y1) Then
            moveY = moveY - System.Math.Round((A_y1 - objWork.setCursorPosY(A_y1)) / objWork.Zoom, 0)
        End If

        ' One slot per copied row covers the case of every row being its own group; the array is
        ' trimmed after the loop.
        ReDim objWork.G_CurParts(CopyDef.Length)
        For j = 0 To CopyDef.Length - 1
            ' A new group starts whenever column 1 differs from the previous row's, so rows of one
            ' copied group must be adjacent in CopyDef. Each new group stores the Def index of its
            ' first part in G_CurParts, which makes the pasted parts the selection. Example:
            ' copied groups 5,5,7 become canvas groups g+1,g+1,g+2 with member numbers 1,2,1.
            If Not IsNothing(CopyDef.Def(0, j)) Then
                '同一グループに入ってる部品か検証する
                If maxDno <> CopyDef.Def(1, j) Then
                    curGno = curGno + 1
                    curDno = 1
                    objWork.G_CurParts(c2) = LastNumCopy
                    c2 = c2 + 1                 'グループになっている図形一覧を保存しておく
                    maxDno = CInt(CopyDef.Def(1, j))
                End If
                ' The offset is written into CopyDef itself, so a second paste starts from the
                ' shifted coordinates and lands a further offset away. Columns 3 to 6 and 50 to 57
                ' are shifted for every part.
                CopyDef.Def(3, j) = CopyDef.Def(3, j) + moveX
                CopyDef.Def(4, j) = CopyDef.Def(4, j) + moveY
                CopyDef.Def(5, j) = CopyDef.Def(5, j) + moveX
                CopyDef.Def(6, j) = CopyDef.Def(6, j) + moveY
                CopyDef.Def(50, j) = CopyDef.Def(50, j) + moveX
                CopyDef.Def(51, j) = CopyDef.Def(51, j) + moveY
                CopyDef.Def(52, j) = CopyDef.Def(52, j) + moveX
                CopyDef.Def(53, j) = CopyDef.Def(53, j) + moveY
                CopyDef.Def(54, j) = CopyDef.Def(54, j) + moveX
                CopyDef.Def(55, j) = CopyDef.Def(55, j) + moveY
                CopyDef.Def(56, j) = CopyDef.Def(56, j) + moveX
                CopyDef.Def(57, j) = CopyDef.Def(57, j) + moveY
                ' Column 43 is emptied whenever it holds anything but "0" or nothing, so pasted
                ' parts do not keep the copied value there.
                If COM_FUNC.NVL(CopyDef.Def(43, j), "0") <> "0" Then
                    CopyDef.Def(43, j) = Nothing
                End If
                '仕様通りに貼りつくようにする．
                PartType = getDefType("R", CopyDef.Def, j)
                ' Parts typed RM or MP carry an extra point in columns 39 and 40, and parts of
                ' category WIND carry one in columns 31 and 32. These are shifted too so they stay
                ' with the part.
                If PartType = "RM" Or PartType = "MP" Then
                    CopyDef.Def(39, j) = CopyDef.Def(39, j) + moveX
                    CopyDef.Def(40, j) = CopyDef.Def(40, j) + moveY
                ElseIf chkPartsCategory(PartType) = "WIND" Then
                    CopyDef.Def(31, j) = CopyDef.Def(31, j) + moveX
                    CopyDef.Def(32, j) = CopyDef.Def(32, j) + moveY
                End If

                ' All 61 fields are copied first; then the group number, member number and DefNo
                ' are overwritten with this canvas's values.
                For c1 = 0 To 60
                    objWork.Def(c1, LastNumCopy) = CopyDef.Def(c1, j)
                Next
                objWork.Def(1, LastNumCopy) = curGno
                objWork.Def(2, LastNumCopy) = curDno
                objWork.DefNo(LastNumCopy) = LastNumCopy
                LastNumCopy = LastNumCopy + 1

                curDno = curDno + 1
            End If
        Next

        ' Trimming to c2 leaves one spare slot after the last recorded group. editDelete relies on
        ' this layout: it stops at UBound - 1 and treats UBound 0 as nothing selected.
        ReDim Preserve objWork.G_CurParts(c2)
        ReDim Preserve objWork.Def(60, LastNumCopy)
        ReDim Preserve objWork.DefNo(LastNumCopy)

        ' Canvas kinds 2 and 3 get setFrontTgJs or setFrontSt run over the enlarged Def.
        If objWork.G_CurCbus = 2 Then
            Call setFrontTgJs(objWork)
        End If
        If objWork.G_CurCbus = 3 Then
            Call setFrontSt(objWork)
        End If
        ' On canvas kind 4, only the first BW part and only the first part of type XY, TG, JS or
        ' MK survive. Later ones, pasted or not, are emptied by clearing column 0, which every
        ' loop here treats as an empty row; k stops before the spare column.
        If objWork.G_CurCbus = 4 Then
            k = UBound(objWork.Def, 2) - 1
            SW_KD = False
            SW_MK = False
            Dim RType As String
            For j = 0 To k
                If Not IsNothing(objWork.Def(0, j)) Then
                    RType = getDefType("R", objWork.Def, j)
                    If RType = "BW" Then
                        If SW_MK Then
                            objWork.Def(0, j) = Nothing
                        Else
                            SW_MK = True
                        End If
                    ElseIf RType = "XY" OrElse RType = "TG" OrElse RType = "JS" OrElse RType = "MK" Then
                        If SW_KD Then
                            objWork.Def(0, j) = Nothing
                        Else
                            SW_KD = True
                        End If
                    End If
                End If
            Next
        End If

        ' PrcAndo with "SAVE" runs only once Def is final, including the canvas-4 clean-up.
        PrcAndo(Me, objWork, "SAVE")

        ' The redraw rectangle is the copied area moved by the offset and widened by (12 + 4) / 2
        ' = 8 units on every side. Example: (100,100)-(200,150) with moveX = moveY = 10 becomes
        ' (102,102)-(218,168), which at Zoom 2 is a 232 by 132 pixel clip.
        Point_Diff = 12
        ro2(0).X = ro2(0).X + (moveX - (Point_Diff + 4) / 2)
        ro2(1).X = ro2(1).X + (moveX + (Point_Diff + 4) / 2)
        ro2(0).Y = ro2(0).Y + (moveY - (Point_Diff + 4) / 2)
        ro2(1).Y = ro2(1).Y + (moveY + (Point_Diff + 4) / 2)

        rcClip.X = getScrPosFromDef_X(objWork, objWork.Zoom, ro2(0).X)
        rcClip.Y = getScrPosFromDef_Y(objWork, objWork.Zoom, ro2(0).Y)
        rcClip.Width = System.Math.Abs(ro2(1).X - ro2(0).X) * objWork.Zoom
        rcClip.Height = System.Math.Abs(ro2(1).Y - ro2(0).Y) * objWork.Zoom
        objCanvas = New System.Drawing.Region(rcClip)

        ' Only the clipped region is repainted, and the region is released after setMenuSelItem
        ' updates the menus.
        objWork.hRgn = drawCanbus(objWork, New classGDI(objWork), objCanvas)

        setMenuSelItem(objWork)

        objCanvas.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected parts through delDef, then calls iniCurParts, records with PrcAndo and
    ''' refreshes the canvas. Nothing happens while RotateSW is set.
    ''' </summary>
    Public Sub editDelete()
        If RotateSW Then Exit Sub
        Dim i As Integer
        Dim iCur As Integer
        Dim objWork As MainCanbus
        Dim PartType As String

        objWork = CType(chkOpenCanbus, MainCanbus)
        If IsNothing(objWork) Then Exit Sub
        ' G_CurParts ends in a spare slot, so UBound 0 means nothing is selected.
        If UBound(objWork.G_CurParts) <= 0 Then Exit Sub

        ' On canvas kind 4, every row whose start point (columns 3,4) equals its end point
        ' (columns 5,6) is appended to the selection, so zero-length parts go too. Each append
        ' fills the old spare slot and adds a new one. This only happens when something is already
        ' selected.
        If objWork.G_CurCbus = 4 Then
            For i = 0 To UBound(objWork.Def, 2) - 1
                If objWork.Def(3, i) = objWork.Def(5, i) And objWork.Def(4, i) = objWork.Def(6, i) Then
                    iCur = UBound(objWork.G_CurParts) + 1
                    ReDim Preserve objWork.G_CurParts(iCur)
                    objWork.G_CurParts(iCur - 1) = i
                End If
            Next
        End If

        ' On canvas kind 4, parts typed XY, TG, JS, MK or BW are skipped here even when selected.
        For i = 0 To UBound(objWork.G_CurParts) - 1
            PartType = getDefType("R", objWork.Def, objWork.G_CurParts(i))
            If objWork.G_CurCbus = 4 And (PartType = "XY" Or PartType = "TG" Or PartType = "JS" Or PartType = "MK" Or PartType = "BW") Then
                Continue For
            End If
            delDef(objWork.Def, objWork.G_CurParts(i))
        Next

        iniCurParts(objWork)

        PrcAndo(Me, objWork, "SAVE")

        objWork.Refresh()
    End Sub

    ''' <summary>
    ''' Both group menu items pass the open canvas to setGroup: True from the On item, False from
    ''' the Off item.
    ''' </summary>
    Private Sub mnuGoupOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupOn.Click
        Dim objWork As Object
        objWork = chkOpenCanbus()
        Call setGroup(CType(objWork, MainCanbus), True)
    End Sub

    Private Sub mnuGroupOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupOff.Click
        Dim objWork As Object
        objWork = chkOpenCanbus()
        Call setGroup(CType(objWork, MainCanbus), False)
    End Sub

    ''' <summary>
    ''' Passes the open canvas to the base class's setDbdata and repaints it. refresh is called late
    ''' bound because objWork is typed Object.
    ''' </summary>
    Private Sub setDbData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles setDbData.Click
        Dim objWork As Object

        objWork = chkOpenCanbus()
        If IsNothing(objWork) Then Exit Sub
        Call MyBase.setDbdata(objWork)
        objWork.refresh()
    End Sub

    ''' <summary>
    ''' Each of these handlers forwards a fixed key to selToolBarMain; the key, not the handler
    ''' name, decides the action.
    ''' </summary>
    Private Sub newOpenZumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("newOpenZumen")
    End Sub

    Private Sub newOpenRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("newOpenRoom")
    End Sub

    Private Sub newOpenMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("newOpenMap")
    End Sub

    Private Sub openZumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("openZumen")
    End Sub

    Private Sub openRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("openRoom")
    End Sub

    Private Sub openMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("openMap")
    End Sub

    Private Sub saveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("saveFile")
    End Sub

    Private Sub saveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("saveImage")
    End Sub

    Private Sub printZumen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("printZumen")
    End Sub

    Private Sub mentDBbaimai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("mentDbBaibai")
    End Sub

    Private Sub mentDBchintai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain("mentDbChintai")
    End Sub

    Private Sub insRoom_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insRoom.MouseLeave
    End Sub

    Private Sub insRoom_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles insRoom.MouseMove
    End Sub

    ''' <summary>
    ''' Rebuilds the parts palette for the button key pBtn. Some keys only switch the button group
    ''' (setGrpBase, setGrpInsRoom) or arm a drawing mode. The rest pick a folder of .prt files and
    ''' show one thumbnail per file in image mode, or a list plus one preview box otherwise.
    ''' </summary>
    Private Sub setSelImageList(ByVal pBtn As String)
        Dim c2 As Integer
        Dim sPath As String
        Dim sSubDir As String
        Dim c1 As Integer
        If pBtn = "" Then Exit Sub
        Dim objWork As Object
        objWork = chkOpenCanbus()
        ' Disposing a control removes it from pnlParts.Controls, so the loop walks down from the
        ' end to keep the remaining indexes valid.
        For c1 = pnlParts.Controls.Count - 1 To 0 Step -1
            pnlParts.Controls(c1).Dispose()
        Next
        pnlParts.Controls.Clear()
        lstParts.Items.Clear()

        Select Case pBtn
            Case "selBase0"
                Call setGrpBase(0)
            Case "selBase1"
                Call setGrpBase(1)
            Case "selBase2"
                Call setGrpBase(2)
            Case "selTop0"
                Call setGrpInsRoom(0)
            ' selTop0_1 to selTop0_5 arm drawing with a part code and cursor instead of filling
            ' the palette. selTop0_2 and selTop0_3 both draw HD and differ only in bTochi and the
            ' cursor.
            Case "selTop0_1"
                DrawSW = True
                DrawParts = "RR"
                Call setCursorAll(drawCursor)
            Case "selTop0_2"
                DrawSW = True
                DrawParts = "HD"
                bTochi = False
                Call setCursorAll(drawCursor)
            Case "selTop0_3"
                DrawSW = True
                DrawParts = "HD"
                bTochi = True
                Call setCursorAll(drawCursor2)
            Case "selTop0_4"
                DrawSW = True
                DrawParts = "SW"
                Call setCursorAll(drawCursor)
            Case "selTop0_5"
                DrawSW = True
                DrawParts = "RW"
                Call setCursorAll(drawCursor)
            Case "selTop1"
                Call setGrpInsRoom(1)
            Case "selTop2"
                Call setGrpInsRoom(2)
            Case "selTop3"
                Call setGrpInsRoom(3)
            Case "selTop4"
                Call setGrpInsRoom(4)
            Case Else
                ' The folder is RootPath's directory plus Room, Data or Parts and a subfolder
                ' chosen by key. The last key of each set (selTop1_7, selTop2_8, selTop3_10,
                ' selBase2_6) reads from Data. An unknown key exits inside this branch, after the
                ' palette has already been emptied.
                sPath = IO.Path.GetDirectoryName(RootPath) & "\Room"
                sSubDir = ""
                Select Case pBtn
                    Case "selTop1_1"
                        sSubDir = "\部屋\和室"
                    Case "selTop1_2"
                        sSubDir = "\部屋\洋室"
                    Case "selTop1_3"
                        sSubDir = "\部屋\水廻り"
                    Case "selTop1_4"
                        sSubDir = "\部屋\ＬＤＫ"
                    Case "selTop1_5"
                        sSubDir = "\部屋\収納"
                    Case "selTop1_6"
                        sSubDir = "\部屋\その他"
                    Case "selTop1_7"
                        sPath = IO.Path.GetDirectoryName(RootPath) & "\Data"
                        sSubDir = "\部屋"
                    Case "selTop2_1"
                        sSubDir = "\建具\片開き"
                    Case "selTop2_2"
                        sSubDir = "\建具\両開き"
                    Case "selTop2_3"
                        sSubDir = "\建具\引き込み"
                    Case "selTop2_4"
                        sSubDir = "\建具\引き違い"
                    Case "selTop2_5"
                        sSubDir = "\建具\折り戸"
                    Case "selTop2_6"
                        sSubDir = "\建具\出窓"
                    Case "selTop2_7"
                        sSubDir = "\建具\その他"
                    Case "selTop2_8"
                        sPath = IO.Path.GetDirectoryName(RootPath) & "\Data"
                        sSubDir = "\建具"
                    Case "selTop3_1"
                        sSubDir = "\住宅設備\バス"
                    Case "selTop3_2"
                        sSubDir = "\住宅設備\便器"
                    Case "selTop3_3"
                        sSubDir = "\住宅設備\キッチン"
                    Case "selTop3_4"
                        sSubDir = "\住宅設備\洗面台"
                    Case "selTop3_5"
                        sSubDir = "\住宅設備\外部"
                    Case "selTop3_6"
                        sSubDir = "\住宅設備\備品"
                    Case "selTop3_7"
                        sSubDir = "\住宅設備\階段"
                    Case "selTop3_8"
                        sSubDir = "\住宅設備\簡易用"
                    Case "selTop3_9"
                        sSubDir = "\住宅設備\その他"
                    Case "selTop3_10"
                        sPath = IO.Path.GetDirectoryName(RootPath) & "\Data"
                        sSubDir = "\住宅設備"
                    Case Else
                        sPath = IO.Path.GetDirectoryName(RootPath) & "\Parts"
                        Select Case pBtn
                            Case "selBase2_1"           'マーク１
                                sSubDir = "\マーク1"
                            Case "selBase2_2"
                                sSubDir = "\マーク2"
                            Case "selBase2_3"
                                sSubDir = "\記号"
                            Case "selBase2_4"
                                sSubDir = "\文字"
                            Case "selBase2_5"
                                sSubDir = "\その他"
                            Case "selBase2_6"
                                sPath = IO.Path.GetDirectoryName(RootPath) & "\Data"
                                sSubDir = "\部品"
                            Case Else
                                Exit Sub
                        End Select
                End Select
                ' These PaperInfo values form the frame drawImage fits each part into: at most 64
                ' by 64, a left margin of 20 and 5 elsewhere.
                PaperInfo.iMaxWidth = 64
                PaperInfo.iMaxHeight = 64
                PaperInfo.iMarginLeft = 20
                PaperInfo.iMarginTop = 5
                PaperInfo.iMarginRight = 5
                PaperInfo.iMarginBottom = 5
                PaperInfo.bGridSW = False
                PaperInfo.bPicSW = False
                files.Clear()
                ' Sorting keeps palette order, list order and files indexes in step. A missing
                ' folder makes GetFiles throw.
                files.AddRange(IO.Directory.GetFiles(sPath & sSubDir, "*.prt"))
                files.Sort()

                ' lblSum and pbSum keep one trailing empty slot past the last box.
                ReDim lblSum(0)
                ReDim pbSum(0)
                iSelParts = -1
                For c1 = 0 To files.Count - 1
                    lstParts.Items.Add(getFileName(CType(files(c1), String)))
                    ' In image mode every file gets a label and a box. In list mode only the first
                    ' file does, and that single box serves as the preview.
                    If chkImgMode.Checked Or ((Not chkImgMode.Checked) And (c1 = 0)) Then
                        ReDim Preserve lblSum(c1 + 1)
                        ReDim Preserve pbSum(c1 + 1)
                        lblSum(c1) = New Label
                        pbSum(c1) = New PictureBox
                        lblSum(c1).BackColor = Color.Transparent
                        lblSum(c1).BorderStyle = BorderStyle.None
                        lblSum(c1).Left = 4
                        lblSum(c1).Width = 90
                        lblSum(c1).Height = 12
                        pbSum(c1).BackColor = Color.White
                        pbSum(c1).BorderStyle = BorderStyle.None
                        pbSum(c1).Left = 8
                        pbSum(c1).Width = 90
                        pbSum(c1).Height = 64
                        pbSum(c1).Tag = files(c1)
                        pbSum(c1).Cursor = System.Windows.Forms.Cursors.Hand

                        ' Each entry takes 12 + 64 + 2 = 78 pixels, so for c1 = 2 the label sits
                        ' at 4 + 156 = 160 and its box at 174.
                        lblSum(c1).Top = 4 + (lblSum(c1).Height + pbSum(c1).Height + 2) * c1
                        pbSum(c1).Top = lblSum(c1).Top + lblSum(c1).Height + 2
                        Call drawImage(objWork, c1)
                        AddHandler pbSum(c1).Click, AddressOf Me.pbSum_Click
                        AddHandler pbSum(c1).MouseUp, AddressOf Me.pbSum_MouseUp

                    End If
                Next

                'クリックされぼたんの表示をコントロール(row)
                If pBtn.Substring(0, 8) = "selTop1_" Then
                    ' For room keys (selTop1_), pbSum.Length - 1 is the count of real boxes, and
                    ' the first part is preselected by splitting its Tag at the comma eleven
                    ' characters from the end. Example: "a.prt,0120000900" gives c2 = 5, file
                    ' "a.prt", width 1200 and height 900. Drawing mode XY is then armed with
                    ' fSrant reset to 0.
                    If pbSum.Length - 1 > 0 Then
                        c2 = CType(pbSum(0).Tag, String).Length - 11
                        sFilename = CType(pbSum(0).Tag, String).Substring(0, c2)
                        sFileWidthX = CType(CType(pbSum(0).Tag, String).Substring(c2 + 1, 5), Single)
                        sFileWidthY = CType(CType(pbSum(0).Tag, String).Substring(c2 + 6, 5), Single)
                        fSrant = 0
                        DrawSW = True
                        DrawParts = "XY"
                        pbSum(0).BackColor = Color.White
                        pbSum(0).BorderStyle = BorderStyle.FixedSingle
                    End If
                End If
                ' In list mode the first file is selected so the list and the preview start in
                ' step; in image mode iSelParts stays -1.
                If chkImgMode.Checked = False Then
                    iSelParts = 0
                    If lstParts.Items.Count > 0 Then
                        lstParts.SelectedIndex = iSelParts
                    End If
                End If
                ' The boxes join the panel only after all have been drawn.
                pnlParts.Controls.AddRange(lblSum)
                pnlParts.Controls.AddRange(pbSum)

        End Select
    End Sub

    ''' <summary>
    ''' Draws the thumbnail of part file files(pNo) into its picture box: pbSum(pNo) in image mode,
    ''' the single preview pbSum(0) in list mode. The label above it gets the file name, and the
    ''' box's Tag gets the file path, one separator and the part's width and height in canvas units
    ''' as two 5-digit numbers, which pbSum_Click and lstParts_SelectedIndexChanged read back. The
    ''' part is read with getPartsDef into CurDef and painted off screen by drawCurParts, with this
    ''' form as the frame: setSelImageList has set PaperInfo's margins, and ZoomEtc and OffsetP are
    ''' set here to fit the part. CurDef and the other values the reader changes are put back, so a
    ''' part being inserted is not disturbed.
    ''' </summary>
    Private Sub drawImage(ByVal pCanbus As Object, ByVal pNo As Integer)
        ' Out-of-range numbers and missing boxes are ignored, so callers need no checks of their
        ' own.
        If IsNothing(files) OrElse pNo < 0 OrElse pNo >= files.Count Then Exit Sub
        Dim iBox As Integer = pNo
        If Not chkImgMode.Checked Then iBox = 0
        If IsNothing(pbSum) OrElse iBox > UBound(pbSum) OrElse IsNothing(pbSum(iBox)) Then Exit Sub

        Dim pb As PictureBox = pbSum(iBox)
        Dim sFile As String = CStr(files(pNo))
        Dim wWidth As Single = 0
        Dim wHeight As Single = 0
        ' Sizes below 1 are raised to 1 because a zero-size Bitmap cannot be created.
        Dim bmp As New Bitmap(Math.Max(pb.Width, 1), Math.Max(pb.Height, 1))
        Dim img As Image = bmp
        Dim GDI As classGDI = Nothing
        ' getPartsDef and drawCurParts work on form state that part insertion also uses. That
        ' state is saved here and restored in Finally whatever happens.
        Dim keepDef(,) As Object = CurDef.Def
        Dim keepCtr As Integer = CurCtr
        Dim keepSize As String = sSize
        Dim keepOrent As Boolean = sOrent
        Dim keepRotate As Boolean = RotateSW
        Dim objReader As Object = pCanbus
        ' With no canvas open, the form itself is the reader.
        If IsNothing(objReader) Then objReader = Me

        Try
            GDI = New classGDI(img)
            GDI.setBrush(Color.White)
            If getPartsDef(objReader, sFile) Then
                ' A 10000 by 10000 bound is passed as the canvas size for the area calculation.
                Dim wArea() As PointF = getDefArea(CurDef.Def, False, 10000, 10000)
                wWidth = Math.Abs(wArea(1).X - wArea(0).X)
                wHeight = Math.Abs(wArea(1).Y - wArea(0).Y)
                ' The zoom fits the part within the smaller of the maximum size and the box minus
                ' margins. Example: a 90 by 64 box gives fW = Min(64, 65) = 64 and fH = Min(64,
                ' 54) = 54, so a 1200 by 900 part gets ZoomEtc = Min(0.0533, 0.06) = 0.0533.
                ' OffsetP moves the area's first corner to the origin.
                If wWidth > 0 And wHeight > 0 Then
                    Dim fW As Single = Math.Min(PaperInfo.iMaxWidth, pb.Width - PaperInfo.iMarginLeft - PaperInfo.iMarginRight)
                    Dim fH As Single = Math.Min(PaperInfo.iMaxHeight, pb.Height - PaperInfo.iMarginTop - PaperInfo.iMarginBottom)
                    ZoomEtc = Math.Min(fW / wWidth, fH / wHeight)
                    OffsetP = New Point(CInt(-wArea(0).X), CInt(-wArea(0).Y))
                    ' drawCanbus_core releases the GDI when it is done.
                    Dim wGDI As classGDI = GDI
                    GDI = Nothing
                    drawCurParts(Me, wGDI)
                End If
            End If
        Catch ex As Exception
            ' A failed read or draw is only traced. The bitmap is still shown, and whenever no
            ' size was measured the Tag carries 0 for both.
            Trace.WriteLine("drawImage " & sFile & ": " & ex.Message)
        Finally
            If Not IsNothing(GDI) Then GDI.freeGDI()
            ' sDrawProc is reset on every path out of the Try.
            sDrawProc = False
            CurDef.Def = keepDef
            CurCtr = keepCtr
            sSize = keepSize
            sOrent = keepOrent
            RotateSW = keepRotate
        End Try

        ' The previous thumbnail is disposed before the new one is set.
        If Not IsNothing(pb.Image) Then pb.Image.Dispose()
        pb.Image = bmp
        ' CInt rounds the sizes. Values up to 99999 exactly fill the five-digit fields that the
        ' readers take by position.
        pb.Tag = sFile & "," & Format(CInt(wWidth), "00000") & Format(CInt(wHeight), "00000")
        If Not IsNothing(lblSum) AndAlso iBox <= UBound(lblSum) AndAlso Not IsNothing(lblSum(iBox)) Then
            lblSum(iBox).Text = getFileName(sFile)
        End If
    End Sub

    ''' <summary>
    ''' The sender's Name is read late bound and used as the selToolBarMain key, so a button's Name
    ''' must match a key that method handles.
    ''' </summary>
    Private Sub toolBarMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        selToolBarMain(sender.name)
    End Sub

End Class
