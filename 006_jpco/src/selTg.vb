Option Strict Off
Option Explicit On

Public Class selTg

    Public Def(,) As Object
    Public DefNo() As Integer

    Public G_CurParts() As Object
    Public G_CurCbus As Short

    Dim ico As Icon
    Dim dragCursol As Cursor
    Dim _Owner As Object
    Dim lblSum() As Label

    Dim iSel As Integer
    Public PaperInfo As strPaperInfo
    Public ZoomEtc As Single
    Public OffsetP As Point

    ''' <summary>
    ''' pOwner is the main window (MDIForm1); selectFile sets its draw cursor through it.
    ''' </summary>
    Public Sub New(ByVal pOwner As Object)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Owner = pOwner
    End Sub

    ''' <summary>
    ''' Shows the fitting chosen in the palette (sFilename) in the eight placings that the insert in
    ''' setCanbusInfo gives for TGNo 0 to 7, one label each: the same chain of flips and quarter
    ''' turns is applied step by step to a copy of the part. A label's Name is its index in lblSum
    ''' and its Tag the placed part's width and height as two five-digit numbers, as selectFile
    ''' reads them.
    ''' </summary>
    Private Sub selTg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim wArea() As PointF

        lblSum = New Label() {lblSum1, lblSum2, lblSum3, lblSum4, lblSum5, lblSum6, lblSum7, lblSum8}
        ReDim Def(60, 0)
        ReDim DefNo(0)
        G_CurCbus = 2
        If Not getPartsDef(Me, sFilename) Then Exit Sub
        Def = AddCurParts(Me, Def, 1)
        G_CurParts = New Object(1) {}
        G_CurParts(0) = 0

        bNoSaveTg = True
        For i = 0 To UBound(lblSum)
            Select Case i
                Case 1, 5
                    setReversePoints(Me, "REV_V")
                Case 2, 4, 6
                    setRotatePoints(Me, "ROT_90")
                Case 3, 7
                    setReversePoints(Me, "REV_H")
            End Select
            wArea = getDefArea(Def, False, 10000, 10000)
            lblSum(i).Name = CStr(i)
            lblSum(i).Tag = Format(CInt(Math.Abs(wArea(1).X - wArea(0).X)), "00000") & Format(CInt(Math.Abs(wArea(1).Y - wArea(0).Y)), "00000")
            lblSum(i).Image = drawTg(lblSum(i).Size, wArea)
        Next
        bNoSaveTg = False
    End Sub

    ''' <summary>
    ''' The part as it stands in Def, fitted into a picture of pSize with a 4-pixel border.
    ''' </summary>
    Private Function drawTg(ByVal pSize As Size, ByVal pArea() As PointF) As Image
        Dim bmp As New Bitmap(pSize.Width, pSize.Height)
        Dim GDI As New jp.co.act.graphics.classGDI(CType(bmp, Image))
        Dim wWidth As Single = Math.Max(Math.Abs(pArea(1).X - pArea(0).X), 1)
        Dim wHeight As Single = Math.Max(Math.Abs(pArea(1).Y - pArea(0).Y), 1)

        GDI.setBrush(Color.White)
        ZoomEtc = Math.Min((pSize.Width - 8) / wWidth, (pSize.Height - 8) / wHeight)
        OffsetP = New Point(CInt(4 / ZoomEtc - Math.Min(pArea(0).X, pArea(1).X)), CInt(4 / ZoomEtc - Math.Min(pArea(0).Y, pArea(1).Y)))
        ' drawCanbus_core releases the GDI when it is done.
        drawCanbus_core(Me, DefNo, Def, GDI, False)
        sDrawProc = False
        Return bmp
    End Function

    Private Sub selectFile(ByVal pId As Integer)

        Dim i As Integer
        ' Every pass clears the other borders, so only the chosen label stays highlighted.
        For i = 0 To UBound(lblSum)
            If i = pId Then
                DrawSW = True
                DrawParts = "TG"
                TGNo = i
                ' Tag holds two five-character numbers, width X then width Y. For example, "00900"
                ' and "01200" give 900 and 1200. A Tag shorter than ten characters throws.
                sFileWidthX = CSng(CStr(lblSum(i).Tag).Substring(0, 5))
                sFileWidthY = CSng(CStr(lblSum(i).Tag).Substring(5, 5))
                Call setCursorAll(_Owner.drawCursor)
                lblSum(i).BorderStyle = BorderStyle.FixedSingle
            Else
                lblSum(i).BorderStyle = BorderStyle.None
            End If
        Next i

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Clearing both flags cancels any pending placement.
        DrawSW = False
        DrawParts = vbNullString
        Me.Close()
    End Sub

    Private Sub lblSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSum1.Click, lblSum2.Click, lblSum3.Click, lblSum4.Click, lblSum5.Click, lblSum6.Click, lblSum7.Click, lblSum8.Click

        ' The clicked label's Name must parse as its index in lblSum, or CInt throws.
        Call selectFile(CInt(sender.Name))

    End Sub

End Class
