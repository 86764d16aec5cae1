' Lets the user edit the four corner radii of the parts selected on a MainCanbus canvas whose
' Def(0) code has "RC" in its third and fourth characters. On load, the first selected part
' supplies the starting radii from Def(37) to Def(40) and the width and height limits from its
' corner coordinates. Every change to a radius box is clamped against its two neighbouring
' corners, and the preview in PB1 is redrawn. OK writes the four values into the selected RC
' parts, closes the form, calls the owner's PrcAndo with "SAVE" and refreshes the canvas.
Imports jp.co.act.common.COM_FUNC

Partial Public Class setRoundInfo
    Inherits System.Windows.Forms.Form
    Private _Owner As MDIForm1
    Private _ObjChild As MainCanbus


    ''' <summary>
    ''' Side lengths of the first selected part, taken from Def(3) to Def(6). Two radii that share a
    ''' side may not add up to more than that side's length.
    ''' </summary>
    Private chkWidth As Integer
    Private chkHeight As Integer
    ''' <summary>
    ''' pObj must be a MainCanbus, because it is stored in _ObjChild and Load reads its G_CurParts
    ''' and Def arrays.
    ''' </summary>
    Public Sub New(ByVal pOwner As MDIForm1, ByVal pObj As Form)
        '
        ' この呼び出しは Windows フォーム デザイナで必要です。
        '
        MyBase.New()

        InitializeComponent()
        _Owner = pOwner
        _ObjChild = pObj    'Mydocが指定される
    End Sub
    Private Sub setRoundInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim c As Integer
        Me.BackColor = baseScreenColor

        c = _ObjChild.G_CurParts(0)

        ' Def(0, c) needs at least four characters, or Substring throws. A part that is not RC
        ' closes the form before anything is read.
        If _ObjChild.Def(0, c).Substring(2, 2) <> "RC" Then
            Me.Close()
            Exit Sub
        End If


        ' Example: Def(3)=10 and Def(5)=110 give chkWidth 100. Abs makes the result the same
        ' whichever corner was stored first.
        chkWidth = Math.Abs(NVL(_ObjChild.Def(5, c), 0) - NVL(_ObjChild.Def(3, c), 0))
        chkHeight = Math.Abs(NVL(_ObjChild.Def(6, c), 0) - NVL(_ObjChild.Def(4, c), 0))


        ' The limits are set before the boxes are filled, because each assignment raises
        ' ValueChanged, which clamps against chkWidth and chkHeight.
        r1.Value = NVL(_ObjChild.Def(37, c), 0)
        r2.Value = NVL(_ObjChild.Def(38, c), 0)
        r3.Value = NVL(_ObjChild.Def(39, c), 0)
        r4.Value = NVL(_ObjChild.Def(40, c), 0)

        Dim cPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)


        ' ValueChanged does not fire when a loaded value equals the box's current value, so the
        ' preview is drawn here as well.
        Call drawRect()

    End Sub
    ''' <summary>
    ''' Re-checks a typed value once the box loses focus.
    ''' </summary>
    Private Sub r1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.LostFocus
        Call editlimitValue(1)
    End Sub

    Private Sub r2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles r2.LostFocus
        Call editlimitValue(2)
    End Sub

    Private Sub r3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles r3.LostFocus
        Call editlimitValue(3)
    End Sub

    Private Sub r4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles r4.LostFocus
        Call editlimitValue(4)
    End Sub

    ''' <summary>
    ''' Clamps box pId to zero and to its own range, then against the two neighbours that share a
    ''' side. The left side pairs r1 with r2, the bottom pairs r2 with r3, the right pairs r3 with
    ''' r4, and the top pairs r4 with r1. Example: chkHeight 50, r2=30, r1 set to 40 gives 70, so r1
    ''' becomes 20. Exit Sub stops after one adjustment because that assignment raises ValueChanged
    ''' again, and the next pass checks the other side.
    ''' </summary>
    Private Sub editlimitValue(ByVal pId As Integer)
        ' If a limit minus a neighbour falls below the box's Minimum, NumericUpDown throws on the
        ' assignment, and the line is skipped.
        On Error Resume Next
        If pId = 1 Then
            If r1.Value < 0 Then r1.Value = 0
            If r1.Minimum > r1.Value Then r1.Value = r1.Minimum
            If r1.Maximum < r1.Value Then r1.Value = r1.Maximum
            If r1.Value + r2.Value > chkHeight Then
                r1.Value = chkHeight - r2.Value
                Exit Sub
            End If

            If r1.Value + r4.Value > chkWidth Then
                r1.Value = chkWidth - r4.Value
                Exit Sub
            End If
        End If
        '----------------
        '----------------
        If pId = 2 Then

            If r2.Value < 0 Then r2.Value = 0
            If r2.Minimum > r2.Value Then r2.Value = r2.Minimum
            If r2.Maximum < r2.Value Then r2.Value = r2.Maximum
            If r2.Value + r1.Value > chkHeight Then
                r2.Value = chkHeight - r1.Value
                Exit Sub
            End If
            If r2.Value + r3.Value > chkWidth Then
                r2.Value = chkWidth - r3.Value
                Exit Sub
            End If
        End If
        '----------------
        '----------------
        If pId = 3 Then

            If r3.Value < 0 Then r3.Value = 0
            If r3.Minimum > r3.Value Then r3.Value = r3.Minimum
            If r3.Maximum < r3.Value Then r3.Value = r3.Maximum


            If r3.Value + r4.Value > chkHeight Then
                r3.Value = chkHeight - r4.Value
                Exit Sub
            End If
            If r3.Value + r2.Value > chkWidth Then
                r3.Value = chkWidth - r2.Value
                Exit Sub
            End If
        End If
        '----------------
        '----------------
        If pId = 4 Then
            If r4.Value < 0 Then r4.Value = 0
            If r4.Minimum > r4.Value Then r4.Value = r4.Minimum
            If r4.Maximum < r4.Value Then r4.Value = r4.Maximum

            If r4.Value + r3.Value > chkHeight Then
                r4.Value = chkHeight - r3.Value
                Exit Sub
            End If

            If r4.Value + r1.Value > chkWidth Then
                r4.Value = chkWidth - r1.Value
                Exit Sub
            End If
        End If

    End Sub
    Private Sub editlimitValue(ByVal pObj As System.Windows.Forms.NumericUpDown)
        On Error Resume Next

        If pObj.Minimum > pObj.Value Then pObj.Value = pObj.Minimum
        If pObj.Maximum < pObj.Value Then pObj.Value = pObj.Maximum

    End Sub
    ''' <summary>
    ''' The values are converted to Int32 before they are stored in Def(37) to Def(40).
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim c As Integer
        Dim i As Integer

        For c = 0 To UBound(_ObjChild.G_CurParts) - 1
            i = _ObjChild.G_CurParts(c)
            ' Parts in the selection that are not RC are left unchanged.
            If _ObjChild.Def(0, i).Substring(2, 2) = "RC" Then
                _ObjChild.Def(37, i) = Convert.ToInt32(r1.Value)
                _ObjChild.Def(38, i) = Convert.ToInt32(r2.Value)
                _ObjChild.Def(39, i) = Convert.ToInt32(r3.Value)
                _ObjChild.Def(40, i) = Convert.ToInt32(r4.Value)
            End If
        Next
        Me.Close()
        _Owner.PrcAndo(_Owner, _ObjChild, "SAVE")
        _ObjChild.Refresh()

    End Sub

    ''' <summary>
    ''' The value is clamped before drawRect runs, so the preview shows the value after clamping.
    ''' </summary>
    Private Sub r1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.ValueChanged
        Call editlimitValue(1)
        Call drawRect()
    End Sub

    Private Sub r2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r2.ValueChanged
        Call editlimitValue(2)
        Call drawRect()

    End Sub

    Private Sub r3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r3.ValueChanged
        Call editlimitValue(3)
        Call drawRect()

    End Sub

    Private Sub r4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r4.ValueChanged
        Call editlimitValue(4)
        Call drawRect()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each assignment raises that box's own ValueChanged, so the values are clamped in order r1 to
    ''' r4. Example: starting from zeros on a 50 by 50 part, rAll=30 leaves r1=30, r2=20, r3=30 and
    ''' r4=20.
    ''' </summary>
    Private Sub rAll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rAll.ValueChanged
        On Error Resume Next

        r1.Value = rAll.Value
        r2.Value = rAll.Value
        r3.Value = rAll.Value
        r4.Value = rAll.Value

    End Sub

    ''' <summary>
    ''' Draws the sample in PB1: the selected rectangle in its own proportions (chkWidth by
    ''' chkHeight, a square while they are unknown), fitted into the box with a 10-pixel margin,
    ''' with the corners rounded as the boxes around it say: r1 top left, r4 top right, r3 bottom
    ''' right, r2 bottom left. The radii are scaled with the rectangle and drawn by classGDI.drawRect
    ''' as SuperLinks.drawRect draws a rounded rectangle on the canvas (Def(37) at the start point,
    ''' Def(38) at start x/end y, Def(39) at the end point, Def(40) at end x/start y).
    ''' </summary>
    Private Sub drawRect()
        ' The boxes raise this while InitializeComponent is still creating the controls.
        If PB1 Is Nothing Or r1 Is Nothing Or r2 Is Nothing Or r3 Is Nothing Or r4 Is Nothing Then
            Exit Sub
        End If
        ' The fit below takes away a 10-pixel margin on each side, so a box of 20 pixels or less
        ' leaves nothing to draw in.
        If PB1.ClientSize.Width <= 20 Or PB1.ClientSize.Height <= 20 Then
            Exit Sub
        End If

        Dim sW As Single = chkWidth
        Dim sH As Single = chkHeight
        ' With no usable size, a 100 by 100 square is used for the proportions only.
        If sW <= 0 Or sH <= 0 Then
            sW = 100
            sH = 100
        End If
        ' Example: PB1 is 220 by 120 and the part is 400 by 100. The factors are 200/400=0.5 and
        ' 100/100=1, so sZoom is 0.5. The shape is drawn 200 by 50 at (10, 35), and a radius of 20
        ' is drawn as 10 pixels.
        Dim sZoom As Single = Math.Min((PB1.ClientSize.Width - 20) / sW, (PB1.ClientSize.Height - 20) / sH)
        Dim sX1 As Single = (PB1.ClientSize.Width - sW * sZoom) / 2
        Dim sY1 As Single = (PB1.ClientSize.Height - sH * sZoom) / 2
        Dim sX2 As Single = sX1 + sW * sZoom
        Dim sY2 As Single = sY1 + sH * sZoom

        Dim bmp As New System.Drawing.Bitmap(PB1.ClientSize.Width, PB1.ClientSize.Height)
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        Try
            gr.Clear(System.Drawing.Color.White)
            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            Dim GDI As New jp.co.act.graphics.classGDI(gr)
            GDI.setPenColor(System.Drawing.Color.Black)
            GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Solid)
            GDI.setPenCap(1, 1, 1)
            GDI.setPenWidth(1)
            ' p1 top left, p2 bottom right, p3 bottom left, p4 top right; the radii belong to
            ' p1, p2, p3 and p4 in that order.
            GDI.drawRect(False, False, New System.Drawing.PointF(0, 0), _
                New System.Drawing.PointF(sX1, sY1), New System.Drawing.PointF(sX2, sY2), _
                New System.Drawing.PointF(sX1, sY2), New System.Drawing.PointF(sX2, sY1), _
                CSng(r1.Value) * sZoom, CSng(r3.Value) * sZoom, CSng(r2.Value) * sZoom, CSng(r4.Value) * sZoom)
        Finally
            ' The Graphics object is released before the bitmap is handed to PB1.
            gr.Dispose()
        End Try

        ' The old image is disposed only after PB1 holds the new one, so PB1 never shows a
        ' disposed image.
        Dim oldImg As System.Drawing.Image = PB1.Image
        PB1.Image = bmp
        If Not oldImg Is Nothing Then oldImg.Dispose()
    End Sub


End Class
