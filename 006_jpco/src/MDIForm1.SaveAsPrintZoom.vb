' Handles the zoom, save and print commands of the MDI form for the canvas that chkOpenCanbus
' returns, and each command returns early when that call gives Nothing. Saving picks a folder,
' filter and extension from G_CurCbus, asks for a path only when needed, adjusts the Def records
' of a part canvas (type 4), and writes through saveDefFile. Printing matches the printer paper to
' PaperInfo and records PrintPaperSize and PrintLandscape on the canvas before pd_PrintPage
' renders it. pd_PrintPage borrows the canvas's ZoomEtc and OffsetP and restores them afterwards.
' Zoom steps go through setZoom, which resizes and repaints the canvas and updates the status bar.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports classMentForm.MentFormImitation

Partial Public Class MDIForm1
    Inherits SuperLinks

#Region "ズーム"
    ''' <summary>
    ''' pObj is late bound (Option Strict Off). All five width items are unchecked first, then only
    ''' the one matching pWidth is checked, so a width other than 10, 15, 20, 25 or 30 leaves none
    ''' checked.
    ''' </summary>
    Public Sub setMapWidth(ByVal pObj As Object, ByVal pWidth As Integer)
        pObj.mnuMapW0.Checked = False
        pObj.mnuMapW1.Checked = False
        pObj.mnuMapW2.Checked = False
        pObj.mnuMapW3.Checked = False
        pObj.mnuMapW4.Checked = False
        Select Case pWidth
            Case 10
                pObj.mnuMapW0.Checked = True
            Case 15
                pObj.mnuMapW1.Checked = True
            Case 20
                pObj.mnuMapW2.Checked = True
            Case 25
                pObj.mnuMapW3.Checked = True
            Case 30
                pObj.mnuMapW4.Checked = True
        End Select
    End Sub
#End Region
    ''' <summary>
    ''' pAsSW True always shows the dialog. Otherwise the dialog appears only for a canvas with no
    ''' file name yet. Nothing is written if the dialog is cancelled, no part record is found, or
    ''' the file name registration fails.
    ''' </summary>
    Private Sub saveCanbusAs(ByVal pAsSW As Boolean)
        Dim i As Integer
        Dim vCBus As MainCanbus = chkOpenCanbus()
        If IsNothing(vCBus) Then
            Exit Sub
        End If

        Dim sExt As String
        Dim sfd As System.Windows.Forms.SaveFileDialog
        Dim iBw As Integer, iParts As Integer
        Dim vArea() As System.Drawing.PointF
        Dim vEnd As System.Drawing.PointF, vStart As System.Drawing.PointF

        ' When the canvas already has a name and this is a plain save, the whole block is skipped,
        ' including the part-record handling and the fitting prompts below.
        If vCBus._fileName.Length <= 0 Or pAsSW Then
            sfd = New System.Windows.Forms.SaveFileDialog()
            Try
                ' Types 1, 2 and 3 get a fixed folder under RootPath's directory, plus a filter
                ' and an extension; any other type is saved as a part file (.prt), with its folder
                ' chosen from the record types found in Def.
                Select Case vCBus.G_CurCbus
                    Case 1
                        sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\図面"
                        sfd.Filter = "流通図面ファイル(*.zmn;*.tpl)|*.zmn;*.tpl"
                        sExt = ".zmn"
                    Case 2
                        sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\間取図"
                        sfd.Filter = "間取図ファイル(*.rom)|*.rom"
                        sExt = ".rom"
                    Case 3
                        sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\案内図"
                        sfd.Filter = "案内図ファイル(*.map)|*.map"
                        sExt = ".map"
                    Case Else
                        ' -1 means not found. Later matches overwrite earlier ones, so the last
                        ' XY, TG, JS or MK record in the scanned range sets both the folder and
                        ' iParts.
                        iParts = -1
                        iBw = -1
                        For i = 0 To UBound(vCBus.Def, 2) - 1
                            Dim sType As String = getDefType("R", vCBus.Def, i)
                            If sType = "XY" Then
                                sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\部屋"
                                iParts = i
                            ElseIf sType = "TG" Then
                                sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\建具"
                                iParts = i
                                ' For a TG record, Def(28) is 1 when the fitting stretches at the
                                ' same ratio in both directions, per the prompt; the user may
                                ' switch it to 0, horizontal stretching only.
                                If jp.co.act.common.COM_FUNC.NVL(vCBus.Def(28, iParts), 0) = 1 Then
                                    If MsgBox("この建具はタテ方向・ヨコ方向同じ比率で伸縮をする設定になっています。" & vbCrLf & "ヨコ方向にのみ伸縮をする建具に変更しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "建具の作成") = MsgBoxResult.Yes Then
                                        vCBus.Def(28, iParts) = 0
                                    End If
                                Else
                                    ' Any value other than 1, including an empty one, is reset to
                                    ' 0 before the prompt, so the flag always ends as 0 or 1.
                                    vCBus.Def(28, iParts) = 0
                                    If MsgBox("この建具はヨコ方向にのみ伸縮をする設定になっています。" & vbCrLf & "タテ方向・ヨコ方向同じ比率で伸縮をする建具に変更しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "建具の作成") = MsgBoxResult.Yes Then
                                        vCBus.Def(28, iParts) = 1
                                    End If
                                End If
                            ElseIf sType = "JS" Then
                                sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\住宅設備"
                                iParts = i
                            ElseIf sType = "MK" Then
                                sfd.InitialDirectory = System.IO.Path.GetDirectoryName(RootPath) & "\Data\部品"
                                iParts = i
                            ElseIf sType = "BW" Then
                                iBw = i
                            End If
                        Next
                        ' A BW record alone does not identify a part; without an XY, TG, JS or MK
                        ' record the save stops here and the dialog is disposed in Finally.
                        If iParts < 0 Then
                            MsgBox("部品を特定できません", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
                            Exit Sub
                        End If
                        ' G_CurParts holds the found record indices only for the setPos(-1) call
                        ' and is cut back to a single slot right after it.
                        vCBus.G_CurParts = New Object(1) {}
                        vCBus.G_CurParts(0) = iParts
                        If iBw >= 0 Then
                            ReDim Preserve vCBus.G_CurParts(2)
                            vCBus.G_CurParts(0) = iBw
                        End If
                        setPos(-1)
                        vCBus.G_CurParts = New Object(0) {}
                        sfd.Filter = "部品ファイル(*.prt)|*.prt"
                        sExt = ".prt"
                End Select
                ' The dialog opens with no suggested name. OverwritePrompt asks before replacing
                ' an existing file, and RestoreDirectory puts the working directory back
                ' afterwards.
                sfd.FileName = ""
                sfd.FilterIndex = 1
                sfd.Title = "保存先とファイル名を指定してください"
                sfd.RestoreDirectory = True
                sfd.OverwritePrompt = True
                sfd.CheckPathExists = True
                If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    vCBus._fileName = sfd.FileName
                    ' The extension check ignores case. A flyer name ending in ".tpl" is kept; any
                    ' other extension still gets sExt appended.
                    If Not String.Equals(System.IO.Path.GetExtension(vCBus._fileName), sExt, StringComparison.OrdinalIgnoreCase) AndAlso Not (vCBus.G_CurCbus = 1 AndAlso String.Equals(System.IO.Path.GetExtension(vCBus._fileName), ".tpl", StringComparison.OrdinalIgnoreCase)) Then
                        vCBus._fileName = vCBus._fileName & sExt
                    End If
                    vCBus.Text = Trim(editFileName(vCBus._fileName, True))
                Else
                    Exit Sub
                End If
            Finally
                ' Runs on every exit from the Try, including the Exit Sub on cancel or when no
                ' part is found, so the dialog is always released.
                sfd.Dispose()
            End Try
        End If

        ' Only applies to type-1 canvases in the mode reported by chkSellatraModeNew. The path is
        ' replaced by the target name and registered under _fileId, and a failed registration
        ' stops the save before anything is written.
        If vCBus.chkSellatraModeNew() AndAlso vCBus.G_CurCbus = 1 Then
            vCBus._fileName = getSellatraModeNewTargetFileName(vCBus._fileName)
            vCBus.Text = Trim(editFileName(vCBus._fileName, True))
            If Not setSellatraModeNewTargetFileName(vCBus._fileId, vCBus.Text) Then
                MsgBox("ファイル名登録に失敗しました。環境をご確認ください。", MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                Exit Sub
            End If
            setSellatraModeUpdate()
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Part canvases get their Def records normalised before saving.
        If vCBus.G_CurCbus = 4 Then
            vArea = getDefArea(vCBus.Def)
            vStart = vArea(0)
            vEnd = vArea(1)
            vStart.X = vStart.X * -1
            vStart.Y = vStart.Y * -1
            ' A record 0 of two spaces plus "TG" marks a fitting. Each non-empty record is first
            ' prefixed with "TG" for setTgV3, then relabelled "ZG" if its type is HD and two
            ' spaces otherwise.
            If vCBus.Def(0, 0) = Space(2) & "TG" Then
                For i = 1 To UBound(vCBus.Def, 2) - 1
                    If Not IsNothing(vCBus.Def(0, i)) Then
                        vCBus.Def(0, i) = "TG" & getDefType("R", vCBus.Def, i)
                    End If
                Next
                setTgV3(vCBus.Def)
                For i = 1 To UBound(vCBus.Def, 2) - 1
                    If Not IsNothing(vCBus.Def(0, i)) Then
                        If getDefType("R", vCBus.Def, i) = "HD" Then
                            vCBus.Def(0, i) = "ZG" & getDefType("R", vCBus.Def, i)
                        Else
                            vCBus.Def(0, i) = Space(2) & getDefType("R", vCBus.Def, i)
                        End If
                        ' Rows 15 and 43 are emptied on every non-empty record here and on record
                        ' 0 after the loops, in both branches, so a saved part never carries them.
                        vCBus.Def(15, i) = Nothing
                        vCBus.Def(43, i) = Nothing
                    End If
                Next
            Else
                For i = 1 To UBound(vCBus.Def, 2) - 1
                    If Not IsNothing(vCBus.Def(0, i)) Then
                        vCBus.Def(15, i) = Nothing
                        vCBus.Def(43, i) = Nothing
                    End If
                Next
            End If
            vCBus.Def(15, 0) = Nothing
            vCBus.Def(43, 0) = Nothing
        End If
        ' Writes DefNo and Def to _fileName; the confirmation appears only after this call
        ' returns.
        saveDefFile(vCBus, vCBus.DefNo, vCBus.Def, vCBus._fileName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("保存しました。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
    End Sub
#Region "印刷"
    ''' <summary>
    ''' pPreview True opens a maximised one-page preview; False opens the print dialog and prints
    ''' when the user confirms.
    ''' </summary>
    Private Sub PrintCanbus(ByVal pPreview As Boolean)
        Dim vCBus As Object = chkOpenCanbus()
        If IsNothing(vCBus) Then
            Exit Sub
        End If

        Dim pd As New System.Drawing.Printing.PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        Dim range As PaperSize, sPrintSize As String = ""
        ' The first printer paper whose name from getPaperSize equals PaperInfo.sSizeZumen becomes
        ' the default. With no match, the printer's own default stays, and A4 is recorded if that
        ' size has no recognised name.
        For Each range In pd.PrinterSettings.PaperSizes
            sPrintSize = getPaperSize(range)
            If sPrintSize <> "" Then
                If sPrintSize = vCBus.PaperInfo.sSizeZumen Then
                    pd.DefaultPageSettings.PaperSize = range
                    Exit For
                End If
            End If
        Next
        sPrintSize = getPaperSize(pd.DefaultPageSettings.PaperSize)

        pd.DefaultPageSettings.Landscape = vCBus.PaperInfo.bOrient
        If sPrintSize = "" Then
            sPrintSize = "A4"
        End If

        ' These are stored on the canvas before any page is rendered. After the print dialog they
        ' are read again, because the user may have changed the paper or the orientation there.
        vCBus.PrintPaperSize = sPrintSize
        vCBus.PrintLandscape = pd.DefaultPageSettings.Landscape

        '   プレビュー
        If pPreview = True Then
            Dim ppdPreview As New System.Windows.Forms.PrintPreviewDialog()

            ppdPreview.Document = pd
            ppdPreview.WindowState = FormWindowState.Maximized
            ' Hides the page counter that the preview's tool bar holds as a control: there is one page.
            For Each c As Control In ppdPreview.Controls
                For Each k As Control In c.Controls
                    If TypeOf k Is NumericUpDown Then k.Visible = False
                Next
            Next
            ' One page at a time, scaled to fit the window.
            ppdPreview.PrintPreviewControl.Columns = 1
            ppdPreview.PrintPreviewControl.Rows = 1
            ppdPreview.PrintPreviewControl.AutoZoom = True
            ppdPreview.ShowDialog()

            ppdPreview.Dispose()

        Else
            '   印刷ダイアログ
            Dim pdg As New System.Windows.Forms.PrintDialog()
            pdg.Document = pd
            If pdg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                sPrintSize = getPaperSize(pd.DefaultPageSettings.PaperSize)
                If sPrintSize = "" Then
                    sPrintSize = "A4"
                End If
                vCBus.PrintPaperSize = sPrintSize
                vCBus.PrintLandscape = pd.DefaultPageSettings.Landscape
                pd.Print()

            End If
            pdg.Dispose()
        End If
        ' sWinSW is cleared whichever dialog was used and however it was closed.
        pd.Dispose()
        sWinSW = False
    End Sub

    ''' <summary>
    ''' Prints the active canvas on one page. The paper (PaperInfo.iMaxWidth by iMaxHeight canvas
    ''' units) is scaled to fit inside the canvas's margins, keeping its proportions, and drawn off
    ''' screen by drawCanbus_core as the canvas paints itself, without the background grid, the
    ''' underlay and the selection handles. It is drawn into a picture of twice the page units
    ''' (200 dpi) first, because the drawing routines release the Graphics they draw on.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Const DOTS_PER_UNIT As Single = 2
        ' Everything is drawn on one page, so printing never asks for another.
        e.HasMorePages = False

        Dim vCBus As MainCanbus = CType(chkOpenCanbus(), MainCanbus)
        If IsNothing(vCBus) Then Exit Sub
        ' Mono gives the bounds of a landscape page upright.
        Dim rSheet As Rectangle = e.PageBounds
        If e.PageSettings.Landscape And rSheet.Width < rSheet.Height Then rSheet.Size = New Size(rSheet.Height, rSheet.Width)
        ' The canvas's paper and margins are in 1/100 inch, as the page's: A4 landscape is 1120 x 780
        ' inside margins of 20.
        Dim rPage As Rectangle = Rectangle.FromLTRB(rSheet.Left + vCBus.PaperInfo.iMarginLeft, rSheet.Top + vCBus.PaperInfo.iMarginTop, rSheet.Right - vCBus.PaperInfo.iMarginRight, rSheet.Bottom - vCBus.PaperInfo.iMarginBottom)
        ' Mono's preview draws a landscape page upright, narrower than the margins: the paper then
        ' goes inside the canvas's margins on that page.
        Dim rClip As RectangleF = e.Graphics.VisibleClipBounds
        If rClip.Width > 0 And rClip.Right < rPage.Right Then
            rPage.Size = New Size(rClip.Width - rPage.Left - vCBus.PaperInfo.iMarginRight, rClip.Height - rPage.Top - vCBus.PaperInfo.iMarginBottom)
        End If
        Dim fW As Single = vCBus.PaperInfo.iMaxWidth
        Dim fH As Single = vCBus.PaperInfo.iMaxHeight
        If fW <= 0 Or fH <= 0 Or rPage.Width <= 0 Or rPage.Height <= 0 Then Exit Sub

        ' Page units (1/100 inch) per canvas unit.
        Dim fZoom As Single = Math.Min(rPage.Width / fW, rPage.Height / fH)
        ' Example: rPage 1120 x 780 and paper 2240 x 1400 give fZoom = min(0.5, 0.557) = 0.5, a
        ' 2240 x 1400 bitmap, and a 1120 x 700 image at rPage's corner. Max keeps each side of the
        ' bitmap at least 1 pixel.
        Dim bmp As New Bitmap(Math.Max(CInt(fW * fZoom * DOTS_PER_UNIT), 1), Math.Max(CInt(fH * fZoom * DOTS_PER_UNIT), 1))
        Dim img As Image = bmp
        Dim GDI As jp.co.act.graphics.classGDI = Nothing
        ' The screen zoom and offset are saved so that Finally restores the on-screen view whether
        ' drawing succeeds or throws.
        Dim keepZoom As Single = vCBus.ZoomEtc
        Dim keepOffset As PointF = vCBus.OffsetP
        Try
            GDI = New jp.co.act.graphics.classGDI(img)
            GDI.setBrush(Color.White)
            vCBus.ZoomEtc = fZoom * DOTS_PER_UNIT
            ' drawCanbus_core puts the paper's corner at (OffsetP + margin) * ZoomEtc; the picture
            ' holds the paper alone.
            vCBus.OffsetP = New PointF(-vCBus.PaperInfo.iMarginLeft, -vCBus.PaperInfo.iMarginTop)
            ' Ownership passes to drawCanbus_core, which releases it. Clearing GDI means Finally
            ' frees it only if a failure happened before the handoff.
            Dim wGDI As jp.co.act.graphics.classGDI = GDI
            GDI = Nothing
            drawCanbus_core(vCBus, vCBus.DefNo, vCBus.Def, wGDI, False)
            e.Graphics.DrawImage(bmp, rPage.Left, rPage.Top, fW * fZoom, fH * fZoom)
        Catch ex As Exception
            ' Errors are only traced, so the page goes out without the picture.
            Trace.WriteLine("pd_PrintPage: " & ex.Message)
        Finally
            If Not IsNothing(GDI) Then GDI.freeGDI()
            ' The drawing flag and the canvas's zoom and offset are reset on every path.
            sDrawProc = False
            vCBus.ZoomEtc = keepZoom
            vCBus.OffsetP = keepOffset
            bmp.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Maps a printer paper to "A3", "A4", "A5", "B4" or "B5", and anything else to "". Both B4 and
    ''' B4JisRotated give "B4", and a custom paper named "B5 (JIS)" gives "B5".
    ''' </summary>
    Private Overloads Function getPaperSize(ByVal PS As System.Drawing.Printing.PaperSize) As String
        Dim RtnString As String = ""
        Select Case PS.Kind
            Case PaperKind.A4
                RtnString = "A4"
            Case PaperKind.A3
                RtnString = "A3"
            Case PaperKind.A5
                RtnString = "A5"
            Case PaperKind.B4
                RtnString = "B4"
            Case PaperKind.B4JisRotated
                RtnString = "B4"
            Case PaperKind.B5
                RtnString = "B5"
            Case PaperKind.Custom
                ' A printer reached through CUPS names its sizes but gives them no kind.
                Select Case PS.PaperName
                    Case "A3", "A4", "A5" : RtnString = PS.PaperName
                    Case "B4 (JIS)", "B5 (JIS)" : RtnString = PS.PaperName.Substring(0, 2)
                End Select
        End Select
        getPaperSize = RtnString
    End Function
    ''' <summary>
    ''' pRatio is added to the current Zoom, and the result is rounded to one decimal using
    ''' Math.Round's default round-half-to-even. Example: Zoom 1.0 plus 0.25 gives 125, then 12.5,
    ''' which rounds to 12, so the zoom becomes 1.2.
    ''' </summary>
    Private Sub setZoomAdd(ByVal pRatio As Single)
        Dim vZoom As Single
        Dim vCBus As Object = chkOpenCanbus()
        If IsNothing(vCBus) Then
            Exit Sub
        End If

        vZoom = (vCBus.Zoom + (pRatio)) * 100
        vZoom = Math.Round(vZoom / 10) / 10

        setZoom(vZoom, "")
    End Sub
    ''' <summary>
    ''' An empty pZoomText means a numeric zoom limited to 0.3–3; a request outside that range is
    ''' ignored silently, so steps past a limit do nothing. Non-empty text skips the check and is
    ''' shown instead of a percentage.
    ''' </summary>
    Public Sub setZoom(ByVal pRatio As Single, ByVal pZoomText As String)
        If pZoomText = "" Then
            If pRatio > 3 Or pRatio < 0.3 Then
                Exit Sub
            End If
        End If

        Dim vCbus As Object = chkOpenCanbus()
        If IsNothing(vCbus) Then
            Exit Sub
        End If

        ' Order: the new zoom is set, the current parts are reset for the canvas, the canvas is
        ' resized and repainted, and only then are the texts and menus updated.
        vCbus.Zoom = pRatio
        iniCurParts(vCbus)
        vCbus.setCanbusSize()
        vCbus.refresh()
        If pZoomText.Length > 0 Then
            vCbus.ZoomText = "ズーム：" & pZoomText
        Else
            ' Example: Zoom 1.2 shows "ズーム：120%".
            vCbus.ZoomText = "ズーム：" & Math.Round(vCbus.Zoom * 100) & "%"
        End If
        setStatusZoom(vCbus.ZoomText)

        setMenuSelItem(vCbus)
    End Sub
    Public Sub setStatusZoom(ByVal pText As String)
        ' The zoom text always goes to the first status bar panel.
        StatusBar.Panels(0).Text = pText
    End Sub
#End Region
End Class
