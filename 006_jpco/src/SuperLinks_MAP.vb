' Draws road-like map shapes. Each drawMap function reads coordinates and a width from one row, or
' a run of rows, of the two-dimensional definition array pDef and scales them by pZoom. It turns
' the centre line into a closed outline polygon, fills it through classGDI and returns the fill
' region. drawMapRD, drawMapRD_Core and drawMapRT also stroke the outline with RoadLine and union
' a clone of the region into ObjRgn of the MainCanbus passed as pObj, so that object gathers the
' area of each shape drawn for it. drawMapRDS and drawMapRDZ only choose the outline method of
' drawMapRD_Core.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports jp.co.act.commonFunction.util
Imports jp.co.act.graphics

Partial Class SuperLinks

    Inherits comMDIForm

    '------------------ Create Map --------------------
    ''' <summary>
    ''' Draws one widened road from three points in pDef row pPos and returns its region. It also
    ''' merges a copy of that region into the owner's ObjRgn. pObj must be a MainCanbus.
    ''' </summary>
    Public Function drawMapRD(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                              ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        Dim wRgn As Region
        Dim mPoint(2) As PointF 'ʒuPƒ|ƒCƒ“ƒg
        Dim wPoint() As PointF 'Ž²—
        Dim wp2() As PointF 'ƒ|ƒŠ—‰æ—p
        Dim wRgn2 As Region
        Dim MidLine As Single
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)

        'ŠK’iƒ|ƒoƒX
        MidLine = 10 'ï•iƒAƒbƒvj

        ' The start point comes from columns 50/51 and the end point from 52/53, with columns
        ' 54/55 as the middle point; each coordinate is scaled by pZoom and rounded to whole
        ' units.
        mPoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
        mPoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
        mPoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
        mPoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
        mPoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
        mPoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)
        ' getWindPoint expands the three points into a centre polyline using the constant 10 set
        ' above; its length n (wPoint.Length) is used below to split the outline array into its
        ' two sides.
        wPoint = getWindPoint(GDI, mPoint, MidLine)
        Try
            Dim w As Single
            ' Half of the width in column 30, scaled by both the map zoom and Gzoom; e.g. width 8,
            ' pZoom 0.5, Gzoom 2 gives w = 4.
            w = ((((pDef(30, pPos) / 2) * pZoom) * Gzoom))
            wp2 = getWindRgnPoint(GDI, wPoint, w)
            'Ž²—‚ð”újƒ|ƒŠ—
            GDI.setPenWidth(0)
            ' Width 0 so the fill has no border; the region returned here is the one merged into
            ' ObjRgn and returned to the caller.
            wRgn = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, wp2)
            'ƒ|ƒŠ—‚ðŒ‹‚ÔüiŽ²—‚ð‚È‚¼‚·j
            GDI.setPenWidth(1)
            Dim j As Integer
            '@@”ðŽórrfRdRs
            For j = 1 To wPoint.Length - 1
                RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, wp2(j), wp2(j + 1))
            Next j
            RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, wp2(1), wp2(0))
            '@@ˆó
            Dim k As Integer '@@
            For j = wPoint.Length + 1 To wp2.Length - 1
                k = j + 1
                ' The last outline point closes back to index 0.
                If j = wp2.Length - 1 Then
                    k = 0
                End If
                RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, wp2(j), wp2(k))
            Next j
            RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, wp2(wPoint.Length), wp2(wPoint.Length + 1))
            ' A clone is merged so the returned wRgn stays separate from ObjRgn; when ObjRgn
            ' already exists the clone is only needed for the Union and is disposed afterwards.
            wRgn2 = wRgn.Clone()
            If IsNothing(CType(pObj, MainCanbus).ObjRgn) Then
                CType(pObj, MainCanbus).ObjRgn = wRgn2
            Else
                CType(pObj, MainCanbus).ObjRgn.Union(wRgn2)
                wRgn2.Dispose()
            End If
            drawMapRD = wRgn
        Finally

        End Try
    End Function
    '2009.10.06 floor 2009.09.£@start
    Public Function drawMapRDS(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                               ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        ' "S" makes drawMapRD_Core build the outline from wind points.
        drawMapRDS = drawMapRD_Core("S", GDI, RegionSW, pObj, pLoc, pZoom, pDef, pPos)
    End Function
    Public Function drawMapRDZ(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                               ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        ' "Z" makes drawMapRD_Core build the outline with getOutlinePoints.
        drawMapRDZ = drawMapRD_Core("Z", GDI, RegionSW, pObj, pLoc, pZoom, pDef, pPos)
    End Function
    ''' <summary>
    ''' Builds one road from the run of rows that follow pPos, so that several definition rows form
    ''' a single outline; kbn chooses how the outline is made.
    ''' </summary>
    Public Function drawMapRD_Core(ByVal kbn As String, ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                              ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        'ƒ|ƒŠ—ÀŒ^
        Dim wRgn As Region
        Dim EOR_Index As Integer
        Dim mPoint() As PointF 'ʒuPƒ|ƒCƒ“ƒg
        Dim sCount As Integer 'Ž_­ÚŒ‹“_
        Dim i As Integer ' ·‚¢zoom‚ÌŒã‚ë‚ðƒhƒƒbƒ‚µ‚È‚¢
        Dim wtype1, wtype2 As String
        Dim wLen As Single
        Dim wRgn2 As Region
        Dim rPoint() As PointF
        Dim ri As Integer
        'ŠK’iƒ|ƒoƒX
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)

        ' The scan stops before the last index of the second dimension of pDef, at the first empty
        ' row, or at the first row whose "L" type is neither RS nor RZ.
        EOR_Index = UBound(pDef, 2) '@@sCount = "Ž_­ÚŒ‹“_(-1)"
        sCount = 0 '@@"Ž_­ÚŒ‹“_(-1)"
        ReDim mPoint(0)
        For i = pPos + 1 To EOR_Index - 1
            If IsNothing(pDef(0, i)) Then Exit For 'ƒf[ƒ^•¡”‚Ì‚Æ‚«
            wtype1 = getDefType("L", pDef, i)
            wtype2 = getDefType("R", pDef, i)
            If wtype1 <> "RS" And wtype1 <> "RZ" Then
                Exit For
            End If
            ' sCount is 0 only on the first pass (row pPos+1), which supplies the start point;
            ' each accepted row then appends its end point from columns 52/53, unrounded. If no
            ' row qualifies, mPoint keeps a single point at the origin.
            If sCount = 0 Then
                mPoint(sCount).X = pDef(50, pPos + 1) * pZoom
                mPoint(sCount).Y = pDef(51, pPos + 1) * pZoom
            End If
            sCount += 1
            ReDim Preserve mPoint(sCount)
            mPoint(sCount).X = pDef(52, i) * pZoom
            mPoint(sCount).Y = pDef(53, i) * pZoom
        Next i
        ' Adds the number of rows consumed minus one to iCount; e.g. pPos 5 with rows 6 to 8
        ' accepted and row 9 rejected leaves i = 9 and adds 2.
        iCount += ((i - 1) - (pPos + 1))

        Dim wPath As System.Drawing.Drawing2D.GraphicsPath
        wPath = New System.Drawing.Drawing2D.GraphicsPath
        Try
            ' Same half-width formula as drawMapRD.
            wLen = ((pDef(30, pPos) / 2) * Gzoom) * pZoom
            Dim mPT() As PointF '104
            If kbn = "Z" Then
                mPT = mPoint
                Dim bPoint()() As PointF
                ' The outline is built from the full width (wLen*2). With U = UBound(bPoint),
                ' rPoint holds 2*U+2 points: points 0 and 1 of entry 0, point 2 of entries 0 to
                ' U-1 going forward, then point 3 of the same entries going back. Example: U = 2
                ' gives b0(0), b0(1), b0(2), b1(2), b1(3), b0(3).
                bPoint = getOutlinePoints(GDI, mPT, wLen * 2, False)
                ReDim rPoint(UBound(bPoint) * 2 + 1)
                rPoint(0) = bPoint(0)(0)
                rPoint(1) = bPoint(0)(1)
                i = 1
                For ri = 0 To UBound(bPoint) - 1
                    i += 1
                    rPoint(i) = bPoint(ri)(2)
                Next ri
                For ri = UBound(bPoint) - 1 To 0 Step -1
                    i += 1
                    rPoint(i) = bPoint(ri)(3)
                Next ri
            Else
                ' Here the points go through the getWindPoint overload without GDI, using 0.7, and
                ' then through the same outline routine as drawMapRD.
                mPT = getWindPoint(mPoint, 0.7) '@104
                rPoint = getWindRgnPoint(GDI, mPT, wLen)
            End If
            'Ž²—‚ð”újƒ|ƒŠ—
            GDI.setPenWidth(0)
            wRgn = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, rPoint)
            'ƒ|ƒŠ—‚ðŒ‹‚ÔüiŽ²—‚ð‚È‚¼‚·j
            GDI.setPenWidth(1)
            Dim j As Integer
            '@@”ðŽórrfRdRs
            For j = 1 To mPT.Length - 1
                RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(j), rPoint(j + 1))
            Next j
            RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(1), rPoint(0))
            '@@ˆó
            Dim k As Integer '@@104
            For j = mPT.Length + 1 To rPoint.Length - 1
                k = j + 1
                If j = rPoint.Length - 1 Then
                    k = 0
                End If
                RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(j), rPoint(k))
            Next j
            RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(mPT.Length), rPoint(mPT.Length + 1))
            ' The clone is unioned into ObjRgn; the returned wRgn remains the caller's.
            wRgn2 = wRgn.Clone()
            If IsNothing(CType(pObj, MainCanbus).ObjRgn) Then
                CType(pObj, MainCanbus).ObjRgn = wRgn2
            Else
                CType(pObj, MainCanbus).ObjRgn.Union(wRgn2)
            End If
            drawMapRD_Core = wRgn
        Finally
            wPath.Dispose()
        End Try
    End Function
    '2009.10.06 floor 2009.09.£@end

    '------------------ Create Map --------------------
    Public Function drawMapRT(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                              ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region

        'ƒ|ƒŠ—ÀŒ^
        Dim wRgn As Region
        Dim mPoint(2) As PointF 'ʒuPƒ|ƒCƒ“ƒg
        Dim rPoint() As PointF 'ƒ|ƒŠ—‰æ—p
        Dim j As Integer
        Dim rRgn As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)

        ' Unlike drawMapRD, the points are not rounded, and columns 52/53 give the middle point
        ' while 54/55 give the last.
        mPoint(0).X = pDef(50, pPos) * pZoom
        mPoint(0).Y = pDef(51, pPos) * pZoom
        mPoint(1).X = pDef(52, pPos) * pZoom
        mPoint(1).Y = pDef(53, pPos) * pZoom
        mPoint(2).X = pDef(54, pPos) * pZoom
        mPoint(2).Y = pDef(55, pPos) * pZoom
        ' getRoundPoint turns the three points into the outline; a Nothing result ends the
        ' function with Nothing and nothing drawn.
        rPoint = getRoundPoint(mPoint, False)
        Try
            If IsNothing(rPoint) Then
                drawMapRT = Nothing
                Exit Function
            End If
            'ƒ|ƒŠ—
            GDI.setPenWidth(0)
            ' With two points or fewer there is no area to fill, so a line between the first two
            ' input points is drawn and its region is used instead.
            If rPoint.Length <= 2 Then
                wRgn = GDI.drawLine(True, pLoc, mPoint(0).X, mPoint(0).Y, mPoint(1).X, mPoint(1).Y)
            Else
                wRgn = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, rPoint)
            End If
            'ƒ|ƒŠ—‚ðŒ‹‚ÔüiŽ²—‚ð‚È‚¼‚·j
            GDI.setPenWidth(1)
            ' Strokes each consecutive pair of outline points, then the closing edge from the last
            ' point back to the first.
            For j = 1 To rPoint.Length - 1
                RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(j - 1), rPoint(j))
            Next j
            RoadLine(GDI, pLoc, CType(pObj, MainCanbus).ObjRgn, rPoint(0), rPoint(rPoint.Length - 1))
            rRgn = wRgn.Clone()
            If IsNothing(CType(pObj, MainCanbus).ObjRgn) Then
                CType(pObj, MainCanbus).ObjRgn = rRgn
            Else
                CType(pObj, MainCanbus).ObjRgn.Union(rRgn)
            End If
            ' Assigned only at the end, so an exception anywhere in the Try is swallowed by the
            ' Catch below and the function returns Nothing.
            drawMapRT = wRgn
        Catch
            '*ERROR.013Ž²œ¤‚ÌÝ’èƒ~ƒX
        Finally
        End Try

    End Function
    Public Function drawMapRH(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pObj As Object, _
                              ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)

        'ŠK’iƒ|ƒoƒX

        Dim mPoint(2) As PointF
        ' Same point order and rounding as drawMapRD.
        mPoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
        mPoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
        mPoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
        mPoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
        mPoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
        mPoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)


        Dim wPoint() As PointF 'ƒ|ƒŠ—‰   '' 20110221 add
        Dim wp2() As PointF 'ƒ|ƒŠ—‰æ—p
        Dim ArcLine As Single
        Dim wRgn3 As Region
        Dim j As Integer

        ArcLine = 10 'ï•iƒAƒbƒvj
        wPoint = getWindPoint(GDI, mPoint, ArcLine)
        Dim wPath As System.Drawing.Drawing2D.GraphicsPath
        wPath = New System.Drawing.Drawing2D.GraphicsPath
        Try
            Dim w As Single
            ' The width is 1.5 times that of drawMapRD: a column 30 value of 4 with both zooms at
            ' 1 gives w = 3 rather than 2.
            w = (((pDef(30, pPos) * 1.5) / 2) * Gzoom) * pZoom
            wp2 = getWindRgnPoint(GDI, wPoint, w)
            'Ž²—‚ð”újƒ|ƒŠ—
            GDI.setPenWidth(0)
            ' Unlike drawMapRD, this region is only returned and is not merged into ObjRgn.
            wRgn3 = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, wp2)

            'ƒ|ƒŠ—‚ðŒ‹‚ÔüiŽ²—‚ð‚È‚¼‚·j
            GDI.setPenWidth(1)
            '@@”ðŽórrfRdRs
            For j = 1 To wPoint.Length - 1
                ' The sides are drawn with plain drawLine rather than RoadLine, and only the two
                ' side runs are stroked; the edges 1 to 0 and n to n+1 are left open.
                GDI.drawLine(False, pLoc, wp2(j).X, wp2(j).Y, wp2(j + 1).X, wp2(j + 1).Y)
            Next j
            '@@ˆó
            Dim k As Integer
            For j = wPoint.Length + 1 To wp2.Length - 1
                k = j + 1
                If j = wp2.Length - 1 Then
                    k = 0
                End If
                GDI.drawLine(False, pLoc, wp2(j).X, wp2(j).Y, wp2(k).X, wp2(k).Y)
            Next j
            ' A dashed line then follows the centre polyline wPoint over the filled shape; the
            ' dash style stays set after return, and each draw function here sets Solid again
            ' before drawing.
            GDI.setPenStyle(Drawing2D.DashStyle.Dash)
            GDI.setPenWidth(1)

            For j = 0 To wPoint.Length - 2
                GDI.drawLine(False, pLoc, wPoint(j).X, wPoint(j).Y, wPoint(j + 1).X, wPoint(j + 1).Y)
            Next j
            drawMapRH = wRgn3

        Finally
            wPath.Dispose()
        End Try

    End Function

End Class
