' Draws single parts of a drawing through a classGDI object and draws the drag focus marker. Each
' draw method reads one part from the two-dimensional table pDef, where the first index is a
' column and the second is the part row pPos. Columns 50 to 57 hold four corner points, which are
' scaled by pZoom into the shared fields p1 to p4 and passed to the matching classGDI draw method,
' whose Region is returned. The text, rectangle, ellipse and curve methods first set the pen and
' fill on GDI, based on RegionSW and p_DrawPartsDB. drawFocus keeps the last focus shape in
' FocusSW and FocusPoint between calls.
Option Strict Off
Option Explicit On

Imports classAct.DB
Imports jp.co.common.VB.NET.About
Imports classAct.TEXT
Imports classAct.FILE
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
	Inherits comMDIForm
	''' <summary>
	''' Draws a text part inside its four-corner frame and returns classGDI's Region, or Nothing
	''' when any corner is negative.
	''' </summary>
	Public Function drawText(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As System.Drawing.Region

        ' With RegionSW on and a DB frame, the outline uses the part's own line colour and its
        ' column 18 width, always as a solid line. The width here is not multiplied by Gzoom,
        ' unlike in drawRect.
        If RegionSW And p_DrawPartsDB = "DB" Then
            GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
            GDI.setPenStyle(Drawing2D.DashStyle.Solid)
            GDI.setPenCap(1, 1, 1)
            GDI.setPenWidth(Me.getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom)
        Else
            ' With RegionSW on, a zero or null column 15 gives a blue dashed outline one unit wide
            ' at zoom. In every other case the pen width is 0.
            If RegionSW And CInt(NVL(pDef(15, pPos), 0)) = 0 Then
                GDI.setPenColor(Color.Blue)
                GDI.setPenStyle(Drawing2D.DashStyle.Dash)
                GDI.setPenCap(1, 1, 1)
                GDI.setPenWidth(1 * pZoom)
            Else
                GDI.setPenWidth(0)
            End If
        End If

        ' The text brush is set before the corner check, so it stays on GDI even when the method
        ' exits early.
        GDI.setBrushText(getDefColor("F", pPos, pDef, bColor))

        ' Corners are read in pairs from columns 50/51, 52/53, 54/55 and 56/57 and multiplied by
        ' pZoom. For example, 40 at zoom 1.5 becomes 60.
        p1.X = pDef(50, pPos) * pZoom
        p1.Y = pDef(51, pPos) * pZoom
        p2.X = pDef(52, pPos) * pZoom
        p2.Y = pDef(53, pPos) * pZoom
        p3.X = pDef(54, pPos) * pZoom
        p3.Y = pDef(55, pPos) * pZoom
        p4.X = pDef(56, pPos) * pZoom
        p4.Y = pDef(57, pPos) * pZoom
        ' A negative corner ends the function without a return value, so the Region result is
        ' Nothing and nothing is drawn.
        If p1.X < 0 Then Exit Function
        If p1.Y < 0 Then Exit Function
        If p2.X < 0 Then Exit Function
        If p2.Y < 0 Then Exit Function
        If p3.X < 0 Then Exit Function
        If p3.Y < 0 Then Exit Function
        If p4.X < 0 Then Exit Function
        If p4.Y < 0 Then Exit Function

        Dim tmp As String = pDef(36, pPos)
        GDI.TextInfo.TargetText = pDef(36, pPos)
        GDI.TextInfo.FontName = pDef(35, pPos)
        ' A null column 34 falls back to size 20. At pZoom 1.5 that gives a font size of 30.
        GDI.TextInfo.FontSize = NVL(pDef(34, pPos), 20) * pZoom
        GDI.TextInfo.FontTate = CStr(NVL(pDef(28, pPos), 0))
        ' Column 33 is a four-character code read one character at a time: style, horizontal
        ' align, vertical align, then position. For example, "1203" gives style "1", align "2",
        ' valign "0" and position "3". A null value becomes "0000", but a non-null value shorter
        ' than four characters makes Substring throw.
        GDI.TextInfo.FontStyle = CStr(NVL(pDef(33, pPos), "0000")).Substring(0, 1)
        GDI.TextInfo.TextAlign = CStr(NVL(pDef(33, pPos), "0000")).Substring(1, 1)
        GDI.TextInfo.TextValign = CStr(NVL(pDef(33, pPos), "0000")).Substring(2, 1)
        GDI.TextInfo.TextPos = CStr(NVL(pDef(33, pPos), "0000")).Substring(3, 1)
        GDI.TextInfo.TextAngle = NVL(pDef(16, pPos), 0)

        Return GDI.drawText( _
                            RegionSW, _
                            setFillBrush(GDI, pDef, pPos, pZoom), _
                            pLoc, _
                            p1, p2, p3, p4, _
                             GDI.TextInfo _
                            )

    End Function


    ''' <summary>
    ''' Draws a rectangle part, with rounded corners only for parts whose type is "RC".
    ''' </summary>
    Public Function drawRect(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As System.Drawing.Region

        p1.X = pDef(50, pPos) * pZoom
        p1.Y = pDef(51, pPos) * pZoom
        p2.X = pDef(52, pPos) * pZoom
        p2.Y = pDef(53, pPos) * pZoom
        p3.X = pDef(54, pPos) * pZoom
        p3.Y = pDef(55, pPos) * pZoom
        p4.X = pDef(56, pPos) * pZoom
        p4.Y = pDef(57, pPos) * pZoom

        ' The radii are shared fields, so they are reset here to stop a previous RC part's radii
        ' from carrying over to a plain rectangle.
        r1 = 0
        r2 = 0
        r3 = 0
        r4 = 0

        If getDefType("R", pDef, pPos) = "RC" Then
            ' The columns are not read in order: r2 comes from column 39 and r3 from column 38.
            r1 = NVL(pDef(37, pPos), 0) * pZoom
            r2 = NVL(pDef(39, pPos), 0) * pZoom
            r3 = NVL(pDef(38, pPos), 0) * pZoom
            r4 = NVL(pDef(40, pPos), 0) * pZoom
        End If

        ' The outline is drawn whenever RegionSW is on or the frame is not "DB". Only a DB frame
        ' drawn with RegionSW off gets a zero-width pen.
        If RegionSW Or Not p_DrawPartsDB = "DB" Then
            GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
            GDI.setPenStyle(getDefLineStyle(pPos, pDef))
            GDI.setPenCap(1, 1, 1)
            ' For example, a column 18 width of 1 becomes 0.5 through getPenWidth, and at pZoom 2
            ' and Gzoom 1 that gives a width of 1.
            GDI.setPenWidth(Me.getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom * Gzoom)
        Else
            GDI.setPenWidth(0)
        End If

        Return GDI.drawRect(RegionSW, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, p1, p2, p3, p4, r1, r2, r3, r4)

    End Function


    ''' <summary>
    ''' Returns 0 unchanged. Any other width of 1 or less, including a negative one, becomes 0.5, so
    ''' 0.3 and 1 both give 0.5. Larger widths pass through, so 2 stays 2.
    ''' </summary>
    Public Function getPenWidth(ByVal pWidth As Single) As Single
        If pWidth = 0 Then Return pWidth
        If pWidth <= 1 Then Return 0.5
        Return pWidth
    End Function

	''' <summary>
	''' Draws a picture part from column 30 inside its frame, without setting any pen or brush
	''' first.
	''' </summary>
	Public Function drawPict(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As System.Drawing.Region


        p1.X = pDef(50, pPos) * pZoom
        p1.Y = pDef(51, pPos) * pZoom
        p2.X = pDef(52, pPos) * pZoom
        p2.Y = pDef(53, pPos) * pZoom
        p3.X = pDef(54, pPos) * pZoom
        p3.Y = pDef(55, pPos) * pZoom
        p4.X = pDef(56, pPos) * pZoom
        p4.Y = pDef(57, pPos) * pZoom

        Return GDI.drawPict(RegionSW, pLoc, pDef(30, pPos), p1, p2, p3, p4)


	End Function

    ''' <summary>
    ''' Draws a CI part: an ellipse in its frame, columns 50-57 (start, end, start x with end y, end
    ''' x with start y, so a rotated part keeps its turned frame), with the line colour, style and
    ''' width of column 18 and the fill of setFillBrush.
    ''' </summary>
    Public Function drawCircle(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As System.Drawing.Region

        ' setDrawFrame fills the shared p1 to p4 before GDI.drawCircle reads them, so this order
        ' must stay. The return value of setFillBrush is dropped here, whereas drawRect passes it
        ' on.
        setDrawFrame(pDef, pPos, pZoom)
        setDrawPen(GDI, RegionSW, pDef, pPos, pZoom)
        setFillBrush(GDI, pDef, pPos, pZoom)

        Return GDI.drawCircle(RegionSW, pLoc, p1, p2, p3, p4)

    End Function

    ''' <summary>
    ''' Draws a CR part: a curve across its frame (columns 50-57, as for drawCircle) that bends
    ''' toward the corner given by column 28, the drag direction stored when the part was made ("1"
    ''' right-down, "2" right-up, "3" left-up, "4" left-down).
    ''' </summary>
    Public Function drawCurve(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As System.Drawing.Region

        setDrawFrame(pDef, pPos, pZoom)
        setDrawPen(GDI, RegionSW, pDef, pPos, pZoom)
        setFillBrush(GDI, pDef, pPos, pZoom)

        ' A null column 28 falls back to "1". CShort throws if the stored value is not numeric.
        Return GDI.drawCurve(RegionSW, pLoc, p1, p2, p3, p4, CShort(NVL(pDef(28, pPos), "1")))

    End Function

    ''' <summary>
    ''' The frame of row pPos, zoomed, into p1 to p4, in the order drawRect and drawPict use.
    ''' </summary>
    Private Sub setDrawFrame(ByVal pDef As Object, ByVal pPos As Integer, ByVal pZoom As Single)
        ' Writes to the same shared fields that drawText, drawRect and drawPict fill, so each draw
        ' call overwrites the previous part's corners.
        p1.X = pDef(50, pPos) * pZoom
        p1.Y = pDef(51, pPos) * pZoom
        p2.X = pDef(52, pPos) * pZoom
        p2.Y = pDef(53, pPos) * pZoom
        p3.X = pDef(54, pPos) * pZoom
        p3.Y = pDef(55, pPos) * pZoom
        p4.X = pDef(56, pPos) * pZoom
        p4.Y = pDef(57, pPos) * pZoom
    End Sub

    ''' <summary>
    ''' The outline pen of row pPos, set as drawRect sets it: no outline while a DB frame is drawn
    ''' off screen.
    ''' </summary>
    Private Sub setDrawPen(ByVal GDI As jp.co.act.graphics.classGDI, ByVal RegionSW As Boolean, ByVal pDef As Object, ByVal pPos As Integer, ByVal pZoom As Single)
        ' Copies the pen logic of drawRect, including the Gzoom factor in the width.
        If RegionSW Or Not p_DrawPartsDB = "DB" Then
            GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
            GDI.setPenStyle(getDefLineStyle(pPos, pDef))
            GDI.setPenCap(1, 1, 1)
            GDI.setPenWidth(Me.getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom * Gzoom)
        Else
            GDI.setPenWidth(0)
        End If
    End Sub


    ''' <summary>
    ''' Draws the focus marker for a drag: a line between pPos(0) and pPos(1) for the listed part
    ''' types or for the ZOOM_WD and ROTATE modes, and a rectangle otherwise.
    ''' </summary>
    Public Sub drawFocus(ByVal pObj As MainCanbus, ByVal pMode As String, ByVal pDrawMode As String, ByVal GDI As jp.co.act.graphics.classGDI, ByVal pPos As Point())

        Dim tcolor As Color = Color.Yellow


        ' The line branch also needs G_CurParts to have an upper bound of 1 or less, meaning at
        ' most two elements or an empty array. More current parts always get a rectangle.
        If (DrawParts = "ZG" _
        Or DrawParts = "LI" _
        Or DrawParts = "TG" _
        Or DrawParts = "TN" _
        Or DrawParts = "ST" _
        Or DrawParts = "BR" _
        Or DrawParts = "RD" _
        Or DrawParts = "RS" _
        Or DrawParts = "RZ" _
        Or DrawParts = "RH" _
        Or DrawParts = "JR" _
        Or DrawParts = "DN" _
        Or DrawParts = "MN" _
        Or DrawParts = "RV" _
        Or DrawParts = "RT" _
        Or DrawParts = "HD" _
        Or DrawParts = "SW" _
        Or DrawParts = "WL" _
        Or DrawParts = "WW" _
        Or DrawParts = "WD" _
        Or DrawParts = "RW" _
        Or pDrawMode = "ZOOM_WD" _
        Or pDrawMode = "ROTATE" _
        Or DrawParts = "SC") And UBound(pObj.G_CurParts) <= 1 Then

            ' The shape stored by the previous call is drawn again before the new one, in the same
            ' yellow.
            If (FocusSW = True) Then
                GDI.drawFocusLine(FocusPoint(0), FocusPoint(1), tcolor)
            End If
            If pMode <> "INI" Then
                '//=== 現在の直線を書く===//
                GDI.drawFocusLine(pPos(0), pPos(1), tcolor)
            End If

        Else

            ' Errors are ignored for the rest of the method, so FocusSW, FocusPoint and freeGDI
            ' still run if a rectangle draw raises.
            On Error Resume Next

            '//=== 長方形を消す ===//
            If (FocusSW = True) Then
                ' Width and height are the raw differences between the two points, so a drag up or
                ' to the left gives negative sizes.
                GDI.drawFocusRectangle(New RectangleF(CSng(FocusPoint(0).X), CSng(FocusPoint(0).Y), CSng(FocusPoint(1).X - FocusPoint(0).X), CSng(FocusPoint(1).Y - FocusPoint(0).Y)), tcolor)
            End If
            '//=== 現在の四角を書く===//
            If pMode <> "INI" Then
                GDI.drawFocusRectangle(New RectangleF(CSng(pPos(0).X), CSng(pPos(0).Y), CSng(pPos(1).X - pPos(0).X), CSng(pPos(1).Y - pPos(0).Y)), tcolor)
            End If

        End If

        ' "INI" draws no new shape and clears FocusSW, so the next call does not redraw the old
        ' one.
        If pMode <> "INI" Then
            FocusSW = True
            ' This stores a reference to the caller's array, not a copy, so later changes to that
            ' array also change FocusPoint.
            FocusPoint = pPos
        Else
            FocusSW = False
        End If

        ' GDI is freed here on every path, so the caller must not use that classGDI object again.
        ' Setting the ByVal parameter to Nothing does not clear the caller's variable.
        GDI.freeGDI()
        GDI = Nothing

    End Sub

End Class
