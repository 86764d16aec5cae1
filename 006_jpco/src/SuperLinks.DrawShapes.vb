' Draws the plan shapes of a SuperLinks form: polygons, walls, stairways, lines and dimension
' scales, all through a shared classGDI object. Most styling comes from pDef, a two-dimensional
' table read as pDef(field, pPos): field 18 is the line width, fields 50 to 53 are the line end
' coordinates and fields 28 and 33 to 36 hold the text settings. Each routine sets pen colour,
' style, cap and width on GDI before it draws, because GDI keeps those settings between calls.
' Coordinates are multiplied by pZoom, and some widths and sizes are also multiplied by Gzoom.
' When RegionSW is passed on, the drawing call returns the Region of what it drew.
Option Strict Off
Option Explicit On
Imports jp.co.act.graphics
Imports jp.co.act.common
Imports System.Drawing.Drawing2D

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' The outline is only drawn for three or more points. With fewer points the method draws
    ''' nothing and returns Nothing. The pen width is the width from field 18 scaled by pZoom. The
    ''' fill brush comes from setFillBrush.
    ''' </summary>
    Public Function drawPolygon(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer, ByVal pPoint() As PointF) As Region
        'ポリゴンの外部線色指定
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        '外部線スタイル指定
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        'ライン端点スタイル指定
        GDI.setPenCap(1, 1, 1)
        '外部線幅
        GDI.setPenWidth(getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom)
        '外描画
        If pPoint.Length > 2 Then
            drawPolygon = GDI.drawPolygon(RegionSW, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, pPoint)
        Else
            drawPolygon = Nothing
        End If
    End Function
    ''' <summary>
    ''' Only the first ring, pPoint(0), is drawn. Its points are copied one at a time into a flat
    ''' array, and then the single-ring overload above is called. If pPoint(0) is empty, pPnt keeps
    ''' its one default point, so the overload returns Nothing.
    ''' </summary>
    Public Function drawPolygon(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer, ByVal pPoint()() As PointF) As Region
        If IsNothing(pPoint(0)) Then
            drawPolygon = Nothing
            Exit Function
        End If
        Dim i As Short
        Dim pPnt(0) As PointF
        For i = 0 To pPoint(0).Length - 1
            ReDim Preserve pPnt(i)
            pPnt(i) = pPoint(0)(i)
        Next
        drawPolygon = drawPolygon(GDI, RegionSW, pLoc, pZoom, pDef, pPos, pPnt)
    End Function
    ''' <summary>
    ''' Draws the polygon with a 1-unit outline and fills it with the same colour. It passes True
    ''' where drawPolygon passes a brush from setFillBrush.
    ''' </summary>
    Public Function drawWall(ByVal GDI As classGDI, ByVal pLoc As PointF, ByVal pPoint() As PointF, ByVal pColor As Color) As Region
        '線色指定
        Call GDI.setPenColor(pColor)
        '線幅
        Call GDI.setPenWidth(1)
        GDI.setBrush(pColor)
        drawWall = GDI.drawPolygon(False, True, pLoc, pPoint)
    End Function
    ''' <summary>
    ''' Each pPoint(i) is a four-corner stair segment, for i from 0 to UBound - 1. The segment is
    ''' drawn with a white fill. Tread lines are then stepped along one of its long edges every pW /
    ''' 4, which is 18 units at pZoom 1. Each tread line is (pW - pWidth) long and at right angles
    ''' to the walking direction.
    ''' </summary>
    Public Sub drawStailway(ByVal GDI As classGDI, ByVal pLoc As PointF, ByVal pPoint()() As PointF, ByVal pWidth As Single, ByVal pZoom As Single, ByVal pColor As Color)
        Dim pRapStrts, pRapStrte, pRapEnd As PointF
        Dim pLineLen, pDirectS As Single
        Dim P As PointF
        Dim pTOP1, pTOP2, pEND1, pEND2 As PointF
        Dim pTmp As Single
        Dim pW, pRap As Single
        Dim st As Boolean
        Dim tmpOK As Boolean
        Dim i, cnt As Integer

        pW = (72 * pZoom)
        GDI.setPenWidth(1)
        GDI.setBrush(Color.White)
        For i = 0 To UBound(pPoint) - 1
            GDI.drawPolygon(False, True, pLoc, pPoint(i))

            ' Uses edge 3 to 0 as the walking direction. If corners 3 and 0 round to within 1 unit
            ' of each other, it uses edge 2 to 1 instead.
            If System.Math.Round(GDI.GetLineLen(pPoint(i)(3), pPoint(i)(0))) < 1 Then
                pDirectS = GDI.GetAngle(pPoint(i)(2), pPoint(i)(1), 0)
            Else
                pDirectS = GDI.GetAngle(pPoint(i)(3), pPoint(i)(0), 0)
            End If
            ' pTmp is the angle in degrees between the walking direction and edge 3 to 2. The last
            ' processed segment does not recompute it and keeps the previous segment's value. With
            ' a single segment, pTmp stays 0.
            If i < UBound(pPoint) - 1 Then
                Dim tmp As Single = GDI.GetAngle(pPoint(i)(3), pPoint(i)(2), 0)
                pTmp = System.Math.Round(System.Math.Abs(pDirectS * GDI.RADDO - tmp * GDI.RADDO))
            End If
            ' The result picks which side the treads start from. Between 90 and 270 degrees, the
            ' treads run from corner 3 along edge 3 to 0 and point at -90 degrees. Otherwise they
            ' run from corner 2 along edge 2 to 1 and point at +90 degrees.
            If pTmp > 90 And pTmp < 270 Then
                pRap = (pDirectS - (90 * GDI.Rad))
                pTOP1 = pPoint(i)(3)
                pTOP2 = pPoint(i)(1)
                pEND1 = pPoint(i)(0)
                pEND2 = pPoint(i)(2)
                pLineLen = System.Math.Round(GDI.GetLineLen(pPoint(i)(3), pPoint(i)(0)))
            Else
                pDirectS = (GDI.GetAngle(pPoint(i)(2), pPoint(i)(1), 0))
                pRap = (pDirectS + (90 * GDI.Rad))

                pTOP1 = pPoint(i)(2)
                pTOP2 = pPoint(i)(0)
                pEND1 = pPoint(i)(1)
                pEND2 = pPoint(i)(3)
                pLineLen = System.Math.Round(GDI.GetLineLen(pPoint(i)(2), pPoint(i)(1)))
            End If
            pRapStrts.X = (pW - pWidth) * Math.Cos(pRap)
            pRapStrts.Y = (pW - pWidth) * Math.Sin(pRap)

            ' The last segment starts at the end corner and walks backward. All other segments
            ' start at the top corner and walk forward.
            If i = UBound(pPoint) - 1 Then
                P = pEND1
            Else
                P = pTOP1
            End If
            cnt = 0
            tmpOK = False
            st = True
            ' A zero-length edge draws no treads.
            If pLineLen = 0 Then st = False
            Do While st
                ' The end of the first tread is remembered in pRapStrte. Later treads are measured
                ' against it to tell when the opposite corner has been passed.
                If cnt = 0 Then
                    pRapStrte.X = P.X + pRapStrts.X
                    pRapStrte.Y = P.Y + pRapStrts.Y
                End If
                GDI.drawLine(False, pLoc, P.X, P.Y, P.X + pRapStrts.X, P.Y + pRapStrts.Y)
                cnt = cnt + 1
                If i = UBound(pPoint) - 1 Then
                    P.X = P.X - (((pW / 4) * Math.Cos(pDirectS)))
                    P.Y = P.Y - (((pW / 4) * Math.Sin(pDirectS)))
                    ' The first time P goes past pLineLen, it jumps to the opposite corner, so the
                    ' closing tread lies exactly on the corner. The second overshoot ends the
                    ' loop. For example, with pLineLen 90 at pZoom 1, treads fall at 0, 18, 36,
                    ' 54, 72 and 90.
                    If pLineLen < System.Math.Round(GDI.GetLineLen(pEND1, P)) Then
                        If tmpOK Then
                            st = False
                        End If
                        P = pTOP1
                        tmpOK = True
                    End If
                    pRapEnd.X = P.X + pRapStrts.X
                    pRapEnd.Y = P.Y + pRapStrts.Y
                    ' Also stops once the next tread end would lie farther from the first tread
                    ' end than the far corner does.
                    If System.Math.Round(GDI.GetLineLen(pRapStrte, pEND2)) < System.Math.Round(GDI.GetLineLen(pRapStrte, pRapEnd)) Then
                        st = False
                    End If
                Else
                    P.X = P.X + (((pW / 4) * Math.Cos(pDirectS)))
                    P.Y = P.Y + (((pW / 4) * Math.Sin(pDirectS)))
                    If pLineLen < System.Math.Round(GDI.GetLineLen(pTOP1, P)) Then
                        If tmpOK Then
                            st = False
                        End If
                        P = pEND1
                        tmpOK = True
                    End If
                    pRapEnd.X = P.X + pRapStrts.X
                    pRapEnd.Y = P.Y + pRapStrts.Y
                    If System.Math.Round(GDI.GetLineLen(pRapStrte, pTOP2)) < System.Math.Round(GDI.GetLineLen(pRapStrte, pRapEnd)) Then
                        st = False
                    End If
                End If
            Loop
        Next
    End Sub
    Public Function drawLine(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        '線色指定
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        Dim pWidth As Single
        Dim pStyle As Integer = getDefLineStyle(pPos, pDef)
        '破線種別設定
        GDI.setPenStyle(pStyle)
        '線幅
        pWidth = getPenWidth(NVL(pDef(18, pPos), 0))
        ' A zero or negative width becomes 0.5, so the pen is never invisible.
        If pWidth <= 0 Then pWidth = 0.5
        ' A Custom dash style is drawn as a double line. GetLineRect builds a four-point band
        ' around the line that is at least 2 wide. Lines are drawn from corner 0 to 3 and from
        ' corner 1 to 2. The band polygon, drawn with no pen and no fill, supplies the returned
        ' Region.
        If pStyle = DashStyle.Custom Then
            GDI.setPenWidth(1)
            GDI.setPenCap(1, 1, 1)
            If pWidth < 2 Then pWidth = 2
            Dim pRect() As PointF = GDI.GetLineRect(pDef(50, pPos) * pZoom, pDef(51, pPos) * pZoom, _
                                                    pDef(52, pPos) * pZoom, pDef(53, pPos) * pZoom, pWidth * pZoom * Gzoom)
            GDI.drawLine(False, pLoc, pRect(0).X, pRect(0).Y, pRect(3).X, pRect(3).Y)
            GDI.drawLine(False, pLoc, pRect(1).X, pRect(1).Y, pRect(2).X, pRect(2).Y)
            GDI.setPenWidth(0)
            drawLine = GDI.drawPolygon(RegionSW, False, pLoc, pRect)
            Exit Function
        End If
        ' A plain line takes its start and end caps from the definition. Its width is scaled by
        ' both pZoom and Gzoom.
        GDI.setPenCap(getDefLineStyles("startCap", pPos, pDef), getDefLineStyles("endCap", pPos, pDef), 1)
        GDI.setPenWidth(pWidth * pZoom * Gzoom)
        drawLine = GDI.drawLine(RegionSW, pLoc, pDef(50, pPos) * pZoom, pDef(51, pPos) * pZoom, pDef(52, pPos) * pZoom, _
                                pDef(53, pPos) * pZoom)
    End Function
    ''' <summary>
    ''' Draws nothing when sDspScale is off. The pen width here is scaled by pZoom only. p1 and p2
    ''' are shared class fields, and this call overwrites them.
    ''' </summary>
    Public Function drawScale(ByVal pObj As Object, ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Region
        If sDspScale = False Then
            Return Nothing
        End If
        '線色指定
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        ' 外部線スタイル指定
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        'スケール表記
        GDI.setPenCap(getDefLineStyles("startCap", pPos, pDef), getDefLineStyles("endCap", pPos, pDef), 1)
        Dim TmpSize As Integer
        Dim pWidth As Single
        pWidth = getPenWidth(NVL(pDef(18, pPos), 0))
        If pWidth <= 0 Then pWidth = 0.5
        GDI.setPenWidth(pWidth * pZoom)
        p1.X = pDef(50, pPos) * pZoom
        p1.Y = pDef(51, pPos) * pZoom
        p2.X = pDef(52, pPos) * pZoom
        p2.Y = pDef(53, pPos) * pZoom
        '角度からポイント位置算出
        Dim wLen As Single = 12 * pZoom * Gzoom
        ' getWindSpanPoint gives a 12-unit tick at each end. The tick length is scaled by pZoom
        ' and Gzoom.
        Dim S1() As PointF = getWindSpanPoint(GDI, p1, p2, wLen, 0)
        Dim S2() As PointF = getWindSpanPoint(GDI, p2, p1, wLen, 0)
        GDI.drawLine(False, pLoc, S1(0).X, S1(0).Y, S1(1).X, S1(1).Y)
        GDI.drawLine(False, pLoc, S2(0).X, S2(0).Y, S2(1).X, S2(1).Y)
        '文字表記
        GDI.TextInfo.TargetText = pDef(36, pPos)    '文字列
        GDI.TextInfo.FontName = pDef(35, pPos)      'フォント
        GDI.setBrushText(getDefColor("F", pPos, pDef, bColor))        '文字色
        ' The font size defaults to 11 and is capped at 24 before scaling.
        TmpSize = NVL(pDef(34, pPos), 11)            '大きさ
        If TmpSize > 24 Then TmpSize = 24
        GDI.TextInfo.FontSize = (TmpSize * pZoom * Gzoom)
        GDI.TextInfo.FontTate = CStr(pDef(28, pPos))      '縦書、横書き
        ' Field 33 is a four-character code that defaults to "0100". Its characters give, in
        ' order, the font style, horizontal alignment, vertical alignment and text position. It
        ' needs at least four characters, because each Substring reads a fixed position.
        GDI.TextInfo.FontStyle = CStr(NVL(pDef(33, pPos), "0100")).Substring(0, 1)
        GDI.TextInfo.TextAlign = CStr(NVL(pDef(33, pPos), "0100")).Substring(1, 1)
        GDI.TextInfo.TextValign = CStr(NVL(pDef(33, pPos), "0100")).Substring(2, 1)
        GDI.TextInfo.TextPos = CStr(NVL(pDef(33, pPos), "0100")).Substring(3, 1)

        GDI.TextInfo.TextAngle = GDI.GetAngle(p1, p2, 0) * GDI.RADDO
        GDI.setPenWidth(0)

        ' Text angles between 90 and 270 degrees are turned by 180, and p1 and p2 are swapped, so
        ' the label never reads upside down. For example, 200 degrees becomes 20.
        If GDI.TextInfo.TextAngle > 90 And GDI.TextInfo.TextAngle < 270 Then
            GDI.TextInfo.TextAngle -= 180
            GDI.drawText(False, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, p2, p1, p2, p1, GDI.TextInfo)
        Else
            GDI.drawText(False, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, p1, p2, p1, p2, GDI.TextInfo)
        End If
        ' The pen width is restored after drawing the text with a zero-width pen. The scale line
        ' itself then provides the returned Region.
        GDI.setPenWidth(pWidth * pZoom)
        drawScale = GDI.drawLine(RegionSW, pLoc, p1.X, p1.Y, p2.X, p2.Y)
    End Function

End Class
