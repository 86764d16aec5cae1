' Draws shapes described by the late-bound two-dimensional pDef array, where the second index pPos
' picks the element and the first index picks a field; fields 50–55 hold up to three coordinates,
' and each is scaled by pZoom. Each draw function sets the shared classGDI pen (color, style,
' caps, width) before its drawing call, and returns the Region that this call produces.
' drawHeyaRound relies on getRoundPoint to turn three points into a circular-arc polyline, and
' draws a straight line when no arc can be built. drawWallW and drawRound build curves through
' getWindPoint and getWindRgnPoint, while drawPoll and drawWallS draw a square and a straight
' line.
Imports System.Data.SqlClient
Imports jp.co.act.common
Imports jp.co.act.db
Imports jp.co.act.graphics
Imports System.Math

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region " アプリケーション固有関数 "
    ''' <summary>
    ''' 四角の角丸を描画する座標配列を返す
    ''' </summary>
    ''' <param name="pPoint"></param>
    ''' <param name="bExt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function getRoundPoint(ByVal pPoint() As PointF, ByVal bExt As Boolean) As PointF()
        '
        Dim GDI As New classGDI
        Dim rRtnPoint() As PointF
        '
        '       ---対角線の中間点を求める---
        Dim vPoint(1) As PointF
        Dim rPoint(1) As PointF
        Dim rRadPoint(0) As PointF
        ' vPoint holds the midpoints of the chords p0–p2 and p1–p2; the perpendiculars through
        ' them, built below, meet at the centre of the circle through all three points.
        vPoint(0).X = pPoint(0).X + (pPoint(2).X - pPoint(0).X) / 2
        vPoint(0).Y = pPoint(0).Y + (pPoint(2).Y - pPoint(0).Y) / 2
        vPoint(1).X = pPoint(1).X + (pPoint(2).X - pPoint(1).X) / 2
        vPoint(1).Y = pPoint(1).Y + (pPoint(2).Y - pPoint(1).Y) / 2
        '       ---対象Lineの中間点を求める---
        Dim sPoint As PointF
        ' sPoint is the midpoint of p0–p1, so p0 and p1 lie in opposite directions from it and
        ' their angles differ by 180 degrees; the tests below check whether p2's angle falls
        ' between them to decide which endpoint the arc starts from.
        sPoint.X = pPoint(0).X + (pPoint(1).X - pPoint(0).X) / 2
        sPoint.Y = pPoint(0).Y + (pPoint(1).Y - pPoint(0).Y) / 2
        '
        Dim vAng1 As Single = GDI.GetAngle(sPoint, pPoint(0), 0) * GDI.RADDO
        Dim vAng2 As Single = GDI.GetAngle(sPoint, pPoint(1), 0) * GDI.RADDO
        Dim vAng3 As Single = GDI.GetAngle(sPoint, pPoint(2), 0) * GDI.RADDO
        Dim vLinePoint(1) As PointF
        '
        vLinePoint(0) = pPoint(0)
        vLinePoint(1) = pPoint(1)
        If vAng1 >= 180 Then
            If vAng3 > vAng2 And vAng3 < vAng1 Then
                vLinePoint(0) = pPoint(1)
                vLinePoint(1) = pPoint(0)
            End If
        Else
            If vAng3 > vAng1 And vAng3 < vAng2 Then
            Else
                vLinePoint(0) = pPoint(1)
                vLinePoint(1) = pPoint(0)
            End If
        End If
        '       ---各頂点からＸ軸と平行にライン延長---------------------
        Dim vLine1Rad As Single = GDI.GetAngle(pPoint(0), pPoint(2), 0)
        Dim vLine2Rad As Single = GDI.GetAngle(pPoint(1), pPoint(2), 0)

        Dim vLine1Len As Single = GDI.GetLineLen(vPoint(0), pPoint(2))
        Dim vLine2Len As Single = GDI.GetLineLen(vPoint(1), pPoint(2))
        ' Each rPoint lies at half the chord's length from its midpoint, along the chord's angle
        ' plus 90 degrees, so the segment vPoint–rPoint lies on that chord's perpendicular
        ' bisector.
        rPoint(0).X = vPoint(0).X + vLine1Len * System.Math.Cos(vLine1Rad + (90 * GDI.Rad))
        rPoint(0).Y = vPoint(0).Y + vLine1Len * System.Math.Sin(vLine1Rad + (90 * GDI.Rad))
        rPoint(1).X = vPoint(1).X + vLine2Len * System.Math.Cos(vLine2Rad + (90 * GDI.Rad))
        rPoint(1).Y = vPoint(1).Y + vLine2Len * System.Math.Sin(vLine2Rad + (90 * GDI.Rad))

        '   ---X軸の平行線の交点を割り出し---
        Dim rKouten As PointF = GDI.getKouten(rPoint(0), vPoint(0), rPoint(1), vPoint(1))
        ' When getKouten yields an empty point, the one-element array with its default point is
        ' returned, and drawHeyaRound treats a length of two or less as no arc.
        If rKouten.IsEmpty = True Then Return rRadPoint
        If IsNothing(rKouten) = True Then Return rRadPoint
        '
        '       ---円弧の座標配列を作成する---------------------------------
        Dim vStart As Single = GDI.GetAngle(rKouten, vLinePoint(0), 0) * GDI.RADDO
        Dim vEnd As Single = GDI.GetAngle(rKouten, vLinePoint(1), 0) * GDI.RADDO
        Dim vSttA As Single = vStart
        Dim vEndA As Single = vEnd
        Dim vCnt As Integer
        Dim vStep As Integer = 1
        ' Example: a start of 350 and an end of 10 degrees becomes 350 to 370, so the loop still
        ' walks 21 one-degree steps across zero instead of running zero times.
        If vSttA > vEndA Then vEndA += 360    ' 0度を通過時
        vCnt = 0
        Try
            rRadPoint(0) = vLinePoint(0)
            ' Each pass rotates the previous point by one degree about the centre; a sweep from 30
            ' to 120 degrees gives 91 passes and 92 points, starting at vLinePoint(0). The Single
            ' bounds are converted to Integer for the loop.
            For i As Integer = vSttA To vEndA Step vStep
                vCnt += 1
                ReDim Preserve rRadPoint(vCnt)
                rRadPoint(vCnt) = GDI.GetRotatePoint(rKouten.X, rKouten.Y, rRadPoint(vCnt - 1).X, rRadPoint(vCnt - 1).Y, 1 * GDI.Rad)
            Next
            '
            rRadPoint(vCnt - 1) = vLinePoint(1)
            ' The last two slots are set to the exact endpoint, so accumulated rotation error
            ' cannot leave the arc ending away from vLinePoint(1).
            rRadPoint(vCnt) = vLinePoint(1)
            If bExt = True Then     '   ---角丸のデータを一つ多くする---
                vCnt += 1
                ReDim Preserve rRadPoint(vCnt)
                ' The extra element comes after the arc's end point, with both coordinates set to
                ' -99999, and is rounded along with the rest below.
                rRadPoint(vCnt).X = -99999
                rRadPoint(vCnt).Y = -99999
            End If
            GDI = Nothing
            '   ---座標点を小数点以下2桁に丸める---
            For i As Integer = 0 To rRadPoint.Length - 1
                rRadPoint(i).X = Math.Round(rRadPoint(i).X, 2)
                rRadPoint(i).Y = Math.Round(rRadPoint(i).Y, 2)
            Next
            ' rRtnPoint keeps the reference to the array, so setting the local rRadPoint to
            ' Nothing in Finally does not affect what the caller receives.
            rRtnPoint = rRadPoint
        Finally
            rRadPoint = Nothing
        End Try
        Return rRtnPoint
    End Function

    ''' <summary>
    ''' 角丸の部屋を描画する
    ''' </summary>
    ''' <param name="GDI"></param>
    ''' <param name="RegionSW"></param>
    ''' <param name="pLoc"></param>
    ''' <param name="pZoom"></param>
    ''' <param name="pDef"></param>
    ''' <param name="pPos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function drawHeyaRound(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, _
                           ByVal pDef As Object, ByVal pPos As Integer) As Region
        ' The pen is configured before the geometry is computed, so both the line branch and the
        ' polygon branch below draw with this color, a solid style and these caps.
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        '
        Dim vRectA(2) As PointF
        ' Fields 50–55 supply the two arc endpoints and then the third point the arc passes
        ' through, in the order getRoundPoint expects.
        vRectA(0).X = pDef(50, pPos) * pZoom
        vRectA(0).Y = pDef(51, pPos) * pZoom
        vRectA(1).X = pDef(52, pPos) * pZoom
        vRectA(1).Y = pDef(53, pPos) * pZoom
        vRectA(2).X = pDef(54, pPos) * pZoom
        vRectA(2).Y = pDef(55, pPos) * pZoom
        '           ---円形用ポイント(大きさを１にする)---
        Dim vGpoint() As PointF = Nothing
        vGpoint = getRoundPoint(vRectA, False)
        Try
            If IsNothing(vGpoint) = True Then Return Nothing
            ' The width is field 33 times both Gzoom and pZoom; a missing or non-positive value
            ' falls back to 1.
            Dim vPenwidth As Single = NVL(pDef(33, pPos), 0) * Gzoom * pZoom
            If vPenwidth <= 0 Then vPenwidth = 1
            GDI.setPenWidth(vPenwidth)
            ' When getRoundPoint finds no centre it returns a single point, so this falls back to
            ' a straight line between the first two points; otherwise the arc points are drawn as
            ' a polygon filled by setFillBrush.
            If vGpoint.Length <= 2 Then
                Return GDI.drawLine(RegionSW, pLoc, vRectA(0).X, vRectA(0).Y, vRectA(1).X, vRectA(1).Y)
            Else
                Return GDI.drawPolygon(RegionSW, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, vGpoint)
            End If
        Finally
        End Try
    End Function
    '
    ''' <summary>
    ''' 斜線を曲線で描画する
    ''' </summary>
    ''' <param name="GDI"></param>
    ''' <param name="RegionSW"></param>
    ''' <param name="pLoc"></param>
    ''' <param name="pZoom"></param>
    ''' <param name="pDef"></param>
    ''' <param name="pPos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function drawWallW(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, _
                       ByVal pDef As Object, ByVal pPos As Integer) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        '
        Dim vRectA(2) As PointF
        ' Unlike drawHeyaRound, fields 54–55 go into the middle slot and fields 52–53 into the
        ' last, so the point order handed to getWindPoint differs.
        vRectA(0).X = pDef(50, pPos) * pZoom
        vRectA(0).Y = pDef(51, pPos) * pZoom
        vRectA(1).X = pDef(54, pPos) * pZoom
        vRectA(1).Y = pDef(55, pPos) * pZoom
        vRectA(2).X = pDef(52, pPos) * pZoom
        vRectA(2).Y = pDef(53, pPos) * pZoom
        Dim vDist As Single = 10
        Dim vBezier() As PointF = getWindPoint(GDI, vRectA, vDist)
        Dim vGpath As New System.Drawing.Drawing2D.GraphicsPath
        Try
            ' When field 47 equals 1, field 48 replaces field 33 as the width source; both are
            ' scaled by pZoom and Gzoom, and a non-positive result becomes 1.
            Dim vPenwidth As Single = NVL(pDef(33, pPos), 0) * pZoom * Gzoom
            If NVL(pDef(47, pPos), 0) = 1 Then
                vPenwidth = NVL(pDef(48, pPos), 0) * pZoom * Gzoom
            End If
            If vPenwidth <= 0 Then vPenwidth = 1
            ' wWidth, half the pen width, is what getWindRgnPoint receives; values of 1 or less
            ' become 4, so a pen of 2 gives 4 while a pen of 3 gives 1.5.
            Dim wWidth As Single = vPenwidth / 2
            If wWidth <= 1 Then wWidth = 4
            Dim vPoint() As PointF = getWindRgnPoint(GDI, vBezier, wWidth)
            ' The polygon is drawn with pen width 0 and supplies the returned Region; the visible
            ' curve is then drawn by drawSpline at the real width with False as its switch, so
            ' only the polygon's result reaches the caller.
            GDI.setPenWidth(0)
            Dim rRgn As Region = GDI.drawPolygon(RegionSW, False, pLoc, vPoint)
            GDI.setPenWidth(vPenwidth)
            GDI.drawSpline(False, pLoc, vBezier)
            Return rRgn
        Finally
            vGpath.Dispose()
        End Try
    End Function
    '
    ''' <summary>
    ''' 楕円形を描画する
    ''' </summary>
    ''' <param name="GDI"></param>
    ''' <param name="RegionSW"></param>
    ''' <param name="pLoc"></param>
    ''' <param name="pZoom"></param>
    ''' <param name="pDef"></param>
    ''' <param name="pPos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function drawRound(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, _
                       ByVal pDef As Object, ByVal pPos As Integer) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        '
        Dim vPenWidth As Single = getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom * Gzoom
        If vPenWidth <= 0 Then vPenWidth = 0.5
        GDI.setPenWidth(vPenWidth)
        Dim vRectA(2) As PointF
        vRectA(0).X = pDef(50, pPos) * pZoom
        vRectA(0).Y = pDef(51, pPos) * pZoom
        vRectA(1).X = pDef(54, pPos) * pZoom
        vRectA(1).Y = pDef(55, pPos) * pZoom
        vRectA(2).X = pDef(52, pPos) * pZoom
        vRectA(2).Y = pDef(53, pPos) * pZoom

        Dim vDist As Single = 10
        Dim vBezier() As PointF = getWindPoint(GDI, vRectA, vDist)
        Dim vGpath As New System.Drawing.Drawing2D.GraphicsPath
        Try
            ' Here getWindRgnPoint receives the full pen width with a floor of 4, so 0.5 becomes 4
            ' while 6 stays 6.
            Dim wWidth As Single = vPenWidth
            If wWidth <= 4 Then wWidth = 4
            Dim vPoint() As PointF = getWindRgnPoint(GDI, vBezier, wWidth)
            ' The two passes run in the same order as in drawWallW: a zero-width polygon produces
            ' the returned Region, then the spline is drawn at vPenWidth.
            GDI.setPenWidth(0)
            Dim rRgn As Region = GDI.drawPolygon(RegionSW, False, pLoc, vPoint)
            GDI.setPenWidth(vPenWidth)
            GDI.drawSpline(False, pLoc, vBezier)
            Return rRgn
        Finally
            vGpath.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 点火器メントを描画する
    ''' </summary>
    ''' <param name="GDI"></param>
    ''' <param name="RegionSW"></param>
    ''' <param name="pLoc"></param>
    ''' <param name="pZoom"></param>
    ''' <param name="pDef"></param>
    ''' <param name="pPos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function drawPoll(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, _
                      ByVal pDef As Object, ByVal pPos As Integer) As Region
        ' The line style comes from getDefLineStyle here, rather than being fixed to solid.
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        GDI.setPenCap(1, 1, 1)
        '
        Dim vPenWidth As Single = NVL(pDef(33, pPos), 0) * pZoom * Gzoom
        If NVL(pDef(47, pPos), 0) = 1 Then
            vPenWidth = NVL(pDef(48, pPos), 0) * pZoom * Gzoom
        End If
        ' The width follows the field 33/47/48 rule but defaults to 10, and is then halved to give
        ' half the square's side; the default gives 5, so the square spans 10 units around the
        ' point.
        If vPenWidth <= 0 Then vPenWidth = 10
        vPenWidth = vPenWidth / 2

        ' The pen width is set to 0, and the brush color comes from getDefColor with False instead
        ' of bColor.
        GDI.setPenWidth(0)
        GDI.setBrush(getDefColor("L", pPos, pDef, False))

        ' Only fields 50–51 are read; vPoint1 and vPoint2 are opposite corners offset by the
        ' half-width, and vPoint3 and vPoint4 reuse their coordinates for the other two corners.
        Dim vPoint1 As New PointF(pDef(50, pPos) * pZoom - vPenWidth, pDef(51, pPos) * pZoom - vPenWidth)
        Dim vPoint2 As New PointF(pDef(50, pPos) * pZoom + vPenWidth, pDef(51, pPos) * pZoom + vPenWidth)
        Dim vPoint3 As New PointF(vPoint1.X, vPoint2.Y)
        Dim vPoint4 As New PointF(vPoint2.X, vPoint1.Y)

        Return GDI.drawRect(RegionSW, True, pLoc, vPoint1, vPoint2, vPoint3, vPoint4)
    End Function

    ''' <summary>
    ''' 線を描画する
    ''' </summary>
    ''' <param name="GDI"></param>
    ''' <param name="RegionSW"></param>
    ''' <param name="pLoc"></param>
    ''' <param name="pZoom"></param>
    ''' <param name="pDef"></param>
    ''' <param name="pPos"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function drawWallS(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, _
                       ByVal pDef As Object, ByVal pPos As Integer) As Region
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        GDI.setPenCap(1, 1, 1)
        '
        Dim vPenWidth As Single = NVL(pDef(33, pPos), 0) * pZoom * Gzoom
        If NVL(pDef(47, pPos), 0) = 1 Then
            vPenWidth = NVL(pDef(48, pPos), 0) * pZoom * Gzoom
        End If
        If vPenWidth <= 0 Then vPenWidth = 1
        GDI.setPenWidth(vPenWidth)

        ' The line runs from the scaled point in fields 50–51 to the one in fields 52–53; fields
        ' 54–55 are not read.
        Return GDI.drawLine(RegionSW, pLoc, pDef(50, pPos) * pZoom, pDef(51, pPos) * pZoom, pDef(52, pPos) * pZoom, _
                            pDef(53, pPos) * pZoom)
    End Function

#End Region  ' アプリケーション固有関数 

End Class
