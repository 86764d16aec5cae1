Option Strict Off
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit
Imports jp.co.act.form
Imports jp.co.act.graphics
Imports COM_FUNC = jp.co.act.common.COM_FUNC

' 001: the fixed combo lists, ComFunc and ComBase's key checks.
Public Class FormLibraryTests

    ' A ComBase form whose key checks are called as the record forms call them.
    Private Class KeyForm
        Inherits ComBase
    End Class

    <Fact>
    Public Sub ComboListsClearAndFillInOrder()
        Dim cmb As New ComboBox
        ' Filling the same combo twice must still leave five items, so the Search filler clears
        ' old items first. Its list starts with a blank entry, which becomes the selection.
        ComSetComb.Set物件種類Search(cmb)
        ComSetComb.Set物件種類Search(cmb)
        Assert.Equal(New Object() {"", "売土地", "売一戸建", "売マンション", "その他"}, cmb.Items.Cast(Of Object).ToArray())
        Assert.Equal(0, cmb.SelectedIndex)
        ' The plain filler reuses the combo. 売マンション moves from index 3 to index 2, which fits a
        ' list without the leading blank.
        ComSetComb.Set物件種類(cmb)
        Assert.Equal("売マンション", cmb.Items(2))
    End Sub

    <Fact>
    Public Sub ComFuncConvertsAndChecks()
        ' ConvYMD splits a yyyyMMdd string with '.' by default. On an empty string it keeps the
        ' 4-2-2 layout, with spaces around the given separator.
        Assert.Equal("2024.01.02", ComFunc.ConvYMD("20240102"))
        Assert.Equal("    /  /  ", ComFunc.ConvYMD("", "/"))
        ' IsKanji classifies the whole string as all full-width, all half-width, or a mix of the
        ' two.
        Assert.Equal(ComFunc.CHAR_Wide, ComFunc.IsKanji("ＡＢ"))
        Assert.Equal(ComFunc.CHAR_Narrow, ComFunc.IsKanji("AB"))
        Assert.Equal(ComFunc.CHAR_Mix, ComFunc.IsKanji("Aあ"))
        Assert.Equal("x", ComFunc.NVL(DBNull.Value, "x"))
        Assert.Equal("a""""b", ComFunc.CheckDelimiter("a""b"))
    End Sub

    <Fact>
    Public Sub NumberAndTimeKeysLetOnlyTheirCharactersThrough()
        Dim frm As New KeyForm
        ' A handler rejects a key by setting Handled, so Pressed returns True when the key gets
        ' through.
        Dim Pressed = Function(c As Char, check As Action(Of KeyPressEventArgs))
                          Dim e As New KeyPressEventArgs(c)
                          check(e)
                          Return Not e.Handled
                      End Function
        Assert.True(Pressed("7"c, AddressOf frm.CheckNumKeyPress1))
        Assert.False(Pressed("a"c, AddressOf frm.CheckNumKeyPress1))
        ' CheckNumKeyPress1 takes digits and backspace (ChrW 8) but no decimal point.
        ' CheckNumKeyPress2 adds the point.
        Assert.False(Pressed("."c, AddressOf frm.CheckNumKeyPress1))
        Assert.True(Pressed(ChrW(8), AddressOf frm.CheckNumKeyPress1))
        Assert.True(Pressed("."c, AddressOf frm.CheckNumKeyPress2))
        Assert.True(Pressed(":"c, AddressOf frm.CheckTimeKeyPress))
        Assert.False(Pressed("-"c, AddressOf frm.CheckTimeKeyPress))

        Dim tb As New TextBox
        ' The Tag holds the display format that CheckNumLostFocus applies, so 1234567 becomes
        ' 1,234,567.
        tb.Tag = ",#,###"
        tb.Text = "1234567"
        frm.CheckNumLostFocus(tb)
        Assert.Equal("1,234,567", tb.Text)
        tb.Text = "930"
        ' Three digits are read as h:mm, so 930 becomes 09:30 with a two-digit hour. True reports
        ' a valid time.
        Assert.True(frm.CheckTimeLostFocus(tb))
        Assert.Equal("09:30", tb.Text)
    End Sub
End Class

' 003: COM_FUNC's helpers.
Public Class CommonLibraryTests

    <Fact>
    Public Sub ComFuncHelpers()
        ' NVL treats an empty string like a null. NVL0 replaces 0 with the default but returns a
        ' non-zero value such as 5 as it is.
        Assert.Equal("d", COM_FUNC.NVL("", "d"))
        Assert.Equal("d", COM_FUNC.NVL0(0, "d"))
        Assert.Equal(5, COM_FUNC.NVL0(5, "d"))
        Assert.Equal("/no/such/dir", COM_FUNC.NVLDir("/no/such/dir/x", "/no/such/dir"))
        ' swapRect orders two corners: (10, 10) and (1, 2) give origin (1, 2), width 10 − 1 = 9
        ' and height 10 − 2 = 8.
        Assert.Equal(New RectangleF(1, 2, 9, 8), COM_FUNC.swapRect(10, 10, 1, 2))
        Dim i1 As Integer = 1, i2 As Integer = 2
        COM_FUNC.swap(i1, i2)
        Assert.Equal({2, 1}, {i1, i2})
        Dim enc As String = COM_FUNC.EncryptString("顧客ID-0001", "key")
        Assert.NotEqual("顧客ID-0001", enc)
        Assert.Equal("顧客ID-0001", COM_FUNC.DecryptString(enc, "key"))
    End Sub

End Class

' 004: classGDI's geometry and its drawing on a bitmap.
Public Class GraphicsLibraryTests

    <Fact>
    Public Sub Geometry()
        Dim gdi As New classGDI()
        Assert.Equal(5.0F, gdi.GetLineLen(0, 0, 3, 4))
        ' Angles are radians from the first point to the second, with y growing downward: towards
        ' (10, 10) is π/4, and straight up from (0, 10) is 3π/2.
        Assert.Equal(CSng(Math.PI / 4), gdi.GetAngle(0, 0, 10, 10, 0), 4)
        Assert.Equal(CSng(Math.PI * 3 / 2), gdi.GetAngle(0, 10, 0, 0, 0), 4)
        ' Turning (10, 0) by π/2 about the origin lands on (0, 10), which is clockwise as seen on
        ' a screen.
        Dim p As PointF = gdi.GetRotatePoint(0, 0, 10, 0, CSng(Math.PI / 2))
        Assert.Equal(0.0F, p.X, 3)
        Assert.Equal(10.0F, p.Y, 3)
        ' A segment becomes a band of the given width, half on each side. Width 8 along y = 0 puts
        ' the corners at y = ±4, and rounding absorbs float error.
        Dim band() As PointF = gdi.GetLineRect(0, 0, 10, 0, 8)
        Assert.Equal(New Point() {New Point(0, -4), New Point(0, 4), New Point(10, 4), New Point(10, -4)}, band.Select(AddressOf Point.Round).ToArray())
    End Sub

    <Fact>
    Public Sub DrawsOnABitmap()
        Dim bmp As New Bitmap(40, 40)
        Dim gdi As New classGDI(CType(bmp, Image))
        gdi.setPenColor(Color.Red)
        gdi.setPenWidth(1)
        gdi.setBrush(Color.Blue)
        ' Pixel (1, 1) reads white rather than the transparent colour a new Bitmap starts with.
        ' The returned Region covers the rectangle's area.
        Dim rgn As Region = gdi.drawRect(True, True, New PointF(5, 5), New RectangleF(0, 0, 20, 20))
        gdi.drawLine(False, New PointF(0, 0), 0, 35, 39, 35)
        gdi.freeGDI()
        Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(1, 1).ToArgb())
        Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(15, 15).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(20, 35).ToArgb())
        Assert.True(rgn.IsVisible(15, 15))
        Assert.False(rgn.IsVisible(30, 30))
    End Sub
End Class

' 005: a picture box's image saved by type and to a target size.
Public Class SaveImageLibraryTests

    <Fact>
    Public Sub SavesByTypeAndToATargetSize()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "jpco-img-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim bmp As New Bitmap(300, 300)
        ' A fixed seed gives the same noisy picture on each run, so the JPEG sizes below repeat.
        Dim rnd As New Random(1)
        For y As Integer = 0 To 299
            For x As Integer = 0 To 299
                bmp.SetPixel(x, y, Color.FromArgb(rnd.Next(256), rnd.Next(256), rnd.Next(256)))
            Next
        Next
        Dim pb As New PictureBox With {.Image = bmp}
        Dim png As String = Path.Combine(dir, "a.png")
        Assert.True(SaveImageToFile.SaveImageLibrary.SaveImageToFileByType(0, pb, png, "png", 0))
        Assert.Equal(Drawing.Imaging.ImageFormat.Png.Guid, Image.FromFile(png).RawFormat.Guid)
        Assert.False(SaveImageToFile.SaveImageLibrary.SaveImageToFileByType(0, pb, Path.Combine(dir, "a.emf"), "emf", 0))
        Dim jpg As String = Path.Combine(dir, "a.jpg")
        ' The last argument, 40, is the target in KB. The mode 0 save must reach at least 40 KB.
        Assert.True(SaveImageToFile.SaveImageLibrary.SaveImageToFileByType(0, pb, jpg, "jpg", 40))
        Assert.True(New FileInfo(jpg).Length >= 40 * 1024)
        ' Mode 1 keeps that file, as it lies within 0.5 % of 40 KB (41,097 bytes here).
        Assert.True(SaveImageToFile.SaveImageLibrary.SaveImageToFileByType(1, pb, jpg, "jpg", 40))
        Assert.True(File.Exists(jpg))
        Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, Image.FromFile(jpg).RawFormat.Guid)
    End Sub
End Class
