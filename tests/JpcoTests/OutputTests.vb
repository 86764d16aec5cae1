Option Strict Off
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Xunit
Imports jp.co

' Save as image, page setup, print and preview, on a new flyer (A4 landscape,
' 1120 x 780) holding a rectangle from (200, 150) to (900, 600).
Public Class OutputTests

    ''' <summary>
    ''' Opens an empty canvas and adds one rectangle the way a mouse drag does. DrawParts arms the
    ''' rectangle tool. X1 to Y2 hold the drag's screen corners, converted from drawing coordinates
    ''' (200, 150)–(900, 600) at the canvas's zoom. setCanbusInfo "ADD" then creates the part.
    ''' </summary>
    Private Shared Function NewDrawing(ByVal w As MainWindow) As MainCanbus
        w.Show()
        w.openCanbus("", 1, "")
        Dim cb As MainCanbus = w.ActiveMdiChild
        [global].DrawParts = "RC"
        [global].X1 = w.getScrPosFromDef_X(cb, cb.Zoom, 200) : [global].Y1 = w.getScrPosFromDef_Y(cb, cb.Zoom, 150)
        [global].X2 = w.getScrPosFromDef_X(cb, cb.Zoom, 900) : [global].Y2 = w.getScrPosFromDef_Y(cb, cb.Zoom, 600)
        ' The two-slot array starts with the last Def column index. AddPart in the record tests
        ' reads the new part's index back from slot 0 after the same call.
        cb.G_CurParts = New Object(1) {}
        cb.G_CurParts(0) = UBound(cb.Def, 2)
        w.setCanbusInfo(cb, "ADD", False)
        ' DrawParts is shared state, so the tool is disarmed before the canvas is handed to a
        ' test.
        [global].DrawParts = ""
        Return cb
    End Function

    ' The box holding the picture's drawn (not white) pixels.
    Private Shared Function InkBox(ByVal pImg As Bitmap) As Rectangle
        ' The box starts inverted (left = width, right = −1), so the first dark pixel sets all
        ' four edges. A picture with no dark pixel gives a box of negative size.
        Dim l = pImg.Width, t = pImg.Height, r = -1, b = -1
        For y = 0 To pImg.Height - 1
            For x = 0 To pImg.Width - 1
                ' Brightness below 0.9 counts as ink, so white and pale anti-aliased edges are
                ' ignored.
                If pImg.GetPixel(x, y).GetBrightness() < 0.9 Then
                    l = Math.Min(l, x) : t = Math.Min(t, y) : r = Math.Max(r, x) : b = Math.Max(b, y)
                End If
            Next
        Next
        ' FromLTRB takes right and bottom as exclusive, hence the + 1.
        Return Rectangle.FromLTRB(l, t, r + 1, b + 1)
    End Function

    ' The rectangle lies inside the page's margins (pMargin pixels), in its own proportions (700 : 450).
    Private Shared Sub DrawnWithinMargins(ByVal pPage As Bitmap, ByVal pMargin As Integer)
        Dim box = InkBox(pPage)
        Assert.True(box.Width > pPage.Width / 4)
        Assert.True(Rectangle.FromLTRB(pMargin, pMargin, pPage.Width - pMargin, pPage.Height - pMargin).Contains(box), box.ToString())
        ' 700 / 450 ≈ 1.556, and the 1.5–1.61 range allows for the outline's width and rounding.
        Assert.InRange(box.Width / box.Height, 1.5, 1.61)
    End Sub

    ' File → 画像（イメージ）保存 with the choices pChoose makes; the file dialog opens in the image
    ' folder (a new one here), where pName is typed. Returns the saved file's path.
    Private Shared Function SaveImage(ByVal pChoose As Action(Of setImageInfo), ByVal pName As String) As String
        Dim w As New MainWindow
        Dim cb As MainCanbus = NewDrawing(w)
        ' The dialog writes its choices into these shared image settings. They are kept here and
        ' restored after the save, so later tests see the old values.
        Dim keep As Object() = {[global].ImagePath, [global].ImageType, [global].ImageSizeN, [global].ImageSizeX, [global].ImageSizeY, [global].ImageSizeC, [global].ImageSelCapa, [global].ImageTrim}
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "jpco-img-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ' Pointing ImagePath at a new, empty folder makes the file dialog open there and fixes the
        ' saved file's path.
        [global].ImagePath = sDir
        Dim message As String = ""
        Dim dlg As setImageInfo = Nothing
        ' The outer handler answers the settings dialog. Its OK opens a second modal round. There,
        ' the file dialog gets the name, and any other window is a message box whose text is kept.
        Modal.Answering(Sub() w.mnuSaveImage.PerformClick(),
                        Sub(f)
                            If TypeOf f Is setImageInfo Then
                                dlg = f
                                pChoose(dlg)
                                Modal.Answering(Sub() dlg.btnOk.PerformClick(),
                                                Sub(g)
                                                    ' The file dialog is known by its title. Its name
                                                    ' box is the combo whose default text starts with
                                                    ' 新しいファイル.; that text is replaced by pName and the
                                                    ' dialog's accept button clicked.
                                                    If g.Text = "保存先とファイル名を指定してください" Then
                                                        g.Controls.OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("新しいファイル.")).Text = pName
                                                        CType(g.AcceptButton, Button).PerformClick()
                                                    Else
                                                        message = Modal.MessageText(g)
                                                        g.Close()
                                                    End If
                                                End Sub)
                                ' After OK has run its save, Cancel closes the settings dialog so
                                ' the outer Answering can return.
                                dlg.btnCancel.PerformClick()
                            End If
                        End Sub)
        ' ImageType is read before the restore because it still holds the type chosen in the
        ' dialog. It is checked against the extension, e.g. ".png" → "png".
        Dim sType As String = [global].ImageType
        [global].ImagePath = keep(0) : [global].ImageType = keep(1) : [global].ImageSizeN = keep(2) : [global].ImageSizeX = keep(3)
        [global].ImageSizeY = keep(4) : [global].ImageSizeC = keep(5) : [global].ImageSelCapa = keep(6) : [global].ImageTrim = keep(7)
        dlg.Dispose()
        cb.Dispose()
        w.Close()
        Assert.Equal("保存しました。", message)
        Assert.Equal(Path.GetExtension(pName).Substring(1), sType)
        Return Path.Combine(sDir, pName)
    End Function

    <Fact>
    Public Sub SavesTheDrawingAsAnImageInTheImageFolder()
        ' PNG at the 640 size without trimming, so the whole paper is scaled into the picture.
        Dim sFile As String = SaveImage(Sub(dlg)
                                            dlg.typePng.Checked = True
                                            dlg.sel640.Checked = True
                                            dlg.chkTrim.Checked = False
                                        End Sub, "plan.png")
        Using img As New Bitmap(sFile)
            Assert.Equal(Imaging.ImageFormat.Png.Guid, img.RawFormat.Guid)
            Assert.Equal(New Size(640, 480), img.Size)
            ' The paper fills the width (640 / 1120) and is centred in the height: the rectangle from (114, 103) to (514, 360).
            Dim box = InkBox(img)
            ' Worked numbers: scale 640 / 1120 ≈ 0.571, so x 200 → 114 and 900 → 514. The paper's
            ' height 780 → 446, centred with (480 − 446) / 2 = 17 above, so y 150 → 86 + 17 = 103
            ' and 600 → 343 + 17 = 360. The ± 2 ranges allow for the outline and rounding.
            Assert.InRange(box.Left, 112, 116) : Assert.InRange(box.Right, 512, 517)
            Assert.InRange(box.Top, 101, 105) : Assert.InRange(box.Bottom, 358, 363)
        End Using
    End Sub

    ' File → 用紙設定: B4 upright with a wider left margin; the canvas takes it, 規定値に登録 makes it the default.
    ' The dialog is disposed when it closes: left to the finalizer, its Dispose ends the program.
    <Fact>
    Public Sub PageSetupChangesTheCanvas()
        Dim w As New MainWindow
        Dim cb As MainCanbus = NewDrawing(w)
        ' 規定値に登録 replaces the default in [global].PaperInfo, so the old value is kept and restored
        ' at once, before any assertion can fail.
        Dim keep = [global].PaperInfo
        Dim message As String = ""
        Dim d As setPaperInfo = Nothing
        Modal.Answering(Sub() w.mnuMargin.PerformClick(),
                        Sub(f)
                            If TypeOf f Is setPaperInfo Then
                                d = f
                                d.B4.Checked = True
                                d.Port.Checked = True
                                d.MarginLeft.Value = 40
                                ' btnStd registers the dialog's current choices as the default and
                                ' reports it in a message box, answered by the inner handler.
                                Modal.Answering(Sub() d.btnStd.PerformClick(), Sub(m)
                                                                                   message = Modal.MessageText(m)
                                                                                   m.Close()
                                                                               End Sub)
                                ' OK hands the choices to the canvas and closes the dialog.
                                d.btnOK.PerformClick()
                            End If
                        End Sub)
        Dim deflt = [global].PaperInfo
        [global].PaperInfo = keep
        Try
            Assert.True(d.IsDisposed)
            ' Forcing collection and pending finalizers makes any finalizer-driven Dispose happen
            ' inside this test.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Assert.Equal("B4", cb.PaperInfo.sSizeZumen)
            Assert.False(cb.PaperInfo.bOrient)
            ' B4 upright is 960 wide and 1380 high, the landscape figures swapped; the print test
            ' below sets 1380 x 960 for B4 landscape.
            Assert.Equal(960, cb.PaperInfo.iMaxWidth)
            Assert.Equal(1380, cb.PaperInfo.iMaxHeight)
            Assert.Equal(40, cb.PaperInfo.iMarginLeft)
            ' The canvas's scroll area ends at the paper plus its margins.
            Assert.Equal(CInt((960 + 40 + 20) * cb.Zoom + cb.AutoScrollPosition.X), cb.Mark.Left)
            Assert.Equal("規定値に設定しました。", message)
            Assert.Equal("B4", deflt.sSizeZumen)
            ' deflt was taken before the restore above, so it still shows the default the dialog
            ' registered.
            Assert.Equal(40, deflt.iMarginLeft)
        Finally
            cb.Dispose()
            w.Close()
        End Try
    End Sub

    ' File → 印刷プレビュー: the page the preview shows holds the drawing within the canvas's margins (20 / 100 inch).
    <Fact>
    Public Sub PreviewShowsTheDrawingWithinTheMargins()
        Dim w As New MainWindow
        Dim cb As MainCanbus = NewDrawing(w)
        Dim page As Bitmap = Nothing
        Modal.Answering(Sub() w.mnuPreview.PerformClick(),
                        Sub(f)
                            If TypeOf f Is PrintPreviewDialog Then
                                Dim pp As PrintPreviewDialog = f
                                ' A PreviewPrintController renders each page into an image rather
                                ' than to a printer. Swapping it in and calling Print renders the
                                ' document again, so the first page can be read.
                                Dim pc As New PreviewPrintController
                                pp.Document.PrintController = pc
                                pp.Document.Print()
                                ' The page image is copied into a new Bitmap before the dialog
                                ' closes.
                                page = New Bitmap(pc.GetPreviewPageInfo()(0).Image)
                                pp.Close()
                            End If
                        End Sub)
        cb.Dispose()
        w.Close()
        Assert.NotNull(page)
        DrawnWithinMargins(page, 20)
    End Sub

    ' File → 印刷, OK: the page goes to the system's printer (here CUPS's PDF printer, writing to ~/PDF)
    ' on the canvas's paper, B4 landscape (1028 x 726 points), the drawing within the canvas's margins
    ' (20 / 100 inch) at its size (700 / 100 inch wide).
    <Fact>
    Public Sub PrintsTheDrawingOnTheCanvasPaper()
        Dim w As New MainWindow
        Dim cb As MainCanbus = NewDrawing(w)
        Dim p = cb.PaperInfo
        ' PaperInfo is read, changed and handed back through setPaperInfo. 1380 x 960 is B4
        ' landscape, the upright sizes swapped.
        p.sSizeZumen = "B4" : p.iMaxWidth = 1380 : p.iMaxHeight = 960
        cb.setPaperInfo(p)
        Dim sDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' PDFs already in the folder are listed, so only the file this print creates is picked up.
        Dim before As String() = If(Directory.Exists(sDir), Directory.GetFiles(sDir, "*.pdf"), New String() {})
        Modal.Answering(Sub() w.mnuPrint.PerformClick(),
                        Sub(f)
                            If f.AcceptButton IsNot Nothing AndAlso f.Text = "Print" Then CType(f.AcceptButton, Button).PerformClick()
                        End Sub)
        cb.Dispose()
        w.Close()
        Dim sPdf As String = Nothing
        ' Waits up to 60 × 0.5 s = 30 s for a new PDF whose text holds the %%EOF trailer, which
        ' marks it as fully written.
        For i = 1 To 60
            If Directory.Exists(sDir) Then sPdf = Directory.GetFiles(sDir, "*.pdf").Except(before).FirstOrDefault()
            If sPdf IsNot Nothing AndAlso File.ReadAllText(sPdf).Contains("%%EOF") Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(sPdf)
        Dim sPng As String = Path.ChangeExtension(Path.GetTempFileName(), ".png")
        ' gs renders the PDF at 72 dpi, one pixel per point, so the page image has the paper's
        ' size in points.
        Using gs As Process = Process.Start(New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=png16m -r72 -sOutputFile=" & sPng & " " & sPdf) With {.UseShellExecute = False})
            gs.WaitForExit()
        End Using
        Using page As New Bitmap(sPng)
            Assert.Equal(New Size(1028, 726), page.Size)
            ' The margin of 20 / 100 inch is 14.4 points, so 14 pixels at 72 dpi.
            DrawnWithinMargins(page, 14)
            ' 700 / 100 inch is 7 inch = 504 points. The 495–520 range allows for the outline and
            ' rounding.
            Assert.InRange(InkBox(page).Width, 495, 520)
        End Using
        File.Delete(sPdf)
    End Sub
End Class
