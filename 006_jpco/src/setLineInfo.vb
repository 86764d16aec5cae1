' Runs a line settings dialog for the selected parts of a child drawing object. Load reads the
' first selected part's width from Def(18, index) and a four-digit kind string from Def(17,
' index), then checks the matching radio buttons. Each radio and the custom width box redraw a
' preview through drawSample. OK writes the chosen width and kind string back to the selected
' parts, calls the owner's PrcAndo with "SAVE", and refreshes the child. The child is held as
' Object and called late bound, so whatever is passed in must provide G_CurParts, Def and Refresh.
Option Explicit On 

Imports jp.co.act.common
Imports jp.co.common

Public Class setLineInfo
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The form that receives the PrcAndo call after OK; the same object is also passed to it as
    ''' the first argument.
    ''' </summary>
    Private _Owner As MDIForm1
    ''' <summary>
    ''' The child whose parts are edited. Its members are resolved at run time: G_CurParts holds
    ''' part indexes, and Def(17, index) and Def(18, index) hold each part's kind string and width.
    ''' </summary>
    Private _ObjChild As Object


    ''' <summary>
    ''' Only the two references are stored here; nothing is read from the child until Load, so the
    ''' child's selection must already be set when the form is first shown.
    ''' </summary>
    Public Sub New(ByVal pOwner As MDIForm1, ByVal pObj As Object)
        '     This call is required by the Windows Form Designer.
        InitializeComponent()
        _Owner = pOwner
        _ObjChild = pObj
    End Sub

    Private Sub setLineInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor

        Dim fLineKind As String
        Dim fS As String
        Dim fE As String
        Dim w As Single
        Dim li As Integer
        Dim i As Integer

        ' Only the first selected part fills the dialog; with several parts selected, OK still
        ' writes the same choice to each of them.
        i = _ObjChild.G_CurParts(0)     '' Indexを取得

        ' A missing width reads as 0 through NVL and so selects 線なし.
        w = CSng(NVL(_ObjChild.Def(18, i), 0))

        ' Widths strictly between 0 and 1 are snapped to 0.5 so they fall into the 1px case below;
        ' for example, 0.3 becomes 0.5 and checks selWidth1.
        If ((w > 0) And (w < 1)) Then
            w = 0.5
        End If

        Select Case w
            Case 0
                Me.selWidth0.Checked = True   '線なし
            Case 0.5, 1  '1pxにする
                Me.selWidth1.Checked = True   '太さ１
            Case 4
                Me.selWidth3.Checked = True   '太さ４
            Case 7
                Me.selWidth5.Checked = True   '太さ７
            Case 10
                Me.selWidth7.Checked = True   '太さ１０

            ' Any other width, such as 2.5, goes to the number box. The box's ValueChanged handler
            ' then checks selWidthOther, provided the new value differs from the one the box
            ' already holds.
            Case Else
                'もしもその他だったら
                Me.widthOther.Value = CDec(w)
        End Select


        ' The string holds one digit each for line kind, start shape and end shape, plus a fourth
        ' digit that btnOk_Click always writes as "0"; a missing value falls back to "1000".
        fLineKind = CStr(NVL(_ObjChild.Def(17, i), "1000"))

        ' Any other length, such as "12", is replaced by the default, so the Substring calls below
        ' cannot run past the end of the string.
        If Len(fLineKind) <> 4 Then
            fLineKind = "1000"
        End If

        ' A first digit outside these cases checks no kind radio, so the group keeps the state it
        ' had when the form was created; if none is checked, OK stores kind 6 through its Case
        ' Else.
        Select Case fLineKind.Substring(0, 1)
            Case "1"
                Me.selKind1.Checked = True
            Case "2"
                Me.selKind2.Checked = True
            Case "3"
                Me.selKind3.Checked = True
            Case "4"
                Me.selKind4.Checked = True
            Case "5"
                Me.selKind5.Checked = True
            Case "6"
                Me.selKind6.Checked = True
            Case False
        End Select


        ' The second digit picks the start shape; a value outside 1 to 3 changes no radio, and OK
        ' treats an unchecked group as 1.
        Select Case fLineKind.Substring(1, 1)
            Case "1"
                Me.selS1.Checked = True
            Case "2"
                Me.selS2.Checked = True
            Case "3"
                Me.selS3.Checked = True
            Case False
        End Select


        ' The third digit picks the end shape and follows the same rules as the start shape.
        Select Case fLineKind.Substring(2, 1)
            Case "1"
                Me.selE1.Checked = True
            Case "2"
                Me.selE2.Checked = True
            Case "3"
                Me.selE3.Checked = True
            Case False
        End Select


        ' The preview is drawn once more after every group has its final value, because the
        ' CheckedChanged redraws during loading may run while other groups are still unset.
        Call drawSample()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim fLineKind As String
        Dim fS As String
        Dim fE As String
        Dim w As Single
        Dim li As Integer

        fLineKind = "0"

        ' The loop covers indexes 0 to UBound - 1, so the last element of G_CurParts is never used
        ' as a part index.
        For i As Integer = 0 To UBound(_ObjChild.G_CurParts) - 1 Step 1

            li = _ObjChild.G_CurParts(i)

            ' The width choice is the same on every pass; if no width radio is checked, w keeps
            ' its value from the previous pass, or 0 on the first pass.
            Select Case True
                Case Me.selWidth0.Checked
                    w = 0
                Case Me.selWidth1.Checked    '0.5は１にする
                    w = 0.5
                Case Me.selWidth3.Checked
                    w = 4
                Case Me.selWidth5.Checked
                    w = 7
                Case Me.selWidth7.Checked
                    w = 10
                Case Me.selWidthOther.Checked
                    w = CSng(Me.widthOther.Value)
            End Select
            _ObjChild.Def(18, li) = w

            ' When no kind radio is checked, Case Else stores 6, the same as selKind6.
            Select Case True
                Case Me.selKind1.Checked
                    fLineKind = "1"
                Case Me.selKind2.Checked
                    fLineKind = "2"
                Case Me.selKind3.Checked
                    fLineKind = "3"
                Case Me.selKind4.Checked
                    fLineKind = "4"
                Case Me.selKind5.Checked
                    fLineKind = "5"
                Case Else
                    fLineKind = "6"
            End Select

            Select Case True
                Case Me.selS1.Checked
                    fS = "1"
                Case Me.selS2.Checked
                    fS = "2"
                Case Me.selS3.Checked
                    fS = "3"
                Case Else
                    fS = "1"
            End Select

            Select Case True
                Case Me.selE1.Checked
                    fE = "1"
                Case Me.selE2.Checked
                    fE = "2"
                Case Me.selE3.Checked
                    fE = "3"
                Case Else
                    fE = "1"
            End Select


            ' Builds the four-digit string that Load parses; for example, dash (3) with start 2
            ' and end 1 gives "3210".
            _ObjChild.Def(17, li) = fLineKind & fS & fE & "0"

        Next i

        ' The form closes before the save and refresh, but the owner and child are still reached
        ' through the fields afterwards.
        Me.Close()

        ' PrcAndo runs once, after all parts are written, so it sees the changed Def values;
        ' Refresh then redraws the child.
        _Owner.PrcAndo(_Owner, _ObjChild, "SAVE")   '' 元に戻す処理より実行
        _ObjChild.Refresh()

    End Sub

    ''' <summary>
    ''' Every radio except selWidth0 has its own CheckedChanged handler that redraws the preview;
    ''' choosing 線なし redraws through the handler of the width radio it turns off.
    ''' </summary>
    Private Sub selWidth1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selWidth1.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selWidth3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selWidth3.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selWidth5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selWidth5.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selWidth7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selWidth7.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selWidthOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selWidthOther.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind1.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind2.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind3.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind4.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind5.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selKind6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selKind6.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selS1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selS1.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selS2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selS2.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selS3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selS3.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selE1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selE1.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selE2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selE2.CheckedChanged
        Call drawSample()
    End Sub

    Private Sub selE3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selE3.CheckedChanged
        Call drawSample()
    End Sub



    ''' <summary>
    ''' drawSample first runs with the old radio state. Checking selWidthOther then raises its
    ''' CheckedChanged and redraws with the box's value. If selWidthOther was already checked, the
    ''' first draw already shows the new width.
    ''' </summary>
    Private Sub widthOther_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                     widthOther.ValueChanged

        Call drawSample()
        Me.selWidthOther.Checked = True

    End Sub

    ''' <summary>
    ''' Clamps the box value into its Minimum to Maximum range; for example, with a Maximum of 20, a
    ''' value of 25 becomes 20.
    ''' </summary>
    Private Sub editlimitValue(ByVal pObj As System.Windows.Forms.NumericUpDown)


        If (pObj.Minimum > pObj.Value) Then
            pObj.Value = pObj.Minimum
        End If

        If (pObj.Maximum < pObj.Value) Then
            pObj.Value = pObj.Maximum
        End If

    End Sub

    ''' <summary>
    ''' Typed text can sit out of range until focus leaves the box, so the value is clamped here and
    ''' the preview is redrawn with the result.
    ''' </summary>
    Private Sub widthOther_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                    widthOther.LostFocus

        editlimitValue(Me.widthOther)

        Call drawSample()

    End Sub

    ''' <summary>
    ''' Draws the line chosen in the dialog into the sample label, at zoom 1, the way
    ''' SuperLinks.drawLine draws a line part: the width and the kind, start and end digits are
    ''' read as btnOk_Click stores them in Def(18) and Def(17); widths up to 1 draw 0.5 wide; kinds
    ''' 1 to 5 are solid, dot, dash, dash-dot and dash-dot-dot lines with the start and end shapes
    ''' as pen caps; kind 6 is the double line, two thin lines the width apart (at least 2), without
    ''' end shapes. 線なし draws nothing.
    ''' </summary>
    Private Sub drawSample()
        ' The radio buttons raise this while InitializeComponent is still creating them.
        If sample Is Nothing Or selWidth0 Is Nothing Or selKind1 Is Nothing Or selS1 Is Nothing _
           Or selE1 Is Nothing Or widthOther Is Nothing Then
            Exit Sub
        End If
        ' A Bitmap cannot be created with a zero width or height, so a collapsed label skips the
        ' redraw.
        If sample.ClientSize.Width <= 0 Or sample.ClientSize.Height <= 0 Then
            Exit Sub
        End If

        ' With no width radio checked, the preview falls back to 0.5.
        Dim w As Single = 0.5
        Select Case True
            Case Me.selWidth0.Checked
                w = 0
            Case Me.selWidth1.Checked
                w = 0.5
            Case Me.selWidth3.Checked
                w = 4
            Case Me.selWidth5.Checked
                w = 7
            Case Me.selWidth7.Checked
                w = 10
            Case Me.selWidthOther.Checked
                w = CSng(Me.widthOther.Value)
        End Select

        Dim iKind As Integer
        Select Case True
            Case Me.selKind1.Checked
                iKind = 1
            Case Me.selKind2.Checked
                iKind = 2
            Case Me.selKind3.Checked
                iKind = 3
            Case Me.selKind4.Checked
                iKind = 4
            Case Me.selKind5.Checked
                iKind = 5
            Case Else
                iKind = 6
        End Select

        ' Each group defaults to 1, so an unchecked start or end group draws as shape 1, which
        ' matches what OK stores.
        Dim iCapS As Integer = 1
        If Me.selS2.Checked Then iCapS = 2
        If Me.selS3.Checked Then iCapS = 3
        Dim iCapE As Integer = 1
        If Me.selE2.Checked Then iCapE = 2
        If Me.selE3.Checked Then iCapE = 3

        Dim bmp As New System.Drawing.Bitmap(sample.ClientSize.Width, sample.ClientSize.Height)
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        Try
            gr.Clear(System.Drawing.Color.White)
            gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

            If w > 0 Then
                Dim GDI As New jp.co.act.graphics.classGDI(gr)
                Dim pLoc As New System.Drawing.PointF(0, 0)
                ' The line is inset 24 pixels from each side at mid height; for a 200 by 40 label,
                ' it runs from x 24 to x 176 at y 20.
                Dim x1 As Single = 24
                Dim x2 As Single = bmp.Width - 24
                Dim y As Single = bmp.Height / 2

                ' Widths up to 1 are drawn 0.5 wide, as getPenWidth does.
                Dim pWidth As Single = w
                If pWidth <= 1 Then pWidth = 0.5

                GDI.setPenColor(System.Drawing.Color.Black)
                Select Case iKind
                    Case 1
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Solid)
                    Case 2
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Dot)
                    Case 3
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Dash)
                    Case 4
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.DashDot)
                    Case 5
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.DashDotDot)
                    Case Else
                        GDI.setPenStyle(System.Drawing.Drawing2D.DashStyle.Custom)
                End Select

                If iKind = 6 Then
                    ' 2重線: the two long edges of a band pWidth wide.
                    GDI.setPenWidth(1)
                    GDI.setPenCap(1, 1, 1)
                    ' One-pixel lines less than 2 apart would overlap, so a band width such as 0.5
                    ' is raised to 2 here.
                    If pWidth < 2 Then pWidth = 2
                    Dim pRect() As System.Drawing.PointF = GDI.GetLineRect(x1, y, x2, y, pWidth)
                    GDI.drawLine(False, pLoc, pRect(0).X, pRect(0).Y, pRect(3).X, pRect(3).Y)
                    GDI.drawLine(False, pLoc, pRect(1).X, pRect(1).Y, pRect(2).X, pRect(2).Y)
                Else
                    GDI.setPenCap(iCapS, iCapE, 1)
                    GDI.setPenWidth(pWidth)
                    GDI.drawLine(False, pLoc, x1, y, x2, y)
                End If
            End If
        Finally
            ' Only the Graphics is disposed here; the bitmap lives on as the label's image.
            gr.Dispose()
        End Try

        ' The new bitmap is assigned before the old one is disposed, so the label never holds a
        ' disposed image; with width 0, the blank white bitmap still replaces the previous line.
        Dim oldImg As System.Drawing.Image = sample.Image
        sample.Image = bmp
        If Not oldImg Is Nothing Then oldImg.Dispose()
    End Sub

End Class
