' Draws shapes, text and images onto one GDI+ Graphics surface and, on request, returns a Region
' covering each drawn shape so callers can hit-test or clip against it. A constructor binds the
' Graphics. The pen, fill brush and text brush set through the setters are then shared by the draw
' calls until changed, and freeGDI releases them together with the Graphics. Most draw methods
' shift their points by pLoc, build a GraphicsPath, fill it with the brush where filling applies,
' stroke it when the pen width is positive, and dispose the path. The geometry helpers work in
' radians with screen coordinates (Y grows downward) and need no Graphics, so a bare instance can
' serve purely as a calculator.
Imports System.Drawing.Drawing2D
Imports jp.co.act.common

Public Class classGDI
  '描画用クラス　v.1.0.0

  Public Structure strTextInfo
    Public TargetText As String
    Public FontName As String
    Public FontSize As Integer
    ''' <summary>
    ''' A code character: "1" is bold, "2" italic, "3" bold italic, and anything else regular.
    ''' </summary>
    Public FontStyle As Char
    ''' <summary>
    ''' "1" selects vertical writing in both drawText and getTextRect; any other value means
    ''' horizontal.
    ''' </summary>
    Public FontTate As Char
    ''' <summary>
    ''' "1" centres the text along the frame's mid-line, "2" right-aligns it, and any other value
    ''' places it at the left margin.
    ''' </summary>
    Public TextAlign As Char
    ''' <summary>
    ''' "1" centres the text on the mid-line, "2" places it toward the p1–p3 side, and any other
    ''' value places it toward the p2–p4 side (see drawText).
    ''' </summary>
    Public TextValign As Char
    ''' <summary>
    ''' "2" makes drawText lay the text out inside a box of its measured size; any other value draws
    ''' it from a point.
    ''' </summary>
    Public TextPos As Char
    Public TextRect As RectangleF
    ''' <summary>
    ''' Degrees, passed straight to Graphics.RotateTransform.
    ''' </summary>
    Public TextAngle As Single
    Public DbCol As String
  End Structure

  Public Const PI As Double = 3.14159265358979
  ''' <summary>
  ''' Converts degrees to radians, e.g. 90 * Rad ≈ 1.5708; GetAngle, GetRotatePoint and the line
  ''' helpers all take and return radians.
  ''' </summary>
  Public Rad As Double = PI / 180
  ''' <summary>
  ''' The inverse factor, converting radians to degrees.
  ''' </summary>
  Public RADDO As Double = 180 / PI

  ''' <summary>
  ''' The target surface, set only by the constructors; the parameterless constructor leaves it
  ''' Nothing, and then only the geometry helpers can be used.
  ''' </summary>
  Private Gr As System.Drawing.Graphics
  ''' <summary>
  ''' Outline pen; at a width of zero or less the draw methods skip stroking, and drawLine draws
  ''' nothing at all.
  ''' </summary>
  Private Pn As New Pen(Color.Black, 1)
  ''' <summary>
  ''' Fill brush; it starts as the shared stock brush, which replaceBrush never disposes.
  ''' </summary>
  Private Brush As Brush = Brushes.SpringGreen
  Private BrushText As Brush = Brushes.Black
  Private HatchSW As Boolean = False
  Private cmx As Drawing2D.Matrix
  Private pmx As Drawing2D.Matrix
  ''' <summary>
  ''' Created anew and disposed inside each drawText call.
  ''' </summary>
  Private printFont As Font '描画用フォント 
  Public TextInfo As strTextInfo

  ''' <summary>
  ''' No Graphics is bound; drawCircle uses such an instance only for its geometry helpers.
  ''' </summary>
  Public Sub New()
  End Sub

  ''' <summary>
  ''' Keeps the caller's Graphics, and freeGDI disposes it, so the caller hands over ownership.
  ''' </summary>
  Public Sub New(ByRef pObj As System.Drawing.Graphics)
    Gr = pObj
  End Sub
  ''' <summary>
  ''' Late-bound call to CreateGraphics on whatever object is passed, such as a control; the
  ''' Graphics it creates belongs to this instance.
  ''' </summary>
  Public Sub New(ByRef pObj As Object)
    Gr = pObj.CreateGraphics
  End Sub
  ''' <summary>
  ''' Draws into the image; the fill covers the whole visible area so earlier pixels do not show
  ''' through.
  ''' </summary>
  Public Sub New(ByRef pObj As Image)
    Gr = System.Drawing.Graphics.FromImage(pObj)
    Gr.FillRectangle(Brushes.White, Gr.VisibleClipBounds) '背景色Ｗｈｉｔｅ
  End Sub
  ''' <summary>
  ''' Same as above but with the background brush supplied by the caller; that brush is neither
  ''' stored nor disposed here.
  ''' </summary>
  Public Sub New(ByRef pObj As Image, ByVal pBrush As Brush)
    Gr = System.Drawing.Graphics.FromImage(pObj)
    Gr.FillRectangle(pBrush, Gr.VisibleClipBounds) '背景色
  End Sub
  '
  '描画オブジェクトの設定
  '
  Public Function getPenColor() As Color
    getPenColor = Pn.Color
  End Function
  Public Sub setPenColor(ByVal pColor As Color)
    Pn.Color = pColor
  End Sub
  Public Sub setPenWidth(ByVal pWidth As Single)
    Pn.Width = pWidth
  End Sub
  Public Sub setPenStyle(ByVal pStyle As DashStyle)
    '2004/04/22:サポート曲線消滅のため
    If pStyle = DashStyle.Custom Then
      ' 0 is DashStyle.Solid, so a Custom request draws a solid line.
      Pn.DashStyle = 0
    Else
      Pn.DashStyle = pStyle
    End If
  End Sub
  ''' <summary>
  ''' The start and end codes map 0 or 1 to Flat, 2 to Square, 3 to Round, 4 to Triangle, 5 to
  ''' SquareAnchor, 6 to RoundAnchor and 7 to Custom. The dash code maps 3 and 6 to Round, 4 to
  ''' Triangle and the rest to Flat. A code outside 0–7 leaves the variable at 0, which is Flat.
  ''' </summary>
  Public Sub setPenCap(ByVal pCapS As Integer, ByVal pCapE As Integer, ByVal pCapD As Integer)
    'Cap bit1:始点 bit1:終点　bit3:補足図形の始点/終端
    Dim vCapS As LineCap 'バージョン1.1.1.0
    Dim vCapE As LineCap
    Dim vCapD As DashCap
    Select Case pCapS
      Case 0, 1
        vCapS = LineCap.Flat
      Case 2
        vCapS = LineCap.Square
      Case 3
        vCapS = LineCap.Round
      Case 4
        vCapS = LineCap.Triangle
      Case 5
        vCapS = LineCap.SquareAnchor
      Case 6
        vCapS = LineCap.RoundAnchor
      Case 7
        vCapS = LineCap.Custom
    End Select
    Select Case pCapE
      Case 0, 1
        vCapE = LineCap.Flat
      Case 2
        vCapE = LineCap.Square
      Case 3
        vCapE = LineCap.Round
      Case 4
        vCapE = LineCap.Triangle
      Case 5
        vCapE = LineCap.SquareAnchor
      Case 6
        vCapE = LineCap.RoundAnchor
      Case 7
        vCapE = LineCap.Custom
    End Select
    Select Case pCapD
      Case 0, 1
        vCapD = DashCap.Flat
      Case 2
        vCapD = DashCap.Flat
      Case 3
        vCapD = DashCap.Round
      Case 4
        vCapD = DashCap.Triangle
      Case 5
        vCapD = DashCap.Flat
      Case 6
        vCapD = DashCap.Round
      Case 7
        vCapD = DashCap.Flat
    End Select
    Pn.SetLineCap(vCapS, vCapE, vCapD)
  End Sub

  'Brush 指定 塗り色はBrushで指定、ペンの色とは別。
  Public Sub setBrush(ByVal pColor As Color) '緑(デフォルト）
    ' The fill colour is independent of the pen colour; the previous fill brush is disposed unless
    ' it is the stock default.
    replaceBrush(Brush, New SolidBrush(pColor), Brushes.SpringGreen)
  End Sub
  Public Sub setBrushText(ByVal pColor As Color) '黒（デフォルト色）
    ' The text colour used by drawText; it is kept apart from the fill brush.
    replaceBrush(BrushText, New SolidBrush(pColor), Brushes.Black)
  End Sub
  Public Sub setBrush(ByVal pHr As HatchStyle, ByVal pForeColor As Color, ByVal pBackColor As Color)
    HatchSW = True
    replaceBrush(Brush, New HatchBrush(pHr, pForeColor, pBackColor), Brushes.SpringGreen)
  End Sub
  Public Sub setTextureBrush(ByVal pImg As Image)
    replaceBrush(Brush, New TextureBrush(pImg), Brushes.SpringGreen)
  End Sub
  Public Sub setTextureBrush(ByVal pImg As Image, ByVal pRect As RectangleF)
    ' pRect selects the part of the image that is tiled as the fill.
    replaceBrush(Brush, New TextureBrush(pImg, pRect), Brushes.SpringGreen)
  End Sub
  ''' <summary>
  ''' Swaps the brush held in pTarget (passed ByRef, so the field itself changes) for pNew, then
  ''' disposes the old one unless it is the shared stock instance pShared, which this class does not
  ''' own. Passing Nothing as pNew just releases the current brush.
  ''' </summary>
  Private Sub replaceBrush(ByRef pTarget As Brush, ByVal pNew As Brush, ByVal pShared As Brush)
    Dim oldBrush As Brush = pTarget
    pTarget = pNew
    If Not IsNothing(oldBrush) AndAlso Not oldBrush Is pShared Then
      oldBrush.Dispose()
    End If
  End Sub

  'クリップ領域の設定
  Public Sub freeClip() 'クリップ領域解除
    Gr.ResetClip()
  End Sub
  Public Function getClip() As Region
    getClip = Gr.Clip
  End Function
  '***** ぱら31 *****
  Public Sub setClip(ByVal pRect As Region)
    ' Replaces the whole clip with the given region.
    Gr.Clip = pRect
  End Sub
  '***** ぱら31 *****
  Public Sub setClip(ByVal pRect As GraphicsPath)
    Gr.SetClip(pRect)
  End Sub
  Public Sub setClip(ByVal pRect As Rectangle)
    Gr.SetClip(pRect)
  End Sub
  Public Sub setClipUnion(ByVal pRect As Rectangle)
    ' Union widens the current clip, so drawing is then allowed in either area.
    Gr.SetClip(pRect, CombineMode.Union)
  End Sub
  Public Sub setClipUnion(ByVal pRect As Region)
    Gr.SetClip(pRect, CombineMode.Union)
  End Sub
  Public Sub setClipExclude(ByVal pRect As Region)
    ' Exclude cuts the region out of the current clip.
    Gr.SetClip(pRect, CombineMode.Exclude)
  End Sub


  ''' <summary>
  ''' Approximates an ellipse inscribed in the quadrilateral whose corners run in the order p1, p3,
  ''' p2, p4, so p1 and p2 are opposite corners. It uses four cubic Bezier segments, one per corner.
  ''' Each segment runs from the midpoint of one edge to the midpoint of the next, with both control
  ''' points pulled toward the shared corner. The shape is always filled, since there is no pFillSW
  ''' here.
  ''' </summary>
  Public Function drawCircle( _
      ByVal pResionSW As Boolean, _
      ByVal pLoc As PointF, _
      ByVal p1 As PointF, _
      ByVal p2 As PointF, _
      ByVal p3 As PointF, _
      ByVal p4 As PointF) As Region
    '外接する四角系（p1,p2,p3,p4）に円を描く
    Dim GrPath As New GraphicsPath
    ' A separate instance with no Graphics, used only for the geometry helpers; its pen is
    ' disposed in Finally.
    Dim classGdi1 As New classGDI
    ' Each control point sits half the edge length divided by vWk from the corner. For a 100-unit
    ' edge, the midpoint is 50 from the corner and the control point 50 / 2.4 ≈ 20.83 from it.
    Dim vWk As Single = 2.4! 'bigger parameter is smoow
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y
      GrPath.StartFigure()

      Dim TempAngle As Single, vLen As Single, vLen2 As Single
      Dim ptAry(3) As PointF
      '100/24/08 add begin bspline でなく、beziers　パスにセット
      vLen = classGdi1.GetLineLen(p1, p4) / 2
      vLen2 = classGdi1.GetLineLen(p1, p3) / 2
      ' TempAngle is the direction from p1 toward p4. Rotating a point placed vLen to the right of
      ' p1 by that angle puts it vLen along edge p1–p4; every point below is found this way.
      TempAngle = GetAngle(p1, p4, 0.0!)
      vLen = classGdi1.GetLineLen(p1, p4) / 2
      ' Start of the first segment: the midpoint of edge p1–p4.
      ptAry(0) = classGdi1.GetRotatePoint(p1.X, p1.Y, p1.X + vLen, p1.Y, TempAngle)
      ptAry(1) = classGdi1.GetRotatePoint(p1.X, p1.Y, p1.X + vLen / vWk, p1.Y, TempAngle)
      TempAngle = GetAngle(p1, p3, 0.0!)
      vLen = classGdi1.GetLineLen(p1, p3) / 2
      ptAry(2) = classGdi1.GetRotatePoint(p1.X, p1.Y, p1.X + vLen / vWk, p1.Y, TempAngle)
      ' End of the first segment: the midpoint of edge p1–p3, where the next segment starts.
      ptAry(3) = classGdi1.GetRotatePoint(p1.X, p1.Y, p1.X + vLen, p1.Y, TempAngle)
      GrPath.AddBeziers(ptAry)
      TempAngle = GetAngle(p3, p1, 0.0!)
      vLen = classGdi1.GetLineLen(p3, p1) / 2
      ' The first start point is kept so the last segment can end exactly on it and the outline
      ' closes without a gap.
      Dim holdPoint As PointF = ptAry(0)
      ptAry(0) = ptAry(3)
      ptAry(1) = classGdi1.GetRotatePoint(p3.X, p3.Y, p3.X + vLen / vWk, p3.Y, TempAngle)
      TempAngle = GetAngle(p3, p2, 0.0!)
      vLen = classGdi1.GetLineLen(p3, p2) / 2
      ptAry(2) = classGdi1.GetRotatePoint(p3.X, p3.Y, p3.X + vLen / vWk, p3.Y, TempAngle)
      ptAry(3) = classGdi1.GetRotatePoint(p3.X, p3.Y, p3.X + vLen, p3.Y, TempAngle)
      GrPath.AddBeziers(ptAry)
      TempAngle = GetAngle(p2, p3, 0.0!)
      vLen = classGdi1.GetLineLen(p2, p3) / 2
      ptAry(0) = ptAry(3)
      ptAry(1) = classGdi1.GetRotatePoint(p2.X, p2.Y, p2.X + vLen / vWk, p2.Y, TempAngle)
      TempAngle = GetAngle(p2, p4, 0.0!)
      vLen = classGdi1.GetLineLen(p2, p4) / 2
      ptAry(2) = classGdi1.GetRotatePoint(p2.X, p2.Y, p2.X + vLen / vWk, p2.Y, TempAngle)
      ptAry(3) = classGdi1.GetRotatePoint(p2.X, p2.Y, p2.X + vLen, p2.Y, TempAngle)
      GrPath.AddBeziers(ptAry)
      TempAngle = GetAngle(p4, p2, 0.0!)
      vLen = classGdi1.GetLineLen(p4, p2) / 2
      ptAry(0) = ptAry(3)
      ptAry(1) = classGdi1.GetRotatePoint(p4.X, p4.Y, p4.X + vLen / vWk, p4.Y, TempAngle)
      TempAngle = GetAngle(p4, p1, 0.0!)
      vLen = classGdi1.GetLineLen(p4, p1) / 2
      ptAry(2) = classGdi1.GetRotatePoint(p4.X, p4.Y, p4.X + vLen / vWk, p4.Y, TempAngle)
      ptAry(3) = holdPoint
      GrPath.AddBeziers(ptAry)

      GrPath.CloseFigure()
      Gr.FillPath(Brush, GrPath)
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If
      ' The region is built here, before Finally disposes the path it comes from.
      If pResionSW = True Then
        drawCircle = New Region(GrPath)
      Else
        drawCircle = Nothing
      End If
    Catch ex As Exception
      ' Errors are only traced; the function then returns Nothing, just as when no region was
      ' asked for.
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
      classGdi1.Pn.Dispose()
      classGdi1 = Nothing
    End Try

  End Function

  ''' <summary>
  ''' Draws a quarter ellipse that exactly fills the rectangle from swapRect, taking tmpRect.X, Y as
  ''' its upper-left corner. pKbn picks which corner is the ellipse centre: 1 top-right, 2 top-left,
  ''' 3 bottom-left, 4 bottom-right. The ellipse box is twice the rectangle's width and height. For
  ''' tmpRect (10, 20, 30, 40) with pKbn 2, the box is (−20, −20, 60, 80), the centre is (10, 20),
  ''' and the 0°–90° sweep covers x 10–40 and y 20–60.
  ''' </summary>
  Public Function drawCurve(ByVal pResionSW As Boolean, _
                            ByVal pLoc As PointF, _
                            ByVal pX1 As Single, _
                            ByVal pY1 As Single, _
                            ByVal pX2 As Single, _
                            ByVal pY2 As Single, _
                            ByVal pKbn As Short _
                            ) As Region
    Dim GrPath As New GraphicsPath
    Dim StartAngle As Integer, SweepAngle As Integer
    Try
      pX1 += pLoc.X
      pY1 += pLoc.Y
      pX2 += pLoc.X
      pY2 += pLoc.Y
      Dim tmpRect As RectangleF = COM_FUNC.swapRect(pX1, pY1, pX2, pY2)
      ' Any other pKbn leaves both angles at zero and the box at the shifted first point.
      Select Case pKbn
        Case 1 '右上←左下
          pX1 = tmpRect.X
          pY1 = tmpRect.Y - tmpRect.Height
          StartAngle = 90
          SweepAngle = 90
        Case 2 '左上←右下
          pX1 = tmpRect.X - tmpRect.Width
          pY1 = tmpRect.Y - tmpRect.Height
          StartAngle = 0
          SweepAngle = 90
        Case 3 '左下←右上
          pX1 = tmpRect.X - tmpRect.Width
          pY1 = tmpRect.Y
          StartAngle = 270
          SweepAngle = 90
        Case 4 '右下←左上
          pX1 = tmpRect.X
          pY1 = tmpRect.Y
          StartAngle = 180
          SweepAngle = 90
      End Select
      GrPath.StartFigure()
      ' The pie includes both radii, so the fill is the quarter disc, while only the arc itself is
      ' stroked below.
      GrPath.AddPie(pX1, pY1, tmpRect.Width * 2, tmpRect.Height * 2, StartAngle, SweepAngle)
      '2003/12/02:渡したパラメータにより、描画が回転方向に描画されるため
      '            領域そうかを行う時に、座標がうまく設定されない。
      GrPath.CloseFigure()
      Gr.FillPath(Brush, GrPath)
      If Pn.Width > 0 Then
        Gr.DrawArc(Pn, pX1, pY1, tmpRect.Width * 2, tmpRect.Height * 2, StartAngle, SweepAngle)
      End If
      If pResionSW = True Then
        drawCurve = New Region(GrPath)
      Else
        drawCurve = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      ' The logged coordinates are the values after the pLoc shift.
      Trace.WriteLine("inf: X1" & pX1 & " Y1" & pY1 & " X2" & pX2 & " Y2" & pY2)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function
  ''' <summary>
  ''' Fills the part of quadrilateral p1, p3, p2, p4 that lies on one side of a Bezier drawn between
  ''' two opposite corners and bowed toward a third. pKbn 1 runs the curve p1→p2 toward p3 and
  ''' closes through p4, so p4's corner is kept. pKbn 2 keeps p1 (curve p3→p4 toward p2), 3 keeps p3
  ''' (curve p2→p1 toward p4) and 4 keeps p2 (curve p4→p3 toward p1).
  ''' </summary>
  Public Function drawCurve( _
      ByVal pResionSW As Boolean, _
      ByVal pLoc As PointF, _
      ByVal p1 As PointF, _
      ByVal p2 As PointF, _
      ByVal p3 As PointF, _
      ByVal p4 As PointF, _
      ByVal pKbn As Short _
      ) As Region
    Dim GrPath As New GraphicsPath
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y

      Dim ptAry(3) As PointF
      Dim startPoint As PointF
      Dim endPoint As PointF
      ' Any other pKbn leaves every point at (0, 0).
      Select Case pKbn
        Case 1
          startPoint = p4
          endPoint = p1
          ptAry(0) = p1
          ' Control points are edge midpoints: with p1 at (0, 0) and p3 at (100, 0), the first
          ' control point is (50, 0).
          ptAry(1).X = p1.X + (p3.X - p1.X) / 2
          ptAry(1).Y = p1.Y + (p3.Y - p1.Y) / 2
          ptAry(2).X = p2.X + (p3.X - p2.X) / 2
          ptAry(2).Y = p2.Y + (p3.Y - p2.Y) / 2
          ptAry(3) = p2
        Case 2
          startPoint = p1
          endPoint = p3
          ptAry(0) = p3
          ptAry(1).X = p3.X + (p2.X - p3.X) / 2
          ptAry(1).Y = p3.Y + (p2.Y - p3.Y) / 2
          ptAry(2).X = p4.X + (p2.X - p4.X) / 2
          ptAry(2).Y = p4.Y + (p2.Y - p4.Y) / 2
          ptAry(3) = p4
        Case 3
          startPoint = p3
          endPoint = p2
          ptAry(0) = p2
          ptAry(1).X = p2.X + (p4.X - p2.X) / 2
          ptAry(1).Y = p2.Y + (p4.Y - p2.Y) / 2
          ptAry(2).X = p1.X + (p4.X - p1.X) / 2
          ptAry(2).Y = p1.Y + (p4.Y - p1.Y) / 2
          ptAry(3) = p1
        Case 4
          startPoint = p2
          endPoint = p4
          ptAry(0) = p4
          ptAry(1).X = p4.X + (p1.X - p4.X) / 2
          ptAry(1).Y = p4.Y + (p1.Y - p4.Y) / 2
          ptAry(2).X = p3.X + (p1.X - p3.X) / 2
          ptAry(2).Y = p3.Y + (p1.Y - p3.Y) / 2
          ptAry(3) = p3
      End Select
      GrPath.StartFigure()
      ' The chord and the closing side only bound the fill; only the curve is stroked.
      GrPath.AddLine(startPoint, endPoint)
      GrPath.AddBezier(ptAry(0), ptAry(1), ptAry(2), ptAry(3))
      GrPath.CloseFigure()
      Gr.FillPath(Brush, GrPath)
      If Pn.Width > 0 Then
        Gr.DrawBezier(Pn, ptAry(0), ptAry(1), ptAry(2), ptAry(3))
      End If
      If pResionSW = True Then
        drawCurve = New Region(GrPath)
      Else
        drawCurve = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function

  Public Function drawLine(ByVal pResionSW As Boolean, _
        ByVal pLoc As PointF, _
        ByVal pX1 As Single, ByVal pY1 As Single, _
        ByVal pX2 As Single, ByVal pY2 As Single) As Region
    ' With no visible pen, nothing is drawn and no region is returned, even when pResionSW is set.
    If Pn.Width <= 0 Then '表示無しで終了
      Return Nothing
    End If
    Dim GrPath As New GraphicsPath
    Try
      pX1 += pLoc.X
      pY1 += pLoc.Y
      pX2 += pLoc.X
      pY2 += pLoc.Y
      Gr.DrawLine(Pn, pX1, pY1, pX2, pY2)

      'ポリゴンの生成
      If pResionSW Then
        ' The hit band is twice the pen width plus 2, but at least 8 units: a 1-unit pen gives 8
        ' and a 5-unit pen gives 12, so thin lines stay easy to hit.
        Dim surfaceWidth As Single = Pn.Width * 2 + 2 'ライン上下タップエリアの幅
        If surfaceWidth < 8 Then
          surfaceWidth = 8
        End If
        ' The four corners of the band, half its width to each side of the segment.
        Dim PointAry As PointF() = GetLineRect(pX1, pY1, pX2, pY2, surfaceWidth)
        GrPath.StartFigure()
        GrPath.AddPolygon(PointAry)
        GrPath.CloseFigure()
        drawLine = New Region(GrPath)
      Else
        drawLine = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Draws the quadrilateral frame p1, p3, p2, p4 and then the text, placed relative to the
  ''' midpoint of edge p1–p3 and rotated by TextAngle. The returned region is the frame, not the
  ''' text bounds. The Graphics transform changes while the text is drawn and is reset afterwards,
  ''' also on error.
  ''' </summary>
  Public Function drawText( _
        ByVal pResionSW As Boolean, _
        ByVal pFillSW As Boolean, _
        ByVal pLoc As PointF, _
        ByVal p1 As PointF, _
        ByVal p2 As PointF, _
        ByVal p3 As PointF, _
        ByVal p4 As PointF, _
        ByVal pTextInfo As strTextInfo) As Region
    Dim GrPath As New GraphicsPath
    Dim GPoint(4) As PointF
    Dim FontSize As Single
    Dim FontStyle As FontStyle
    Dim sf As StringFormat
    Dim rctOut As RectangleF
    Dim ytoX As Single
    Dim ytoY As Single
    Dim wkTargetText As String
    Dim wknp As Integer
    Dim wkStr As String
    Dim GPoint2(1) As PointF
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y

      GPoint(0).X = p1.X
      GPoint(0).Y = p1.Y
      GPoint(1).X = p3.X
      GPoint(1).Y = p3.Y
      GPoint(2).X = p2.X
      GPoint(2).Y = p2.Y
      GPoint(3).X = p4.X
      GPoint(3).Y = p4.Y
      GPoint(4).X = GPoint(0).X
      GPoint(4).Y = GPoint(0).Y
      GrPath.StartFigure()
      GrPath.AddLines(GPoint)
      GrPath.CloseFigure()
      ' The frame is filled only on request, but it is stroked whenever the pen is visible.
      If pFillSW Then
        Gr.FillPath(Brush, GrPath)
      End If
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If

      '描画用フォント作成 
      sf = New StringFormat '文字列描画設定クラスの作成 
      sf.Alignment = StringAlignment.Near '文字列の描画位置は指定座標の左上 
      sf.LineAlignment = StringAlignment.Near
      Select Case pTextInfo.FontStyle
        Case "0"
          FontStyle = System.Drawing.FontStyle.Regular
        Case "1"
          FontStyle = System.Drawing.FontStyle.Bold
        Case "2"
          FontStyle = System.Drawing.FontStyle.Italic
        Case "3"
          FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
        Case Else
          FontStyle = System.Drawing.FontStyle.Regular
      End Select
      FontSize = pTextInfo.FontSize

      If pTextInfo.FontTate = "1" Then '2003/03/27
        '2003/04/02:[2:1.6倍行間 4:2倍行間]　後ろから処理
        wkTargetText = pTextInfo.TargetText
        wkStr = ""
        wknp = wkTargetText.LastIndexOf(vbCrLf) '末尾のcrlf削除
        While wknp > 0
          If Len(wkStr) > 0 Then
            wkStr = wkStr & vbCrLf
          End If
          wkStr = wkStr & wkTargetText.Substring(wknp + 2)
          wkTargetText = wkTargetText.Substring(0, wknp)
          ' Searching backward from wknp − 1 finds the previous CRLF in the shortened text; a
          ' result of −1 ends the loop.
          wknp = wkTargetText.LastIndexOf(vbCrLf, wknp - 1) '末尾のcrlf削除
        End While
        If Len(wkStr) > 0 Then
          wkStr = wkStr & vbCrLf
        End If
        wkStr = wkStr & wkTargetText
        pTextInfo.TargetText = wkStr
        ' The "@" prefix asks Windows for the vertical-writing form of the face; getTextRect
        ' builds the same font, so measuring and drawing agree.
        printFont = New Font("@" & pTextInfo.FontName, FontSize, FontStyle)
        sf.FormatFlags = StringFormatFlags.DirectionVertical
      Else
        printFont = New Font(pTextInfo.FontName, FontSize, FontStyle)
      End If

      '2005/02/14:データが存在するときサイズ計算する。2008/12/02
      Dim tempTextRect As RectangleF = New RectangleF(0, 0, 0, 0)
      ' With empty text, nothing is measured or drawn and only the frame is output.
      rctOut = tempTextRect '文字列の描画範囲 
      ytoX = p1.X
      ytoY = p1.Y
      If Len(pTextInfo.TargetText) > 0 Then
        ' Measured after the reordering above, so the size matches the string actually drawn.
        rctOut = getTextRect(pTextInfo)
        ' GPoint2 holds the midpoints of edges p1–p3 and p2–p4. The origin moves to the first, and
        ' the distance between them is the length available for horizontal alignment.
        GPoint2(0).X = p1.X + (p3.X - p1.X) / 2
        GPoint2(0).Y = p1.Y + (p3.Y - p1.Y) / 2
        GPoint2(1).X = p2.X + (p4.X - p2.X) / 2
        GPoint2(1).Y = p2.Y + (p4.Y - p2.Y) / 2
        ' The margin is one fifth of the font size, so 2 for size 10. With 100 units between the
        ' midpoints and text 40 wide, "1" gives (100 − 40) / 2 − 2 = 28, "2" gives 100 − 40 − 2 =
        ' 58, and anything else gives −2.
        ytoX = FontSize / 5
        ytoY = FontSize / 5
        If pTextInfo.FontTate = "1" Then '2003/02/26
          Select Case pTextInfo.TextAlign 'テキスト描画[L C　R]
            Case "1"
              ytoX = (GetLineLen(GPoint2(0), GPoint2(1)) - rctOut.Width) / 2 - ytoX
            Case "2"
              ytoX = GetLineLen(GPoint2(0), GPoint2(1)) - rctOut.Width - ytoX
            Case Else
              ytoX = -1 * ytoX
          End Select
          ' Unlike the horizontal branch, vertical text also subtracts the margin from the
          ' vertical offset.
          Select Case pTextInfo.TextValign 'テキスト描画[U C D]結局テキストの下を設定(描画基準を考慮)
            Case "1"
              ytoY = -1 * rctOut.Height / 2 - ytoY 'テキスト面の分上げる
            Case "2"
              ytoY = GetLineLen(p1, p3) / 2 - rctOut.Height - ytoY
            Case Else
              ytoY = -1 * GetLineLen(p2, p4) / 2 - ytoY
              sf.LineAlignment = StringAlignment.Near
          End Select
        Else
          Select Case pTextInfo.TextAlign 'テキスト描画[L C　R]
            Case "1"
              ytoX = (GetLineLen(GPoint2(0), GPoint2(1)) - rctOut.Width) / 2 - ytoX
            Case "2"
              ytoX = GetLineLen(GPoint2(0), GPoint2(1)) - rctOut.Width - ytoX
            Case Else
              ytoX = -1 * ytoX
          End Select
          ' Offsets are measured in rotated coordinates from the p1–p3 midpoint. "1" centres the
          ' text height on it. "2" puts the text bottom half the p1–p3 length below it. Anything
          ' else puts the text top half the p2–p4 length above it.
          Select Case pTextInfo.TextValign 'テキスト描画[U C D]結局テキストの下を設定(描画基準を考慮)
            Case "1"
              ytoY = -1 * rctOut.Height / 2 'テキスト面の分上げる
            Case "2"
              ytoY = GetLineLen(p1, p3) / 2 - rctOut.Height
            Case Else
              ytoY = -1 * GetLineLen(p2, p4) / 2
              sf.LineAlignment = StringAlignment.Near
          End Select
        End If

        ' The transform is reset first so an earlier one does not accumulate; then the origin
        ' moves to the midpoint and rotates about it.
        Gr.ResetTransform()
        Gr.TranslateTransform(GPoint2(0).X, GPoint2(0).Y)
        Gr.RotateTransform(pTextInfo.TextAngle)

        ' With "2", the X and Y offsets also go into rctOut, and the string is laid out inside a
        ' box of its measured size.
        If pTextInfo.TextPos = "2" Then
          rctOut.X = ytoX
          rctOut.Y = ytoY
          Gr.DrawString(pTextInfo.TargetText, printFont, BrushText, _
          New RectangleF(ytoX, ytoY, rctOut.Width, rctOut.Height), sf)
        Else
          Gr.DrawString(pTextInfo.TargetText, printFont, BrushText, ytoX, ytoY, sf)
        End If
        sf.Dispose()
        printFont.Dispose()

      End If
      If pResionSW Then
        drawText = New Region(GrPath)
      Else
        drawText = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      ' Runs on every path, so a failed call cannot leave the rotation on the shared Graphics.
      Gr.ResetTransform()
      GrPath.Dispose()
      If Not IsNothing(sf) Then
        sf.Dispose()
      End If
      If Not IsNothing(printFont) Then
        printFont.Dispose()
      End If
    End Try
  End Function
  ''' <summary>
  ''' Shifts the rectangle by pLoc, fills it only when pFillSW is set, strokes it when the pen is
  ''' visible, and returns its region on request.
  ''' </summary>
  Public Function drawRect(ByVal pResionSW As Boolean, ByVal pFillSW As Boolean, _
        ByVal pLoc As PointF, ByVal pRect As RectangleF) As Region
    Dim GrPath As New GraphicsPath
    Try
      pRect.X += pLoc.X
      pRect.Y += pLoc.Y
      GrPath.StartFigure()
      GrPath.AddRectangle(pRect)
      GrPath.CloseFigure()
      If pFillSW Then
        Gr.FillPath(Brush, GrPath)
      End If
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If
      If pResionSW Then
        drawRect = New Region(GrPath)
      Else
        drawRect = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' Fills a region with the current fill brush and no outline; the region stays with the caller.
  ''' </summary>
  Public Function drawRegion(ByVal pRgn As Region)
    Gr.FillRegion(Brush, pRgn)
  End Function

  'pPos(0)にはローカル座標変換するためのパラメータをセットして参照する
  Public Function drawFrameRegion(ByVal pLoc As PointF, ByVal pPos()() As PointF, _
        ByVal pRgn() As Region) As Integer
    Dim kaFlg As Boolean
    Dim kaMem As Boolean
    Dim ptX As Short
    Dim ptX2 As Integer
    Dim ptCnt As Integer
    Dim ptj As Integer
    Dim pti As Short
    Dim ptk As Short
    Dim tempAry1(0) As PointF
    Dim jj As Integer
    Dim plp2 As PointF
    Dim plp1 As PointF
    Dim tmpAngle As Single
    Dim tmpLen As Single
    Dim stepLen As Single
    Dim cnt As Integer
    Dim pointh As PointF
    Dim nowPos As PointF '今の座標
    Dim pos1 As PointF '座標１
    Dim pos2 As PointF '座標２
    Dim GrReg As Region
    Dim pwide As Single
    Dim pstep As Short
    Dim max1 As Integer
    Dim ptmpary(50)() As PointF
    Dim ptary(50)() As PointF
    Dim fp As Short
    Dim fpm As Integer
    Dim fcp As Short
    Dim fcm As Integer
    Dim max2 As Integer
    Dim GrPath As GraphicsPath
    Dim sw2 As Boolean
    Dim sw1 As Boolean

    ' Strokes only those pieces of each polyline in pPos that are not covered by the regions in
    ' pRgn, after joining the pieces into chains. pRgn needs an entry for every index of pPos,
    ' because all of them are unioned. The result is 0 normally and also after a logged error, −1
    ' when more than 50 pieces arise, and −2 when more than 51 chains form. Finally disposes every
    ' region in pRgn, whatever the outcome.
    drawFrameRegion = 0
    kaFlg = False
    ptj = -1
    ptCnt = -1
    ' Edges are sampled every unit, so an edge 10 long is tested at 11 positions, from 0 through
    ' 10.
    pwide = 1
    'ポリゴンを生成する。
    'ポリゴン作成
    Try
      'ポリゴンを領域でくりぬく
      For pti = 0 To UBound(pPos)
        ' Processing stops at the first missing polyline.
        If IsNothing(pPos(pti)) Then
          Exit For '終了
        Else
          ptX = UBound(pPos(pti))
        End If

        If Not IsNothing(GrReg) Then
          GrReg.Dispose()
        End If
        kaMem = False '閉じたポリゴンなら TRUE
        ' A last point of (−99999, −99999) marks a closed polyline; the marker itself is never
        ' drawn.
        If pPos(pti)(ptX).X = -99999 And pPos(pti)(ptX).Y = -99999 Then
          kaMem = True
        End If
        ptX2 = 0
        ' The cover is the union of the pRgn entries, except that a closed polyline leaves out its
        ' own region, on whose boundary its vertices lie. The first entry is copied through its
        ' region data, so the unions change only the copy.
        For ptk = 0 To UBound(pPos)
          If Not (kaMem And pti = ptk) Then
            If ptX2 = 0 Then
              GrReg = New Region(pRgn(ptk).GetRegionData())
            Else
              GrReg.Union(pRgn(ptk))
            End If
            ptX2 += 1
          End If
        Next ptk
        If kaMem Then '閉じたポリゴンの場合の処理　始めから最後へ

          '外を通過中か内を通過中か
          kaFlg = False '外
          sw1 = False

          ' First pass over a closed polyline's vertices: each vertex outside the cover joins the
          ' current piece in ptmpary. A covered vertex ends that piece, and the next uncovered
          ' vertex starts a new one.
          For pstep = 0 To ptX - 1
            nowPos.X = pPos(pti)(pstep).X + pLoc.X
            nowPos.Y = pPos(pti)(pstep).Y + pLoc.Y
            If GrReg.IsVisible(nowPos) = False Then '外だった場合
              If kaFlg = False Then
                ptj += 1
                If ptj >= 50 Then
                  Return -1
                End If
                ptCnt = 0
                kaFlg = True
              End If
              ReDim Preserve ptmpary(ptj)(ptCnt)
              ptmpary(ptj)(ptCnt) = nowPos
              ptCnt += 1
            Else
              If kaFlg = True Then
                kaFlg = False
              End If
            End If
          Next pstep
          '2004/01/16:ポリゴンの中で最後に重なった部分を含んでいないため
          GrReg.Union(pRgn(pti))

          '以降 最終データから最初のデータまで描画
          pos2.X = pPos(pti)(ptX - 1).X + pLoc.X
          pos2.Y = pPos(pti)(ptX - 1).Y + pLoc.Y
          pos1.X = pPos(pti)(0).X + pLoc.X
          pos1.Y = pPos(pti)(0).Y + pLoc.Y

          'pos2からpos1の計算
          tmpAngle = GetAngle(pos2, pos1, 0)
          tmpLen = GetLineLen(pos2, pos1)
          ' The closing edge, from the last real vertex back to the first, is then sampled against
          ' a cover that now includes the polyline's own region.
          cnt = 0
          kaFlg = False '外
          Do While True
            stepLen = pwide * cnt
            If GetLineLen(pos2.X, pos2.Y, pos2.X + stepLen, pos2.Y) > tmpLen Then
              Exit Do 'ライン分
            End If
            nowPos = GetRotatePoint(pos2.X, pos2.Y, pos2.X + stepLen, pos2.Y, tmpAngle)
            ' A sample counts as covered only when the points one unit to either side,
            ' perpendicular to the edge, are both inside the cover. An edge running along a region
            ' border, with one side outside, therefore stays visible.
            plp1 = GetRotatePoint(nowPos.X, nowPos.Y, nowPos.X + 1, nowPos.Y, tmpAngle - 90 * Rad)
            plp2 = GetRotatePoint(nowPos.X, nowPos.Y, nowPos.X + 1, nowPos.Y, tmpAngle + 90 * Rad)
            cnt += 1
            If GrReg.IsVisible(plp1) And GrReg.IsVisible(plp2) Then
              '内部にある場合
              If kaFlg Then
                kaFlg = False
              End If
            Else
              '外部にある場合
              If kaFlg = False Then
                ptj += 1
                If ptj >= 50 Then
                  Return -1
                End If
                ptCnt = 0
                kaFlg = True
                ' A new piece begins with two copies of the current sample, and later uncovered
                ' samples only overwrite the second slot. A piece along one edge is therefore a
                ' straight segment from where cover ends to the last uncovered sample.
                ReDim Preserve ptmpary(ptj)(ptCnt)
                ptmpary(ptj)(ptCnt) = nowPos
                ptCnt += 1
                ReDim Preserve ptmpary(ptj)(ptCnt)
              End If
              ptmpary(ptj)(ptCnt) = nowPos
            End If
          Loop
        Else '閉じていない場合の処理　元へ戻らない

          kaFlg = False '外
          sw1 = False
          ' Open polylines: each edge from point pstep − 1 to point pstep is sampled the same way.
          ' kaFlg carries over between edges, so a piece can run across a vertex.
          For pstep = 1 To ptX
            If IsNothing(pPos(pti)(pstep)) Then
              pos2.X = pPos(pti)(pstep - 1).X + pLoc.X
              pos2.Y = pPos(pti)(pstep - 1).Y + pLoc.Y
              pos1.X = pPos(pti)(0).X + pLoc.X
              pos1.Y = pPos(pti)(0).Y + pLoc.Y
              sw1 = True
            Else
              pos2.X = pPos(pti)(pstep - 1).X + pLoc.X
              pos2.Y = pPos(pti)(pstep - 1).Y + pLoc.Y
              pos1.X = pPos(pti)(pstep).X + pLoc.X
              pos1.Y = pPos(pti)(pstep).Y + pLoc.Y
            End If

            'pos2からpos1の計算
            tmpAngle = GetAngle(pos2, pos1, 0)
            tmpLen = GetLineLen(pos2, pos1)
            cnt = 0
            '2004/01/29：終了点も含めて計算するため、
            '次のポイントが未設定の時は２回回す
            Do While True
              '2004/01/29:余計な部分をカット
              stepLen = pwide * cnt
              If GetLineLen(pos2.X, pos2.Y, pos2.X + stepLen, pos2.Y) > tmpLen Then
                Exit Do 'ライン分
              End If
              nowPos = GetRotatePoint(pos2.X, pos2.Y, pos2.X + stepLen, pos2.Y, tmpAngle)
              plp1 = GetRotatePoint(nowPos.X, nowPos.Y, nowPos.X + 1, nowPos.Y, tmpAngle - 90 * Rad)
              plp2 = GetRotatePoint(nowPos.X, nowPos.Y, nowPos.X + 1, nowPos.Y, tmpAngle + 90 * Rad)
              cnt += 1
              If GrReg.IsVisible(plp1) And GrReg.IsVisible(plp2) Then
                '内部にある場合
                If kaFlg Then
                  kaFlg = False
                End If
              Else
                '外部にある場合
                If kaFlg = False Then
                  ptj += 1
                  If ptj >= 50 Then
                    Return -1
                  End If
                  ptCnt = 0
                  kaFlg = True
                  ReDim Preserve ptmpary(ptj)(ptCnt)
                  ptmpary(ptj)(ptCnt) = nowPos
                  ptCnt += 1
                  ReDim Preserve ptmpary(ptj)(ptCnt)
                End If
                ptmpary(ptj)(ptCnt) = nowPos
                ' On the first sample of each edge after the first, the vertex is fixed in place
                ' and a new moving end is added, so a piece crossing a corner keeps that corner.
                If pstep > 1 And cnt = 1 Then
                  ptCnt += 1
                  ReDim Preserve ptmpary(ptj)(ptCnt)
                  ptmpary(ptj)(ptCnt) = nowPos
                End If
              End If
            Loop

            If sw1 Then
              Exit For
            End If
          Next pstep
        End If
      Next pti
      If IsNothing(ptmpary) Then
        Return -1 'なにもない場合
      End If

      '---------ここから まとめる
      max1 = -1
      ' Joining phase. The first unconsumed piece starts a new chain in ptary. Later pieces whose
      ' start or end lies within 8 units of the chain end are then appended, forward or reversed.
      ' Every point of a used piece gets X = −9999 to mark it consumed, and the outer loop repeats
      ' until a pass finds nothing.
      sw2 = True
      Do While sw2 = True
        sw2 = False
        For fp = 0 To UBound(ptmpary)
          If IsNothing(ptmpary(fp)) Then
            Exit For
          Else
            If ptmpary(fp)(0).X <> -9999 Then
              max1 += 1
              If max1 > 50 Then
                Return -2
              End If
              For fcm = 0 To UBound(ptmpary(fp))
                ReDim Preserve ptary(max1)(fcm)
                ptary(max1)(fcm) = ptmpary(fp)(fcm)
                ptmpary(fp)(fcm).X = -9999
              Next fcm
              sw2 = True
              Exit For
            End If
          End If
        Next fp

        For pti = fp + 1 To UBound(ptmpary)
          If IsNothing(ptmpary(pti)) Then
            Exit For
          Else
            If ptmpary(pti)(0).X <> -9999 Then
              pointh = ptary(max1)(UBound(ptary(max1)))
              For ptk = pti To UBound(ptmpary)
                If IsNothing(ptmpary(ptk)) Then
                  Exit For
                Else
                  If ptmpary(ptk)(0).X <> -9999 Then
                    ' On a near match, the chain's last segment and the piece's first segment are
                    ' extended to their intersection, and both end points move there so the join
                    ' forms a sharp corner.
                    If System.Math.Round(GetLineLen(pointh, ptmpary(ptk)(0)), 2) <= 8 Then
                      '0番目が近い

                      If UBound(ptary(max1)) > 0 And UBound(ptmpary(ptk)) > 0 Then
                        pointh = getKouten( _
                          ptary(max1)(UBound(ptary(max1))), _
                          ptary(max1)(UBound(ptary(max1)) - 1), _
                          ptmpary(ptk)(0), ptmpary(ptk)(1))
                      Else
                        pointh = Nothing
                      End If

                      ' getKouten returns Nothing, the point (0, 0), when it finds no
                      ' intersection, so only a nonzero result is applied; otherwise the points
                      ' are appended unchanged.
                      If pointh.X <> 0 Or pointh.Y <> 0 Then
                        ptary(max1)(UBound(ptary(max1))) = pointh
                        ptmpary(ptk)(0) = pointh
                      End If
                      For ptj = 0 To UBound(ptmpary(ptk))
                        jj = UBound(ptary(max1)) + 1
                        ReDim Preserve ptary(max1)(jj)
                        ptary(max1)(jj) = ptmpary(ptk)(ptj)
                        ptmpary(ptk)(ptj).X = -9999
                      Next ptj
                      sw2 = True
                      ' Setting pti to fp makes the scan restart at fp + 1, using the chain's new
                      ' end.
                      pti = fp
                      Exit For
                    Else
                      If System.Math.Round(GetLineLen(pointh, ptmpary(ptk)(UBound(ptmpary(ptk)))), 2) <= 8 Then
                        'n番目が近い
                        If UBound(ptary(max1)) > 0 And UBound(ptmpary(ptk)) > 0 Then
                          pointh = getKouten( _
                            ptary(max1)(UBound(ptary(max1))), _
                            ptary(max1)(UBound(ptary(max1)) - 1), _
                            ptmpary(ptk)(UBound(ptmpary(ptk))), _
                            ptmpary(ptk)(UBound(ptmpary(ptk)) - 1))
                        Else
                          pointh = Nothing
                        End If

                        If pointh.X <> 0 Or pointh.Y <> 0 Then
                          ptary(max1)(UBound(ptary(max1))) = pointh
                          ptmpary(ptk)(UBound(ptmpary(ptk))) = pointh
                        End If

                        ' A piece whose last point is the near one is appended back to front.
                        For ptj = UBound(ptmpary(ptk)) To 0 Step -1
                          jj = UBound(ptary(max1)) + 1
                          ReDim Preserve ptary(max1)(jj)
                          ptary(max1)(jj) = ptmpary(ptk)(ptj)
                          ptmpary(ptk)(ptj).X = -9999
                        Next ptj
                        sw2 = True
                        pti = fp
                        Exit For
                      End If
                    End If
                  End If
                End If
              Next ptk
            End If
          End If
        Next pti
      Loop

      '---------ここまで まとめる
      GrPath = New GraphicsPath
      GrPath.StartFigure()
      For pti = 0 To max1
        ' Only chains of three or more points are drawn. Each is added as a polygon, which joins
        ' its last point back to its first; ends within 8 units are first made identical.
        fcp = UBound(ptary(pti)) + 1
        If fcp > 2 Then
          If System.Math.Round(GetLineLen( _
              ptary(pti)(0), ptary(pti)(UBound(ptary(pti)))), 2) <= 8 Then
            '最初と最後が近い
            ptary(pti)(0) = ptary(pti)(UBound(ptary(pti)))
          End If

          '2008/12/02:microsoft platform sdk がインストールされていない場合、例外が発生
          Try
            ' An exception on a single chain is ignored, so the remaining chains are still added.
            GrPath.AddPolygon(ptary(pti))
          Catch ex As Exception

          End Try
        End If
      Next pti

      '2008/12/02
      If Pn.Width > 0 Then
        '2008/12/02:microsoft platform sdk がインストールされていない場合、例外が発生
        Try
          ' A failure while stroking is ignored, and the method still returns 0.
          Gr.DrawPath(Pn, GrPath)
        Catch ex As Exception

        End Try
      End If

      Erase ptary
      GrPath.Dispose()

    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
      Dim plp As Integer
      ' Dumps the points of the chain being processed when the error occurred, if that index is
      ' valid.
      If Not IsNothing(ptary) AndAlso pti >= 0 AndAlso pti <= UBound(ptary) AndAlso Not IsNothing(ptary(pti)) Then
        For plp = 0 To UBound(ptary(pti))
          Trace.WriteLine("point:" & plp & ":  x=" & ptary(pti)(plp).X & "  y=" & ptary(pti)(plp).Y)
        Next plp
      End If
    Finally
      Erase ptmpary
      ' Runs after every return, including −1 and −2, so the caller's regions are consumed in all
      ' cases.
      For pti = 0 To UBound(pRgn)
        pRgn(pti).Dispose()
      Next pti
      If Not IsNothing(GrReg) Then
        GrReg.Dispose()
      End If
    End Try


  End Function

  ''' <summary>
  ''' Draws each point array in pPos as its own polygon. The fill uses the union of all polygons, so
  ''' overlaps fill solidly, while the outline strokes each polygon's own edges. With pResionSW set,
  ''' it returns one region per drawn polygon in drawing order, skipping arrays with too few
  ''' entries, and the caller owns those regions. Nothing is caught here, so errors reach the
  ''' caller.
  ''' </summary>
  Public Function drawPolygon( _
        ByVal pResionSW As Boolean, _
        ByVal pFillSW As Boolean, _
        ByVal pLoc As PointF, ByVal pPos()() As PointF) As Region()
    Dim GrPath As GraphicsPath
    Dim pti As Short
    Dim ptj As Short
    Dim ptx As Short
    Dim tempAry1(0) As PointF
    Dim RgnAll As Region
    Dim Rgn() As Region
    Dim RgnCnt As Short
    RgnCnt = 0
    Dim ptX1 As Short '始点
    Dim ptX2 As Short '右
    GrPath = New GraphicsPath
    Try
      GrPath.StartFigure()
      For pti = 0 To UBound(pPos)
        ptX2 = UBound(pPos(pti))
        For ptj = 0 To ptX2
          ' Copying stops at the first missing point.
          If IsNothing(pPos(pti)(ptj)) Then
            Exit For
          End If
          ' A trailing (−99999, −99999) closed marker is left out, because a polygon closes
          ' anyway.
          If Not (ptj = ptX2 And pPos(pti)(ptX2).X = -99999 And pPos(pti)(ptX2).Y = -99999) Then
            ReDim Preserve tempAry1(ptj)
            tempAry1(ptj).X = pPos(pti)(ptj).X + pLoc.X
            tempAry1(ptj).Y = pPos(pti)(ptj).Y + pLoc.Y
          End If
        Next ptj
        If ptj >= 2 Then '2点以上の場合
          Dim GrPath2 As New GraphicsPath
          GrPath2.StartFigure()
          GrPath2.AddPolygon(tempAry1)
          ' Rgn grows for each drawn polygon even when no regions are wanted; its entries then
          ' stay Nothing and the array is not returned.
          ReDim Preserve Rgn(RgnCnt)
          If pResionSW Then
            Rgn(RgnCnt) = New Region(GrPath2)
          End If
          If RgnCnt = 0 Then
            RgnAll = New Region(GrPath2)
            ' connect False keeps each polygon a separate figure, so no line joins one polygon to
            ' the next.
            GrPath.AddPath(GrPath2, False)
          Else
            RgnAll.Union(GrPath2)
            GrPath.AddPath(GrPath2, False)
          End If
          GrPath2.Dispose()
          RgnCnt += 1
        End If
      Next pti
      '2006/04/14:念のため追加
      GrPath.CloseFigure()

      If pFillSW Then
        Gr.FillRegion(Brush, RgnAll)
      End If
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If

      '2008/12/02 finally に
      If pResionSW Then
        drawPolygon = Rgn
      Else
        drawPolygon = Nothing
      End If
    Finally
      If Not IsNothing(GrPath) Then
        GrPath.Dispose()
      End If
      ' The union served only for filling and is released here.
      If Not IsNothing(RgnAll) Then
        RgnAll.Dispose()
      End If
    End Try
  End Function

  ''' <summary>
  ''' Wraps a single point array as a one-element jagged array and returns its one region, or
  ''' Nothing when the overload above returns none.
  ''' </summary>
  Public Function drawPolygon(ByVal pResionSW As Boolean, ByVal pFillSW As Boolean, _
          ByVal pLoc As PointF, ByVal pPos() As PointF) As Region
    Dim pti As Short
    Dim ptAry(0)() As PointF
    Dim rgns() As Region
    For pti = 0 To UBound(pPos)
      ReDim Preserve ptAry(0)(pti)
      ptAry(0)(pti) = pPos(pti)
    Next pti
    rgns = drawPolygon(pResionSW, pFillSW, pLoc, ptAry)
    If IsNothing(rgns) Then
      Return Nothing
    Else
      Return rgns(0)
    End If
  End Function

  ''' <summary>
  ''' Strokes an open cardinal spline through pPos with tension 0.5; it is never filled. Arrays are
  ''' shared even when passed ByVal, so the shift by pLoc also changes the points in the caller's
  ''' array.
  ''' </summary>
  Public Function drawSpline(ByVal pResionSW As Boolean, ByVal pLoc As PointF, ByVal pPos() As PointF) As Region
    Dim GrPath As New GraphicsPath
    Try
      Dim pti As Short
      For pti = 0 To UBound(pPos)
        pPos(pti).X += pLoc.X
        pPos(pti).Y += pLoc.Y
      Next pti
      GrPath.StartFigure()
      GrPath.AddCurve(pPos, 0.5)
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If
      If pResionSW Then
        drawSpline = New Region(GrPath)
      Else
        drawSpline = Nothing
      End If
    Finally
      If Not IsNothing(GrPath) Then
        GrPath.Dispose()
      End If
    End Try
  End Function
  ''' <summary>
  ''' Draws the quadrilateral through p1, p3, p2, p4 in that order, so p1 and p2 are opposite
  ''' corners, the same layout the other four-point methods use.
  ''' </summary>
  Public Function drawRect(ByVal pResionSW As Boolean, ByVal pFillSW As Boolean, _
      ByVal pLoc As PointF, _
      ByVal p1 As PointF, ByVal p2 As PointF, _
      ByVal p3 As PointF, ByVal p4 As PointF) As Region
    Dim GrPath As New GraphicsPath
    Dim GPoint(4) As PointF
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y
      'cell 座標系の四角格子なので
      GPoint(0).X = p1.X
      GPoint(0).Y = p1.Y
      GPoint(1).X = p3.X
      GPoint(1).Y = p3.Y
      GPoint(2).X = p2.X
      GPoint(2).Y = p2.Y
      GPoint(3).X = p4.X
      GPoint(3).Y = p4.Y
      GPoint(4).X = GPoint(0).X
      GPoint(4).Y = GPoint(0).Y
      GrPath.StartFigure()
      GrPath.AddLines(GPoint)
      GrPath.CloseFigure()
      If pFillSW Then
        Gr.FillPath(Brush, GrPath)
      End If
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If
      If pResionSW Then
        drawRect = New Region(GrPath)
      Else
        drawRect = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      ' Logs p1 and p2, the two opposite corners, after the pLoc shift.
      Trace.WriteLine("inf: X1" & p1.X & " Y1" & p1.Y & " X2" & p2.X & " Y2" & p2.Y)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' The same quadrilateral, with each corner rounded by its own radius: r1 at p1, r3 at p3, r2 at
  ''' p2 and r4 at p4, in drawing order. A rounded corner is a Bezier from the point r along one
  ''' edge to the point r along the other, with control points r / 2 from the corner, and straight
  ''' lines join the corner ends. Radii are not limited to the edge lengths.
  ''' </summary>
  Public Function drawRect(ByVal pResionSW As Boolean, ByVal pFillSW As Boolean, _
        ByVal pLoc As PointF, _
        ByVal p1 As PointF, ByVal p2 As PointF, _
        ByVal p3 As PointF, ByVal p4 As PointF, _
        ByVal r1 As Single, ByVal r2 As Single, ByVal r3 As Single, ByVal r4 As Single) As Region
    ' If every radius is zero, the plain quadrilateral is drawn instead.
    If r1 = 0 And r2 = 0 And r3 = 0 And r4 = 0 Then
      Return drawRect(pResionSW, pFillSW, pLoc, p1, p2, p3, p4)
    End If

    Dim GrPath As New GraphicsPath
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y
      'cell 座標系の四角格子なので
      Dim GPoint2(4) As PointF
      GPoint2(0).X = p1.X
      GPoint2(0).Y = p1.Y
      GPoint2(1).X = p3.X
      GPoint2(1).Y = p3.Y
      GPoint2(2).X = p2.X
      GPoint2(2).Y = p2.Y
      GPoint2(3).X = p4.X
      GPoint2(3).Y = p4.Y
      GPoint2(4).X = GPoint2(0).X
      GPoint2(4).Y = GPoint2(0).Y

      GrPath.StartFigure()

      Dim pointAngle As Single
      Dim ptAryA(3) As PointF
      Dim GPoint(13) As PointF
      pointAngle = GetAngle(p1, p4, 0)

      If r1 <> 0 Then
        pointAngle = GetAngle(p1, p4, 0)
        ' For r1 = 10, with p1 at (0, 0), p4 at (0, 100) and p3 at (100, 0), the curve runs from
        ' (0, 10) to (10, 0) with control points (0, 5) and (5, 0).
        GPoint(0) = GetRotatePoint(p1.X, p1.Y, p1.X + r1, p1.Y, pointAngle)
        ptAryA(0) = GPoint(0)

        ptAryA(1) = GetRotatePoint(p1.X, p1.Y, p1.X + r1 / 2, p1.Y, pointAngle)

        pointAngle = GetAngle(p1, p3, 0)
        ptAryA(2) = GetRotatePoint(p1.X, p1.Y, p1.X + r1 / 2, p1.Y, pointAngle)
        GPoint(1) = GetRotatePoint(p1.X, p1.Y, p1.X + r1, p1.Y, pointAngle)

        ptAryA(3) = GPoint(1)
        GrPath.AddBeziers(ptAryA)
      Else
        ' A square corner: both ends collapse onto p1, so the joining lines meet there.
        GPoint(0) = p1
        GPoint(1) = p1
      End If

      If r3 <> 0 Then
        pointAngle = GetAngle(p3, p1, 0)
        GPoint(2) = GetRotatePoint(p3.X, p3.Y, p3.X + r3, p3.Y, pointAngle)
        ptAryA(0) = GPoint(2)

        ptAryA(1) = GetRotatePoint(p3.X, p3.Y, p3.X + r3 / 2, p3.Y, pointAngle)

        pointAngle = GetAngle(p3, p2, 0)
        ptAryA(2) = GetRotatePoint(p3.X, p3.Y, p3.X + r3 / 2, p3.Y, pointAngle)
        GPoint(3) = GetRotatePoint(p3.X, p3.Y, p3.X + r3, p3.Y, pointAngle)

        ptAryA(3) = GPoint(3)
        GrPath.AddLine(GPoint(1), GPoint(2))
        GrPath.AddBeziers(ptAryA)
      Else
        GPoint(2) = p3
        GPoint(3) = p3
        GrPath.AddLine(GPoint(1), GPoint(2))
      End If

      If r2 <> 0 Then
        pointAngle = GetAngle(p2, p3, 0)
        GPoint(4) = GetRotatePoint(p2.X, p2.Y, p2.X + r2, p2.Y, pointAngle)
        ptAryA(0) = GPoint(4)

        ptAryA(1) = GetRotatePoint(p2.X, p2.Y, p2.X + r2 / 2, p2.Y, pointAngle)

        pointAngle = GetAngle(p2, p4, 0)
        ptAryA(2) = GetRotatePoint(p2.X, p2.Y, p2.X + r2 / 2, p2.Y, pointAngle)
        GPoint(5) = GetRotatePoint(p2.X, p2.Y, p2.X + r2, p2.Y, pointAngle)

        ptAryA(3) = GPoint(5)
        GrPath.AddLine(GPoint(3), GPoint(4))
        GrPath.AddBeziers(ptAryA)
      Else
        GPoint(4) = p2
        GPoint(5) = p2
        GrPath.AddLine(GPoint(3), GPoint(4))
      End If

      If r4 <> 0 Then
        pointAngle = GetAngle(p4, p2, 0)
        GPoint(6) = GetRotatePoint(p4.X, p4.Y, p4.X + r4, p4.Y, pointAngle)
        ptAryA(0) = GPoint(6)

        ptAryA(1) = GetRotatePoint(p4.X, p4.Y, p4.X + r4 / 2, p4.Y, pointAngle)

        pointAngle = GetAngle(p4, p1, 0)
        ptAryA(2) = GetRotatePoint(p4.X, p4.Y, p4.X + r4 / 2, p4.Y, pointAngle)
        GPoint(7) = GetRotatePoint(p4.X, p4.Y, p4.X + r4, p4.Y, pointAngle)

        ptAryA(3) = GPoint(7)

        GrPath.AddLine(GPoint(5), GPoint(6))
        GrPath.AddBeziers(ptAryA)
      Else
        GPoint(6) = p4
        GPoint(7) = p4
        GrPath.AddLine(GPoint(5), GPoint(6))
      End If
      ' Closes the outline from the end of the p4 corner back to the start of the p1 corner.
      GrPath.AddLine(GPoint(7), GPoint(0))

      GrPath.CloseFigure()
      If pFillSW Then
        Gr.FillPath(Brush, GrPath)
      End If
      If Pn.Width > 0 Then
        Gr.DrawPath(Pn, GrPath)
      End If
      If pResionSW Then
        drawRect = New Region(GrPath)
      Else
        drawRect = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      GrPath.Dispose()
    End Try
  End Function

  ''' <summary>
  ''' True when pChk lies between p1 and p2 inclusive, in either order: (5, 1, 3) gives True and (1,
  ''' 5, 6) gives False.
  ''' </summary>
  Private Function chkRoundPoint(ByVal p1 As Single, ByVal p2 As Single, ByVal pChk As Single) As Boolean
    chkRoundPoint = True
    If p1 < p2 Then
      If p1 > pChk Or p2 < pChk Then
        chkRoundPoint = False
      End If
    Else
      If p2 > pChk Or p1 < pChk Then
        chkRoundPoint = False
      End If
    End If

  End Function

  '2003/01/14:領域（切取）指定されたときはエラー　修正中'
  '2003/01/17:pPos(n)にはローカル座標変換するためのパラメータをセットして参照する
  Public Function drawPict( _
        ByVal pResionSW As Boolean, _
        ByVal pLoc As PointF, _
        ByVal pFname As String, _
        ByVal p1 As PointF, ByVal p2 As PointF, _
        ByVal p3 As PointF, ByVal p4 As PointF) As Region
    ' Draws an image file stretched onto the parallelogram with p1 as its upper-left, p4 as its
    ' upper-right and p3 as its lower-left corner. p2 only shapes the returned region, the
    ' quadrilateral p1, p3, p2, p4.
    Dim GPoint2(2) As PointF
    Dim FL As IO.FileInfo
    Dim GrPath As New GraphicsPath
    Dim GPoint(1) As PointF
    Try
      p1.X += pLoc.X
      p1.Y += pLoc.Y
      p2.X += pLoc.X
      p2.Y += pLoc.Y
      p3.X += pLoc.X
      p3.Y += pLoc.Y
      p4.X += pLoc.X
      p4.Y += pLoc.Y

      'jpgデータ形式の読込
      FL = New IO.FileInfo(pFname)

      ' FileInfo.Length throws when the file does not exist; that is caught below, and the call
      ' returns Nothing. An empty file skips the image but still returns the region.
      If FL.Length > 0 Then
        Dim myImg As Image
        myImg = System.Drawing.Bitmap.FromFile(pFname)

        GPoint2(0) = p1
        GPoint2(1) = p4
        GPoint2(2) = p3
        GPoint = GPoint2
        Gr.DrawImage(myImg, GPoint)
        ' Disposing the image here releases the file, which Image.FromFile keeps open while the
        ' image lives.
        myImg.Dispose()
      End If
      FL = Nothing

      If pResionSW Then
        Dim GPoint3(4) As PointF
        GPoint3(0).X = p1.X
        GPoint3(0).Y = p1.Y
        GPoint3(1).X = p3.X
        GPoint3(1).Y = p3.Y
        GPoint3(2).X = p2.X
        GPoint3(2).Y = p2.Y
        GPoint3(3).X = p4.X
        GPoint3(3).Y = p4.Y
        GPoint3(4).X = GPoint3(0).X
        GPoint3(4).Y = GPoint3(0).Y

        GrPath.StartFigure()
        GrPath.AddLines(GPoint3)
        GrPath.CloseFigure()

        drawPict = New Region(GrPath)
      Else
        drawPict = Nothing
      End If
    Catch ex As Exception
      Trace.WriteLine("Message:" & ex.Message)
      Trace.WriteLine("StackTrace:")
      Trace.WriteLine(ex.StackTrace)
    Finally
      If Not IsNothing(GrPath) Then
        GrPath.Dispose()
      End If
      Gr.ResetTransform()
    End Try
  End Function

  '''''''''''''''フォーカス矩形の描画にはdrawFocusRectangleを使用すること'''''''''''''''
  Public Function drawFocusRectangle(ByVal pRect As RectangleF) As Boolean
    Dim myRect As Rectangle
    ' ControlPaint.DrawReversibleFrame draws on the screen rather than on Gr and takes screen
    ' coordinates; drawing the same frame again removes it. Visual Basic rounds the Single values
    ' to Integer here.
    myRect = New Rectangle(pRect.X, pRect.Y, pRect.Width, pRect.Height)
    ControlPaint.DrawReversibleFrame(myRect, Color.White, FrameStyle.Dashed)
  End Function
  Public Function drawFocusRectangle(ByVal pRect As RectangleF, ByVal pColor As Color) As Boolean
    Dim myRect As Rectangle
    myRect = New Rectangle(pRect.X, pRect.Y, pRect.Width, pRect.Height)
    ControlPaint.DrawReversibleFrame(myRect, pColor, FrameStyle.Dashed)
  End Function
  ''' <summary>
  ''' A reversible line in screen coordinates; drawing it again with the same arguments erases it.
  ''' </summary>
  Public Function drawFocusLine(ByVal pStartPos As Point, ByVal pEndPos As Point, ByVal pColor As Color) As Boolean
    'フォーカス　ライン
    ControlPaint.DrawReversibleLine(pStartPos, pEndPos, pColor)
  End Function

  ''' <summary>
  ''' Releases both brushes (the stock defaults are not disposed), the pen and the Graphics,
  ''' including one the caller passed in. The instance cannot draw afterwards.
  ''' </summary>
  Public Sub freeGDI()
    If Not IsNothing(Brush) Then
      replaceBrush(Brush, Nothing, Brushes.SpringGreen)
    End If
    replaceBrush(BrushText, Nothing, Brushes.Black)
    Pn.Dispose()
    Gr.Dispose()
  End Sub

  Public Function getTextRect(ByVal pTextInfo As strTextInfo) As RectangleF
    Dim FontStyle As FontStyle
    Dim sf As StringFormat
    Dim rct As RectangleF
    Dim printFont As Font
    Dim MeasureCharRgn() As Region
    Dim recScript As RectangleF
    Dim chrRange() As CharacterRange
    Dim chrRange1 As CharacterRange
    ' Measures the text with the same font and direction drawText uses, inside a 5000 by 5000
    ' layout box, so longer lines wrap at that width. Empty text or a font size of zero or less
    ' gives an empty rectangle. TargetText must not be Nothing, and a Graphics must be bound.
    If pTextInfo.TargetText.Length <= 0 Or pTextInfo.FontSize <= 0 Then
      Return New RectangleF(0, 0, 0, 0)
    End If
    'フォント作成時、スタイル指定
    Select Case pTextInfo.FontStyle
      Case "0"
        FontStyle = System.Drawing.FontStyle.Regular
      Case "1"
        FontStyle = System.Drawing.FontStyle.Bold
      Case "2"
        FontStyle = System.Drawing.FontStyle.Italic
      Case "3"
        FontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
      Case Else
        FontStyle = System.Drawing.FontStyle.Regular
    End Select
    '文字列表示設定
    sf = New StringFormat
    sf.Alignment = StringAlignment.Near
    sf.LineAlignment = StringAlignment.Near
    '縦書き設定
    If pTextInfo.FontTate = "1" Then
      printFont = New Font("@" & pTextInfo.FontName, pTextInfo.FontSize, FontStyle)
      sf.FormatFlags = StringFormatFlags.DirectionVertical
    Else
      printFont = New Font(pTextInfo.FontName, pTextInfo.FontSize, FontStyle)
    End If

    ReDim chrRange(0)
    chrRange1 = New CharacterRange(0, pTextInfo.TargetText.Length)
    chrRange(0) = chrRange1
    sf.SetMeasurableCharacterRanges(chrRange)
    rct = New RectangleF(0, 0, 5000, 5000)
    MeasureCharRgn = Gr.MeasureCharacterRanges _
        (pTextInfo.TargetText, printFont, rct, sf)
    printFont.Dispose()
    ' One character range covers the whole string, so this region's bounds are the bounding box of
    ' all the text, which may be offset from (0, 0).
    recScript = MeasureCharRgn(0).GetBounds(Gr)
    For Each chrRgn As Region In MeasureCharRgn
      chrRgn.Dispose()
    Next
    sf.Dispose()
    getTextRect = recScript
  End Function

  Public Function GetAngle(ByVal p1 As PointF, ByVal p2 As PointF, _
      ByVal BasAngle As Single) As Single
    GetAngle = GetAngle(p1.X, p1.Y, p2.X, p2.Y, BasAngle)
  End Function
  ''' <summary>
  ''' Returns the direction from (X1, Y1) to (X2, Y2) in radians plus Bs. Because Y grows downward,
  ''' the angle turns clockwise on screen from the positive X axis. From the origin, (1, −1) gives
  ''' 270° + 45° = 315° and (1, 1) gives 90° − 45° = 45°. Coincident points return Bs unchanged.
  ''' </summary>
  Public Function GetAngle(ByRef X1 As Single, ByRef Y1 As Single, ByRef X2 As Single, ByRef Y2 As Single, ByRef Bs As Single) As Single
    '各座標系から　原点からの１点　X1,Y1  と 原点からax軸からの角度　Bを求める
    Dim kane As Double
    Dim kase As Double
    Dim Angle As Single = Bs

    kane = Math.Abs(X1 - X2)
    kase = Math.Abs(Y1 - Y2)

    If kane = 0 And kase = 0 Then
      '計算用  
    Else
      If Y1 > Y2 Then
        If X1 < X2 Then
          Angle += (270 * Rad) + (Math.Atan(kane / kase))
        Else
          If X1 = X2 Then
            Angle += 270 * Rad
          Else
            Angle += (270 * Rad) - (Math.Atan(kane / kase))
          End If
        End If
      Else
        If Y1 = Y2 Then
          If X1 < X2 Then
            Angle += 0 * Rad
          Else
            Angle += 180 * Rad
          End If
        Else
          If X1 < X2 Then
            Angle += (90 * Rad) - (Math.Atan(kane / kase))
          Else
            If X1 = X2 Then
              Angle += (90 * Rad)
            Else
              Angle += (90 * Rad) + (Math.Atan(kane / kase))
            End If
          End If
        End If
      End If
      ' Only one full turn is taken off, so a negative Bs can leave the result negative.
      If Angle >= 360 * Rad Then
        Angle -= 360 * Rad
      End If
    End If
    Return (Angle)
  End Function
  Public Function GetRotatePoint(ByVal p1 As PointF, ByVal p2 As PointF, _
          ByVal BasAngle As Single) As PointF
    Dim value As PointF
    value = GetRotatePoint(p1.X, p1.Y, p2.X, p2.Y, BasAngle)
    GetRotatePoint = value
    'X2、Y2座標　BasAngleをBasePoint座標を基点として回転移動した座標を求める。
  End Function
  ''' <summary>
  ''' Rotates (X2, Y2) about (X1, Y1) by BasAngle radians, clockwise on screen, keeping its
  ''' distance. Rotating (15, 10) about (10, 10) by 90 * Rad gives (10, 15). Callers get "the point
  ''' at distance d along angle a" by passing (X1 + d, Y1) as the second point.
  ''' </summary>
  Public Function GetRotatePoint(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal BasAngle As Single) As PointF
    'X2、Y2座標　BasAngleをBasePoint座標を基点として回転移動した座標を求める。
    Dim dA As Single
    Dim n As Single
    Dim ptn As PointF

    ' A zero angle returns the point untouched, avoiding the rounding in GetLineLen.
    If BasAngle = 0 Then
      ptn.X = X2
      ptn.Y = Y2
    Else
      dA = GetAngle(X1, Y1, X2, Y2, BasAngle)
      n = GetLineLen(X1, Y1, X2, Y2)
      ptn.X = (X1 + n * System.Math.Cos(dA))
      ptn.Y = (Y1 + n * System.Math.Sin(dA))
    End If
    Return (ptn)
  End Function
  Public Function GetLineLen(ByVal p1 As PointF, ByVal p2 As PointF) As Single
    Dim value As Single
    value = GetLineLen(p1.X, p1.Y, p2.X, p2.Y)
    GetLineLen = value
  End Function
  Public Function GetLineLen(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single) As Single
    '２点間の線分長を求める
    Dim Len As Single
    Dim Angle As Double

    ' Axis-aligned cases take the coordinate difference directly. Otherwise |dx| / sin(atan(|dx| /
    ' |dy|)) equals the straight-line distance: for (0, 0) to (3, 4), the sine of atan(0.75) is
    ' 0.6, and 3 / 0.6 = 5.
    If (Y1 = Y2) Then
      Len = Math.Abs(X2 - X1)
    Else
      If (X1 = X2) Then
        Len = Math.Abs(Y2 - Y1)
      Else
        Angle = Math.Atan(Math.Abs(X2 - X1) / Math.Abs(Y2 - Y1))
        Len = Math.Abs((X2 - X1) / Math.Sin(Angle))
      End If
    End If
    ' Rounded to two decimals; drawFrameRegion's step loop and its 8-unit tests compare these
    ' rounded lengths.
    Return Math.Round(Len, 2)
  End Function

  Public Function GetLineRect(ByVal p1 As PointF, ByVal p2 As PointF, ByVal pWidth As Single) As PointF()
    GetLineRect = GetLineRect(p1.X, p1.Y, p2.X, p2.Y, pWidth)
  End Function

  Public Function GetLineRect(ByRef pX1 As Single, ByRef pY1 As Single, ByRef pX2 As Single, ByRef pY2 As Single, ByVal pWidth As Single) As PointF()

    'ライン長と幅からラインの範囲をポイントリストで返す
    Dim wTan As Single = pWidth / 2
    Dim wangleR As Single
    Dim wangleL As Single
    Dim wX1 As Single
    Dim wY1 As Single
    Dim wX2 As Single
    Dim wY2 As Single
    Dim wangle_center As Single
    Dim myRect2(3) As PointF
    Dim tppsF As classGDI


    tppsF = Me
    wangle_center = tppsF.GetAngle(pX1, pY1, pX2, pY2, 0)
    '2000/05/26 ADD begin start ------------------------------------------------------
    wangleR = wangle_center - 90 * Rad
    wangleL = wangle_center + 90 * Rad

    wX1 = wTan * Math.Cos(wangleR)
    wY1 = wTan * Math.Sin(wangleR)
    wX2 = wTan * Math.Cos(wangleL)
    wY2 = wTan * Math.Sin(wangleL)
    myRect2(0).X = pX1 + wX1
    myRect2(0).Y = pY1 + wY1
    myRect2(1).X = pX1 + wX2
    myRect2(1).Y = pY1 + wY2
    myRect2(2).X = pX2 + wX2
    myRect2(2).Y = pY2 + wY2
    myRect2(3).X = pX2 + wX1
    myRect2(3).Y = pY2 + wY1
    Return myRect2

  End Function
  '
  Public Function getKouten(ByVal p1S As PointF, ByVal p1E As PointF, _
          ByVal p2S As PointF, ByVal p2E As PointF) As PointF
    '取得座標に添付可能な学点を返す
    Dim aa As Single = 0
    Dim bb As Single = 0
    ' Intersects the infinite lines through p1S–p1E and p2S–p2E in slope-intercept form, handling
    ' vertical and horizontal lines separately so no slope is divided by zero. Lines (0, 0)–(10,
    ' 10) and (0, 10)–(10, 0) have slopes 1 and −1 and intercepts 0 and 10, so they meet at ((10 −
    ' 0) / (1 + 1), 5) = (5, 5).
    If p1S.X - p1E.X <> 0 Then
      aa = (p1S.Y - p1E.Y) / (p1S.X - p1E.X)
    End If
    If p2S.X - p2E.X <> 0 Then
      bb = (p2S.Y - p2E.Y) / (p2S.X - p2E.X)
    End If
    ' Parallel lines give Nothing, which is the point (0, 0): equal nonzero slopes here, and two
    ' verticals or two horizontals in the branches below.
    If System.Math.Round(aa, 2) = System.Math.Round(bb, 2) And _
       System.Math.Round(aa, 2) <> 0 Then
      Return Nothing
    End If

    Dim X1 As Boolean
    Dim Y1 As Boolean
    Dim c1 As Single
    Dim c2 As Single
    Dim kouten As PointF
    If System.Math.Round(p1S.X, 2) = System.Math.Round(p1E.X, 2) Then
      kouten.X = p1S.X
      If System.Math.Round(p2S.X, 2) = System.Math.Round(p2E.X, 2) Then
        Return Nothing
      Else
        If System.Math.Round(p2S.Y, 2) = System.Math.Round(p2E.Y, 2) Then
          kouten.Y = p2S.Y
        Else
          c2 = p2E.Y - bb * p2E.X
          kouten.Y = bb * kouten.X + c2
        End If
      End If
    ElseIf System.Math.Round(p1S.Y, 2) = System.Math.Round(p1E.Y, 2) Then
      kouten.Y = p1S.Y
      If System.Math.Round(p2S.X, 2) = System.Math.Round(p2E.X, 2) Then
        kouten.X = p2S.X
      Else
        If System.Math.Round(p2S.Y, 2) = System.Math.Round(p2E.Y, 2) Then
          Return Nothing
        Else
          c2 = p2E.Y - bb * p2E.X
          kouten.X = (kouten.Y - c2) / bb
        End If
      End If
    Else
      c1 = p1E.Y - aa * p1E.X
      c2 = p2E.Y - bb * p2E.X
      If System.Math.Round(p2S.X, 2) = System.Math.Round(p2E.X, 2) Then
        kouten.X = p2S.X
        kouten.Y = aa * kouten.X + c1
      ElseIf System.Math.Round(p2S.Y, 2) = System.Math.Round(p2E.Y, 2) Then
        kouten.Y = p2S.Y
        kouten.X = (kouten.Y - c1) / aa
      Else
        kouten.X = (c2 - c1) / (aa - bb)
        kouten.Y = aa * kouten.X + c1
      End If
    End If
    ' Rounded to two decimals, like the lengths used in drawFrameRegion's 8-unit tests.
    kouten.X = System.Math.Round(kouten.X, 2)
    kouten.Y = System.Math.Round(kouten.Y, 2)
    Return kouten
  End Function

End Class
