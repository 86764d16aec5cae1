' Draws three kinds of straight map line element as filled shapes and provides the geometry
' helpers they share. Each draw routine reads its end points from rows 50–53 of the pDef table at
' column pPos and scales them by pZoom. It then widens the segment with getWindSpanPoint, using a
' width from row 30 times Gzoom and pZoom, fills the shape through classGDI and returns the fill's
' Region. RoadLine takes such a Region and draws a line only where it lies outside it. The
' remaining helpers turn point lists into offset outlines or sampled curves.
Imports jp.co.act.graphics
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region " 線要素 "
    ''' <summary>
    ''' Fills a gray polygon around the segment, spanning half of row 30 on each side. Each end gets
    ''' two extra corner points at wr/2 from the 225 and 315 angle arguments, so the ends are cut at
    ''' angles instead of square. Example: row 30 = 10 with Gzoom and pZoom of 1 gives wr 5 and
    ''' corner offsets 2.5.
    ''' </summary>
    Public Function drawMapTN(ByVal GDI As classGDI, _
        ByVal RegionSW As Boolean, _
        ByVal pObj As Object, _
        ByVal pLoc As PointF, _
        ByVal pZoom As Single, _
        ByVal pDef As Object, _
        ByVal pPos As Integer _
        ) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        drawMapTN = Nothing
        Dim p(1) As PointF
        p(0).X = pDef(50, pPos) * pZoom
        p(0).Y = pDef(51, pPos) * pZoom
        p(1).X = pDef(52, pPos) * pZoom
        p(1).Y = pDef(53, pPos) * pZoom
        Using wPath As New Drawing2D.GraphicsPath
            GDI.setPenWidth(1)
            GDI.setBrush(Color.Gray)
            Dim wr As Single = ((pDef(30, pPos) / 2) * Gzoom) * pZoom
            Dim p01() As PointF = getWindSpanPoint(GDI, p(0), p(1), wr, 0)
            Dim p10() As PointF = getWindSpanPoint(GDI, p(1), p(0), wr, 0)
            Dim p01R() As PointF = getWindSpanPoint(GDI, p01(0), p01(1), wr / 2, 225 * GDI.Rad)
            Dim p01L() As PointF = getWindSpanPoint(GDI, p01(1), p01(0), wr / 2, 315 * GDI.Rad)
            Dim p10R() As PointF = getWindSpanPoint(GDI, p10(0), p10(1), wr / 2, 225 * GDI.Rad)
            Dim p10L() As PointF = getWindSpanPoint(GDI, p10(1), p10(0), wr / 2, 315 * GDI.Rad)
            ' Points run right side at the start, its two corner points, left side at the start,
            ' then the same from the far end. p10 is built with the direction reversed, so its
            ' index 0 lies on the start's left side and the outline goes round without crossing
            ' itself.
            Dim pt() As PointF = {p01(0), p01R(1), p01L(1), p01(1), p10(0), p10R(1), p10L(1), p10(1)}
            drawMapTN = GDI.drawPolygon(True, True, pLoc, pt)
        End Using
    End Function
    ''' <summary>
    ''' Fills a white band with half-width row 30 + 2.5 (10 gives 12.5), with the pen width cleared.
    ''' It then strokes the two long edges and four short wings of length wr from the corners. The
    ''' returned Region covers only the filled band, not the wings.
    ''' </summary>
    Public Function drawMapBR(ByVal GDI As classGDI, _
        ByVal RegionSW As Boolean, _
        ByVal pObj As Object, _
        ByVal pLoc As PointF, _
        ByVal pZoom As Single, _
        ByVal pDef As Object, _
        ByVal pPos As Integer _
        ) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        drawMapBR = Nothing
        Dim p(2) As PointF
        p(0).X = pDef(50, pPos) * pZoom
        p(0).Y = pDef(51, pPos) * pZoom
        p(1).X = pDef(52, pPos) * pZoom
        p(1).Y = pDef(53, pPos) * pZoom
        Using wPath As New Drawing2D.GraphicsPath
            Dim wr As Single = ((pDef(30, pPos) + 2.5) * Gzoom) * pZoom
            Dim p01() As PointF = getWindSpanPoint(GDI, p(0), p(1), wr, 0)
            Dim p10() As PointF = getWindSpanPoint(GDI, p(1), p(0), wr, 0)
            Dim pt() As PointF = {p01(0), p01(1), p10(0), p10(1)}
            GDI.setPenWidth(Nothing)
            GDI.setBrush(Color.White)
            Dim reg As Region = GDI.drawPolygon(True, True, pLoc, pt)
            GDI.setPenWidth(1)
            ' Reversing the direction flips sides, so p01(0) and p10(1) both lie on one side and
            ' these two calls draw the long edges, not diagonals.
            GDI.drawLine(False, pLoc, p01(0).X, p01(0).Y, p10(1).X, p10(1).Y)
            GDI.drawLine(False, pLoc, p01(1).X, p01(1).Y, p10(0).X, p10(0).Y)

            Dim R01() As PointF = getWindSpanPoint(GDI, p01(0), p01(1), wr, 45 * GDI.Rad)
            GDI.drawLine(False, pLoc, p01(0).X, p01(0).Y, R01(1).X, R01(1).Y)
            Dim L01() As PointF = getWindSpanPoint(GDI, p01(1), p01(0), wr, 135 * GDI.Rad)
            GDI.drawLine(False, pLoc, p01(1).X, p01(1).Y, L01(1).X, L01(1).Y)

            Dim R10() As PointF = getWindSpanPoint(GDI, p10(0), p10(1), wr, 45 * GDI.Rad)
            GDI.drawLine(False, pLoc, p10(0).X, p10(0).Y, R10(1).X, R10(1).Y)
            Dim L10() As PointF = getWindSpanPoint(GDI, p10(1), p10(0), wr, 135 * GDI.Rad)
            GDI.drawLine(False, pLoc, p10(1).X, p10(1).Y, L10(1).X, L10(1).Y)

            drawMapBR = reg
        End Using
    End Function
    ''' <summary>
    ''' Fills a white box with half-width 4/5 of row 30 and writes row 36's text along the segment
    ''' inside a wider frame. Only the box's Region is returned.
    ''' </summary>
    Public Function drawMapST(ByVal GDI As classGDI, _
        ByVal RegionSW As Boolean, _
        ByVal pObj As Object, _
        ByVal pLoc As PointF, _
        ByVal pZoom As Single, _
        ByVal pDef As Object, _
        ByVal pPos As Integer _
        ) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        drawMapST = Nothing
        Dim p(1) As PointF
        p(0).X = pDef(50, pPos) * pZoom
        p(0).Y = pDef(51, pPos) * pZoom
        p(1).X = pDef(52, pPos) * pZoom
        p(1).Y = pDef(53, pPos) * pZoom
        Using wPath As New Drawing2D.GraphicsPath
            Dim wr As Single = ((pDef(30, pPos) * 4 / 5) * Gzoom) * pZoom
            Dim p01() As PointF = getWindSpanPoint(GDI, p(0), p(1), wr, 0)
            Dim p10() As PointF = getWindSpanPoint(GDI, p(1), p(0), wr, 0)
            Dim pt() As PointF = {p01(0), p01(1), p10(0), p10(1)}
            GDI.setPenWidth(1)
            GDI.setBrush(Color.White)
            Dim reg As Region = GDI.drawPolygon(True, True, pLoc, pt)
            ' ・文字情報
            GDI.TextInfo.TargetText = pDef(36, pPos)         '   文字内容
            GDI.TextInfo.FontName = pDef(35, pPos)           '   フォント
            GDI.TextInfo.FontSize = (NVL(pDef(34, pPos), 8) * Gzoom) * pZoom    '   サイズ
            GDI.TextInfo.FontTate = CStr(pDef(28, pPos))           '   縦書きフラグ
            GDI.TextInfo.FontStyle = CStr(pDef(33, pPos)).Substring(0, 1)  '   スタイル
            GDI.TextInfo.TextAlign = CStr(pDef(33, pPos)).Substring(1, 1)  '   水平位置
            GDI.TextInfo.TextValign = CStr(pDef(33, pPos)).Substring(2, 1) '   垂直位置
            GDI.TextInfo.TextPos = CStr(pDef(33, pPos)).Substring(3, 1)    '   位置＆角度
            ' The angle follows p(0) to p(1), so the text runs along the line.
            GDI.TextInfo.TextAngle = GDI.GetAngle(p(0), p(1), 0) * GDI.RADDO
            ' 5/3 is divided before the addition. Row 30 = 10 therefore gives about 11.67 per
            ' side, wider than the box's 8, and these wider corners become the frame passed to
            ' drawText.
            wr = ((pDef(30, pPos) + 5 / 3) * Gzoom) * pZoom
            p01 = getWindSpanPoint(GDI, p(0), p(1), wr, 0)
            p10 = getWindSpanPoint(GDI, p(1), p(0), wr, 0)
            GDI.setPenWidth(Nothing)
            GDI.drawText(False, False, pLoc, p01(0), p10(0), p01(1), p10(1), GDI.TextInfo)
            drawMapST = reg
        End Using
    End Function
    ''' <summary>
    ''' Draws p1 to p2 shifted by pLoc, leaving out the stretches inside pRgn; with no region the
    ''' whole line is drawn. Coordinates are rounded so the walk below advances one pixel per step.
    ''' Both paths give back Nothing.
    ''' </summary>
    Public Function RoadLine(ByVal GDI As classGDI, ByVal pLoc As PointF, ByVal pRgn As Region, ByVal p1 As PointF, ByVal p2 As PointF)
        Dim ox As Single = Math.Round(p1.X + pLoc.X)
        Dim oy As Single = Math.Round(p1.Y + pLoc.Y)
        Dim tx As Single = Math.Round(p2.X + pLoc.X)
        Dim ty As Single = Math.Round(p2.Y + pLoc.Y)
        If IsNothing(pRgn) Then
            GDI.drawLine(False, New PointF(0, 0), ox, oy, tx, ty)
            Return Nothing
        End If
        ' wLast says whether the previous sample lay inside the region, and wX holds where the
        ' current outside run began.
        Dim wLast As Boolean   ' 前回の座標可視
        Dim wX As PointF    ' 前回の座標
        If pRgn.IsVisible(ox, oy) Then
            wLast = True : wX = Nothing
        Else
            wLast = False : wX = New PointF(ox, oy)
        End If
        ' by is the slope and bx the intercept; a vertical line leaves by at 0.
        Dim by As Single = 0
        If tx - ox <> 0 Then by = (ty - oy) / (tx - ox)
        Dim bx As Single = oy - by * ox
        Dim stp As Single = 1
        Dim wx2 As Single : Dim wy2 As Single   ' 前回の座標
        ' Walks the major axis so each step moves at most one pixel on the other axis. Example:
        ' (0,0) to (10,3) gives by 0.3, so x runs 0 to 10 with y = 0.3x. Vertical lines take this
        ' branch through ox = tx and keep x at ox because by is 0.
        If Math.Abs(by) >= 1 Or ox = tx Then
            If oy > ty Then stp = -1
            Dim wx1 As Single = ox
            For y1 As Single = oy To ty Step stp
                If by <> 0 Then wx1 = (y1 - bx) / by
                If pRgn.IsVisible(wx1, y1) Then
                    If wLast = False Then
                        ' A run boundary is placed halfway between the last outside sample and the
                        ' first inside one. The first sample is the start point, whose state was
                        ' already set, so the zeroed wx2 and wy2 never feed a boundary.
                        GDI.drawLine(False, New PointF(0, 0), wX.X, wX.Y, (wx2 + wx1) / 2, (wy2 + y1) / 2)
                        wLast = True
                    End If
                Else
                    If wLast Then
                        wX = New PointF((wx2 + wx1) / 2, (wy2 + y1) / 2)
                        wLast = False
                    End If
                End If
                wx2 = wx1 : wy2 = y1   ' 前回の座標
            Next y1
        Else
            If ox > tx Then stp = -1
            Dim wy1 As Single = oy
            For x1 As Single = ox To tx Step stp
                If ty <> oy Then wy1 = by * x1 + bx
                If pRgn.IsVisible(x1, wy1) Then
                    If wLast = False Then
                        GDI.drawLine(False, New PointF(0, 0), wX.X, wX.Y, (wx2 + x1) / 2, (wy2 + wy1) / 2)
                        wLast = True
                    End If
                Else
                    If wLast Then
                        wX = New PointF((wx2 + x1) / 2, (wy2 + wy1) / 2)
                        wLast = False
                    End If
                End If
                wx2 = x1 : wy2 = wy1   ' 前回の座標
            Next x1
        End If
        ' A run still open at the end is drawn up to the end point.
        If wLast = False Then
            GDI.drawLine(False, New PointF(0, 0), wX.X, wX.Y, tx, ty)
        End If
    End Function

    ''' <summary>
    ''' Builds a closed outline rWid either side of a polyline: start right, start left, then left
    ''' offsets at each later vertex, the right offset at the last vertex, and right offsets back
    ''' down to vertex 1. Each offset uses the direction of the incoming segment, and the start uses
    ''' the first segment. It needs at least two points and returns two per input point, rounded to
    ''' two decimals; three points give six.
    ''' </summary>
    Public Function getWindRgnPoint(ByVal GDI As classGDI, ByVal pBzPoint() As PointF, ByVal rWid As Single) As PointF()
        Dim rAng As Single = GDI.GetAngle(pBzPoint(0), pBzPoint(1), 0)
        Dim r As Integer
        Dim rR As Single = rAng - (90 * GDI.Rad)
        Dim rL As Single = rAng + (90 * GDI.Rad)
        Dim pCnt As Integer = 1
        Dim rPoint(1) As PointF
        rPoint(0).X = Math.Round(pBzPoint(0).X + (rWid * Math.Cos(rR)), 2)
        rPoint(0).Y = Math.Round(pBzPoint(0).Y + (rWid * Math.Sin(rR)), 2)
        rPoint(1).X = Math.Round(pBzPoint(0).X + (rWid * Math.Cos(rL)), 2)
        rPoint(1).Y = Math.Round(pBzPoint(0).Y + (rWid * Math.Sin(rL)), 2)
        For r = 1 To pBzPoint.Length - 1
            pCnt += 1
            ReDim Preserve rPoint(pCnt)
            rAng = GDI.GetAngle(pBzPoint(r - 1), pBzPoint(r), 0)
            rL = rAng + (90 * GDI.Rad)
            rPoint(pCnt).X = Math.Round(pBzPoint(r).X + (rWid * Math.Cos(rL)), 2)
            rPoint(pCnt).Y = Math.Round(pBzPoint(r).Y + (rWid * Math.Sin(rL)), 2)
        Next
        ' rAng still holds the last segment's angle from the loop.
        rR = rAng - (90 * GDI.Rad)
        pCnt += 1
        ReDim Preserve rPoint(pCnt)
        rPoint(pCnt).X = Math.Round(pBzPoint(pBzPoint.Length - 1).X + (rWid * Math.Cos(rR)), 2)
        rPoint(pCnt).Y = Math.Round(pBzPoint(pBzPoint.Length - 1).Y + (rWid * Math.Sin(rR)), 2)
        For r = pBzPoint.Length - 2 To 1 Step -1
            pCnt += 1
            ReDim Preserve rPoint(pCnt)
            rAng = GDI.GetAngle(pBzPoint(r - 1), pBzPoint(r), 0)
            rR = rAng - (90 * GDI.Rad)
            rPoint(pCnt).X = Math.Round(pBzPoint(r).X + (rWid * Math.Cos(rR)), 2)
            rPoint(pCnt).Y = Math.Round(pBzPoint(r).Y + (rWid * Math.Sin(rR)), 2)
        Next
        Return rPoint
    End Function
    ''' <summary>
    ''' Returns two points at distance pWid from pB, perpendicular to the angle GetAngle gives for
    ''' pB, pE and pAng. Index 0 is the −90° side and index 1 the +90° side, so swapping pB and pE
    ''' swaps the sides, which the draw routines rely on.
    ''' </summary>
    Public Function getWindSpanPoint(ByVal GDI As classGDI, _
        ByVal pB As PointF, _
        ByVal pE As PointF, _
        ByVal pWid As Single, _
        ByVal pAng As Single _
        ) As PointF()
        Dim rAng As Single = GDI.GetAngle(pB, pE, pAng)
        Dim rR As Single = rAng - (90 * GDI.Rad)
        Dim rL As Single = rAng + (90 * GDI.Rad)
        Dim pCnt As Integer = 1
        Dim rPoint(1) As PointF
        rPoint(0).X = pB.X + (pWid * Math.Cos(rR))
        rPoint(0).Y = pB.Y + (pWid * Math.Sin(rR))
        rPoint(1).X = pB.X + (pWid * Math.Cos(rL))
        rPoint(1).Y = pB.Y + (pWid * Math.Sin(rL))
        getWindSpanPoint = rPoint
    End Function
    ''' <summary>
    ''' Samples the quadratic Bézier with control points pPoint(0) to pPoint(2). The segment count
    ''' is the control polygon's length divided by pSpan, raised to at least 5, and cnt + 1 points
    ''' come back. Example: lengths 30 and 20 with pSpan 5 give 10 segments and 11 points, while 6
    ''' and 4 give 2, raised to 5. Only the first point is exact; the rest are rounded to whole
    ''' numbers by CInt.
    ''' </summary>
    Public Function getWindPoint(ByVal GDI As classGDI, _
        ByVal pPoint() As PointF, ByVal pSpan As Single) As PointF()
        Dim r As Integer
        Dim lng As Single = GDI.GetLineLen(pPoint(0), pPoint(1)) + GDI.GetLineLen(pPoint(1), pPoint(2))
        Dim cnt As Integer = lng / pSpan
        If cnt < 5 Then
            cnt = 5
        End If
        Dim rPoint(cnt) As PointF
        Dim t As Double = 0
        rPoint(0) = pPoint(0)
        For r = 1 To cnt
            t = r / cnt
            rPoint(r).X = CInt((1 - t) * (1 - t) * pPoint(0).X + 2 * t * (1 - t) * pPoint(1).X + t * t * pPoint(2).X)
            rPoint(r).Y = CInt((1 - t) * (1 - t) * pPoint(0).Y + 2 * t * (1 - t) * pPoint(1).Y + t * t * pPoint(2).Y)
        Next
        getWindPoint = rPoint
    End Function
    ''' <summary>
    ''' Fits a cardinal spline through the points with tension pRatio, closes it back to the first
    ''' point and flattens it into straight segments; the flattened points are returned.
    ''' </summary>
    Public Function getWindPoint(ByVal pPoint() As PointF, ByVal pRatio As Single) As PointF()
        Using sPath As New Drawing2D.GraphicsPath
            sPath.AddCurve(pPoint, pRatio)
            sPath.CloseFigure()
            sPath.Flatten()
            getWindPoint = sPath.PathPoints
        End Using
    End Function
    ' スプライン曲線に変換する
    Private Function getSplinePoint(ByVal PointOnLine() As PointF) As PointF()
        ' Fewer than four points give Nothing instead of an array.
        If PointOnLine.Length < 4 Then
            Return Nothing
        End If
        Dim cntI As Integer
        Dim cntJ As Integer
        Dim r0 As Single, r1 As Single, r2 As Single, r3 As Single
        Dim rPo(0) As PointF
        cntI = 0
        ' Each window of four consecutive points is treated alone. r0 to r3 are cubic Lagrange
        ' weights for nodes at u = −1, 0, 1 and 2, so u from 0 to 1 traces the span between the
        ' window's middle two points and passes through both. The output covers points 1 to n−2,
        ' leaving out the first and last spans.
        For cntJ = 4 To PointOnLine.Length
            ' The 1.05 limit lets u reach 1 despite rounding in Single steps of 0.1, giving eleven
            ' samples per window; each window's last sample repeats the next window's first.
            For u As Single = 0 To 1.05 Step 0.1
                r0 = -u * (u - 1) * (u - 2) / 6
                r1 = (u + 1) * (u - 1) * (u - 2) / 2
                r2 = -(u + 1) * u * (u - 2) / 2
                r3 = (u + 1) * u * (u - 1) / 6
                ReDim Preserve rPo(cntI)
                rPo(cntI).X = r0 * PointOnLine(cntJ - 4).X + r1 * PointOnLine(cntJ - 3).X _
                            + r2 * PointOnLine(cntJ - 2).X + r3 * PointOnLine(cntJ - 1).X
                rPo(cntI).Y = r0 * PointOnLine(cntJ - 4).Y + r1 * PointOnLine(cntJ - 3).Y _
                            + r2 * PointOnLine(cntJ - 2).Y + r3 * PointOnLine(cntJ - 1).Y
                cntI += 1
            Next
        Next
        Return rPo
    End Function
#End Region
End Class
