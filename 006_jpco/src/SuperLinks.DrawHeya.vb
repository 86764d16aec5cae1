' Draws one entry from a two-dimensional definition table, then the rows after it that belong to
' the same group, and returns the region from drawing the first row. pDef is indexed as column
' then row, and pDefNo can optionally remap positions to row numbers. The first row is drawn as a
' thick line, a rectangle or a polygon, depending on its type code. Its style columns are
' rewritten in place so the shared draw helpers pick them up, and restored afterwards. The
' following rows are dispatched on characters three and four of column 0 until a row starting with
' two blanks, and the number of extra rows consumed is added to iCount so the caller can skip
' them.
Imports jp.co.act.common
Imports jp.co.act.graphics

Partial Public Class SuperLinks
    Inherits comMDIForm

    Public Function drawHeya(ByVal pObj As Object, ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pDefNo() As Integer, ByVal pPos As Integer) As System.Drawing.Region
        Dim NowdefNo As Integer
        Dim retReg As Region
        Dim Flag As Boolean = False

        ' Shared between the group loop and the HD/RW and ZG branches, which move it forward to
        ' skip rows they have already drawn.
        Dim i As Integer  'add 2010/12/29
        Dim arlCbus As Integer
        ' Rows live in the second dimension, so this is the last row index.
        Dim oDefUbound As Integer = UBound(pDef, 2)
        Dim wPenW As Short
        Dim wDetail, wType As String
        Dim CEscape, [CType], sFlow As Integer
        Dim wDefNo As Integer
        Dim wPoint1, wPoint2 As PointF
        Dim xx1 As Integer
        Dim myPolygon()() As PointF
        Dim i1, j2 As Integer
        Dim arrPoint() As PointF
        Dim i2 As Integer
        Dim arpOutP As Single
        Dim OutP()() As PointF
        Dim OldLineW As Single
        Dim CustomBufferP()() As PointF

        ' Without a map, pPos is the row itself; with one, an out-of-range pPos is swallowed and
        ' NowdefNo keeps its default of 0.
        If IsNothing(pDefNo) Then
            NowdefNo = pPos
        Else
            Try
                NowdefNo = pDefNo(pPos)
            Catch ex As Exception
            End Try
        End If
        ' -1 marks a missing width so the TG branch can substitute 10.
        wPenW = NVL(pDef(33, NowdefNo), -1)

        wDetail = getDefType("R", pDef, NowdefNo)
        arlCbus = 0
        ' pObj is late-bound; if it has no usable G_CurCbus the value stays 0 and none of the
        ' arlCbus = 4 red variants are taken.
        Try
            arlCbus = pObj.G_CurCbus
        Catch ex As Exception
        End Try

        ' Columns 22–24 are overwritten with red's R, G and B below, so the caller's values are
        ' kept here for restoring. pDef is an array, so even ByVal it is shared with the caller.
        CEscape = NVL(pDef(22, NowdefNo), 0)
        [CType] = NVL(pDef(23, NowdefNo), 0)
        sFlow = NVL(pDef(24, NowdefNo), 0)

        Try
            Select Case wDetail
                Case "TG"
                    ' Both endpoints are scaled, then the second is rotated about the first by
                    ' column 16 times GDI.Rad.
                    wPoint1 = New PointF(pDef(3, NowdefNo) * pZoom, pDef(4, NowdefNo) * pZoom)
                    wPoint2 = New PointF(pDef(5, NowdefNo) * pZoom, pDef(6, NowdefNo) * pZoom)
                    wPoint2 = GDI.GetRotatePoint(wPoint1, wPoint2, NVL(pDef(16, NowdefNo), 0) * GDI.Rad)
                    ' For example, a missing width (-1) becomes 10, so with pZoom 0.5 the arlCbus
                    ' = 4 path draws a rect 5 wide.
                    If wPenW <= 0 Then
                        wPenW = 10
                    End If
                    pDef(42, NowdefNo) = "0"
                    pDef(18, NowdefNo) = 0
                    If arlCbus = 4 Then
                        pDef(18, NowdefNo) = 3
                        pDef(22, NowdefNo) = Color.Red.R
                        pDef(23, NowdefNo) = Color.Red.G
                        pDef(24, NowdefNo) = Color.Red.B
                        ' Column 18 is 3 and the colour is red only for this call, then the
                        ' caller's values are put back.
                        retReg = drawPolygon(GDI, RegionSW, pLoc, pZoom, pDef, NowdefNo, GDI.GetLineRect(wPoint1, wPoint2, (wPenW * pZoom)))
                        pDef(18, NowdefNo) = 0
                        pDef(22, NowdefNo) = CEscape
                        pDef(23, NowdefNo) = [CType]
                        pDef(24, NowdefNo) = sFlow
                    Else
                        retReg = drawPolygon(GDI, RegionSW, pLoc, pZoom, pDef, NowdefNo, GDI.GetLineRect(wPoint1, wPoint2, (wPenW * Gzoom * 2 * pZoom)))
                    End If
                Case "XY", "ZG", "SW"
                    Dim wtype2 As String
                    Dim wLabel As String
                    Dim lsikiti As Single
                    ' These three columns are cleared while the first row is drawn and restored
                    ' afterwards.
                    wtype2 = pDef(42, NowdefNo)
                    wLabel = pDef(25, NowdefNo)
                    lsikiti = pDef(18, NowdefNo)

                    pDef(42, NowdefNo) = "0"
                    pDef(25, NowdefNo) = ""
                    pDef(18, NowdefNo) = 0
                    ' When the two corners share an x or a y, the entry is treated as a line and
                    ' drawn as a rect 36 × pZoom wide instead of a zero-area rectangle. VB's Or
                    ' evaluates both comparisons.
                    If pDef(3, NowdefNo) = pDef(5, NowdefNo) Or pDef(4, NowdefNo) = pDef(6, NowdefNo) Then
                        wPoint1 = New PointF(pDef(3, NowdefNo) * pZoom, pDef(4, NowdefNo) * pZoom)
                        wPoint2 = New PointF(pDef(5, NowdefNo) * pZoom, pDef(6, NowdefNo) * pZoom)
                        retReg = drawPolygon(GDI, RegionSW, pLoc, pZoom, pDef, NowdefNo, GDI.GetLineRect(wPoint1, wPoint2, 36.0 * pZoom))
                    Else
                        ' Only XY gets the red highlight here; ZG and SW are drawn with their own
                        ' colour.
                        If arlCbus = 4 And wDetail = "XY" Then
                            pDef(18, NowdefNo) = 3
                            pDef(22, NowdefNo) = Color.Red.R
                            pDef(23, NowdefNo) = Color.Red.G
                            pDef(24, NowdefNo) = Color.Red.B
                        End If
                        retReg = drawRect(GDI, RegionSW, pLoc, pZoom, pDef, NowdefNo)
                        pDef(22, NowdefNo) = CEscape
                        pDef(23, NowdefNo) = [CType]
                        pDef(24, NowdefNo) = sFlow
                    End If
                    pDef(42, NowdefNo) = wtype2
                    pDef(25, NowdefNo) = wLabel
                    pDef(18, NowdefNo) = lsikiti
                    ' SW keeps columns 42 and 25 cleared even after the restore.
                    Select Case wDetail
                        Case "SW"
                            pDef(42, NowdefNo) = "0"
                            pDef(25, NowdefNo) = ""
                    End Select
                Case Else
                    ' Column 18 is forced to 3 (red) or 0 for the draw and is left at 0
                    ' afterwards, not restored.
                    pDef(18, NowdefNo) = 0
                    If arlCbus = 4 Then
                        pDef(18, NowdefNo) = 3
                        pDef(22, NowdefNo) = Color.Red.R
                        pDef(23, NowdefNo) = Color.Red.G
                        pDef(24, NowdefNo) = Color.Red.B
                    End If
                    retReg = drawRect(GDI, RegionSW, pLoc, pZoom, pDef, NowdefNo)
                    pDef(18, NowdefNo) = 0
                    pDef(22, NowdefNo) = CEscape
                    pDef(23, NowdefNo) = [CType]
                    pDef(24, NowdefNo) = sFlow
            End Select
            ' The loop counter may be advanced inside the body. On exit, i is the row that ended
            ' the group, or oDefUbound if the group ran to the end.
            For i = pPos + 1 To oDefUbound - 1
                If IsNothing(pDefNo) Then
                    wDefNo = i
                ElseIf pDefNo.Length - 1 < i Then
                    wDefNo = i
                Else
                    wDefNo = pDefNo(i)
                End If
                If IsNothing(pDef(0, wDefNo)) = False Then
                    ' A missing type becomes four spaces, so the Substring calls below cannot run
                    ' past the end.
                    wType = NVL(pDef(0, wDefNo), Space(4))
                    If wType.Substring(0, 2) = Space(2) Then
                        Exit For
                    End If
                    Select Case wType.Substring(2, 2)
                        Case "HD", "RW"
                            ' For the XY owner, the wall is drawn with the owner row's style
                            ' rather than the HD/RW row's.
                            myPolygon = getDefPolygon(pLoc, pZoom, pDef, wDefNo)
                            If wDetail = "XY" Then
                                drawPolygonWall(pObj, GDI, False, pLoc, pZoom, pDef, NowdefNo, myPolygon)
                            Else
                                ' Consecutive duplicate points are dropped, e.g. (0,0),(0,0),(5,0)
                                ' becomes (0,0),(5,0). The first point is seeded so the comparison
                                ' always has a previous point.
                                i2 = 0
                                ReDim arrPoint(i2)
                                arrPoint(0) = myPolygon(0)(0)   'add 2010/12/29
                                For i1 = 0 To myPolygon.Length - 1
                                    For j2 = 0 To myPolygon(i1).Length - 1
                                        If arrPoint(i2).X <> myPolygon(i1)(j2).X Or arrPoint(i2).Y <> myPolygon(i1)(j2).Y Then
                                            i2 = i2 + 1
                                            ReDim Preserve arrPoint(i2)
                                            arrPoint(i2) = myPolygon(i1)(j2)
                                        End If
                                    Next
                                Next
                                If wDetail = "SW" Then
                                    arpOutP = NVL(pDef(33, NowdefNo), 0)
                                    arpOutP = 0
                                    ' The outline is taken at (72 − arpOutP) × Gzoom × pZoom from
                                    ' the first ring and passed to drawStailway with a white
                                    ' colour.
                                    OutP = getOutlinePoints(GDI, myPolygon(0), (72 - arpOutP) * Gzoom * pZoom, False)

                                    drawStailway(GDI, New PointF(0, 0), OutP, arpOutP * Gzoom * pZoom, Gzoom * pZoom, Color.White)

                                End If

                                If wDetail = "ZG" And getDefLineStyle(NowdefNo, pDef) = Drawing2D.DashStyle.Custom Then
                                    GDI.setPenCap(1, 1, 1)
                                    OldLineW = NVL(pDef(18, NowdefNo), 0) 'add 2012/08/24
                                    ' A width below 2 is raised to 2, so the buffer outline never
                                    ' collapses onto the polygon.
                                    If OldLineW < 2 Then
                                        OldLineW = 2
                                    End If
                                    CustomBufferP = getOutlinePoints(GDI, myPolygon(0), OldLineW * Gzoom * pZoom, False)
                                    If setFillBrush(GDI, pDef, NowdefNo, pZoom) Then
                                        GDI.setPenWidth(0)
                                        GDI.drawPolygon(False, True, New PointF(0, 0), myPolygon)
                                        ' Each buffer quad except the last is filled.
                                        For j2 = 0 To UBound(CustomBufferP) - 1
                                            GDI.drawPolygon(False, True, New PointF(0, 0), CustomBufferP(j2))
                                        Next
                                    End If
                                    GDI.setPenWidth(1)
                                    For j2 = 0 To UBound(CustomBufferP) - 1
                                        ' Each quad is drawn as its two long edges, corner 0 to 3
                                        ' and corner 1 to 2.
                                        GDI.drawLine(False, New PointF(0, 0), CustomBufferP(j2)(0).X, CustomBufferP(j2)(0).Y, CustomBufferP(j2)(3).X, CustomBufferP(j2)(3).Y)
                                        GDI.drawLine(False, New PointF(0, 0), CustomBufferP(j2)(1).X, CustomBufferP(j2)(1).Y, CustomBufferP(j2)(2).X, CustomBufferP(j2)(2).Y)
                                    Next
                                Else
                                    drawPolyLine(GDI, False, New PointF(0, 0), pZoom * Gzoom, pDef, NowdefNo, arrPoint)
                                End If

                            End If

                            ' This scans raw rows from this one and counts every consecutive HD/RW
                            ' row. The count includes the current row, hence the −1 below. For
                            ' example, HD rows at 5–7 then LI at 8 leave i at 7, so Next resumes
                            ' at 8.
                            For xx1 = wDefNo To oDefUbound - 1
                                If IsNothing(pDef(0, xx1)) = False Then
                                    If getDefType("L", pDef, xx1) = Space(2) Then
                                        Exit For
                                    End If
                                    If getDefType("R", pDef, xx1) = "HD" Or getDefType("R", pDef, xx1) = "RW" Then
                                        i = i + 1
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            i = i - 1
                        Case "ZG"
                            ' The polygon is read from the next row.
                            myPolygon = getDefPolygon(pLoc, pZoom, pDef, wDefNo + 1)
                            If IsNothing(myPolygon(0)) Then
                            Else
                                i2 = 0
                                ReDim arrPoint(i2)
                                arrPoint(0) = myPolygon(0)(0)
                                For i1 = 0 To myPolygon.Length - 1
                                    For j2 = 0 To myPolygon(i1).Length - 1
                                        If arrPoint(i2).X <> myPolygon(i1)(j2).X Or arrPoint(i2).Y <> myPolygon(i1)(j2).Y Then
                                            i2 = i2 + 1
                                            ReDim Preserve arrPoint(i2)
                                            arrPoint(i2) = myPolygon(i1)(j2)
                                        End If
                                    Next
                                Next
                                If setFillBrush(GDI, pDef, wDefNo, pZoom) Then
                                    ' Column 18 is zeroed during the fill and restored, so the
                                    ' outline is drawn once, by drawPolyLine.
                                    OldLineW = pDef(18, wDefNo)
                                    pDef(18, wDefNo) = 0
                                    drawPolygon(GDI, False, New PointF(0, 0), pZoom, pDef, wDefNo, arrPoint)
                                    pDef(18, wDefNo) = OldLineW
                                End If
                                drawPolyLine(GDI, False, New PointF(0, 0), pZoom, pDef, wDefNo, arrPoint)
                                ' Skips one row per point after the first, e.g. 4 distinct points
                                ' advance i by 3.
                                i = i + (arrPoint.Length - 1)
                            End If
                        Case "TX"
                            ' Text rows appear only when sDspName is set, or always under an MK
                            ' owner, which also gives them its column 16.
                            If sDspName = True Or wDetail = "MK" Then
                                If wDetail = "MK" Then
                                    pDef(16, wDefNo) = pDef(16, NowdefNo)
                                End If
                                drawText(GDI, False, pLoc, pZoom, pDef, wDefNo)
                            End If
                        Case "LI"
                            drawLine(GDI, False, pLoc, pZoom, pDef, wDefNo)
                        Case "RC"
                            drawRect(GDI, False, pLoc, pZoom, pDef, wDefNo)
                        Case "CI"
                            drawCircle(GDI, False, pLoc, pZoom, pDef, wDefNo)
                        Case "CR"
                            drawCurve(GDI, False, pLoc, pZoom, pDef, wDefNo)
                        Case "BW"
                            ' Unlike LI, RC, CI and CR, these two receive the caller's RegionSW.
                            drawTgBW(GDI, RegionSW, pLoc, pZoom, pDef, wDefNo)
                        Case "WD"
                            drawRound(GDI, RegionSW, pLoc, pZoom, pDef, wDefNo)
                    End Select
                End If
            Next
            ' For example, with pPos 10 and the loop ending at i = 14, rows 11–13 were consumed
            ' and iCount grows by 3.
            iCount = iCount + (i - (pPos + 1))
        Catch ex As Exception
        Finally
        End Try
        ' Only the first row's draw sets retReg; the group rows never change it.
        Return retReg
    End Function

End Class
