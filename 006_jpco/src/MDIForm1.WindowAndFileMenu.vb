' Routes the main window's toolbar keys, menu items, wizard choices and file drops into opening,
' creating, saving, printing and laying out canvas child windows, and saves the settings when the
' window closes. openCanbus is the central path. It settles the canvas type (1 drawing, 2 room
' plan, 3 map, detected from the file when negative), creates a MainCanbus child, seeds a paper
' definition for new documents and syncs the menus. It can then place a picture, loads the file
' and records an undo snapshot through PrcAndo "SAVE". The steps share module-level state such as
' the path variables, bCancelSW, DrawParts and X1..Y2.
Option Strict Off
Option Explicit On 

Imports jp.co.act.common

'メインフォーム

Partial Public Class MDIForm1
    Inherits SuperLinks

    '----------------------------------------
    '	変数定義
    '----------------------------------------


    '------------------------------------------------------------------------------
    '   団子方式のお仕事スマート起動
    '------------------------------------------------------------------------------
    Private Sub startSellatra()
        ' Both checks are made independently, so if both report true a new drawing canvas opens
        ' first and then the target file opens as a second canvas.
        If chkSellatraModeNew() = True Then
            Call openNewCanbus(1)
        End If
        If chkSellatraModeUpdate() = True Then
            Call openCanbus(getSellatraModeTargetFileName, 1, "")
        End If
    End Sub

    '----------------------------------------------------------------------
    ' 起動方法ウィザード
    '----------------------------------------------------------------------
    Private Function dspWizzard() As String

        ' The dialog is modal; sRc is read after it closes but before Dispose, because it is a
        ' field of the dialog object.
        Dim dlg As New WizzardNew

        dlg.ShowInTaskbar = False
        dlg.ShowDialog()

        Dim sRc As String = dlg.sRc
        dlg.Dispose()
        dlg = Nothing

        ' "NEW" and "PIC" both create an empty room-plan canvas, and the mode string tells
        ' openCanbus whether to place a picture; "OPEN" shows the room-plan file dialog. Any other
        ' result opens nothing but is still returned to the caller.
        Select Case sRc
            Case "NEW"
                Call openCanbus("", 2, sRc)
            Case "PIC"
                Call openCanbus("", 2, sRc)
            Case "OPEN"
                Call openCanbusAs(2)
        End Select

        Return sRc

    End Function


    '----------------------------------------
    '	[MDI main form]終了時のイベントハンドラ
    '----------------------------------------
    Sub MDIForm1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' With Resume Next, a failing step (disconnect, one ini write) is skipped and the
        ' remaining settings are still written; the skipped key just keeps its old value.
        On Error Resume Next

        DB.DisConnect()

        '' COMオブジェクト	
        Dim comIni As COM_INI
        ' The ini folder is resolved as a sibling "ini" directory one level above RootPath.
        comIni = New COM_INI(RootPath & "/../ini")

        Call comIni.setTextNode("PATH", "ZUMEN", ZumenPath)
        Call comIni.setTextNode("PATH", "ROOM", RoomPath)
        Call comIni.setTextNode("PATH", "MAP", MapPath)
        Call comIni.setTextNode("PATH", "MARK", MarkPath)
        Call comIni.setTextNode("PATH", "PARTS", PartsPath)
        Call comIni.setTextNode("PATH", "IMAGE", ImagePath)
        Call comIni.setTextNode("PATH", "DATABASE", DbPath)
        Call comIni.setTextNode("PATH", "ROOT", RootPath)

        Call comIni.setTextNode("SYS", "SETCOMP", CStr(sSetCompany))

        '短期間でIDを切り替えるのはまずいので専用の領域にセットする
        If LoginID <> "" Then
            On Error Resume Next
            ' CreateSubKey opens the key if it already exists. The key name ends with STARTMODE,
            ' so each start mode keeps its own stored login ID, and an empty LoginID never
            ' overwrites a stored one.
            Dim ev As Microsoft.Win32.RegistryKey = _
                Microsoft.Win32.Registry.CurrentUser.CreateSubKey(("Software\VB and VBA Program Settings\SpLinksV3.52\" & STARTMODE))

            ev.SetValue("LoginId", LoginID)
            ev.Close()
        End If

        ' 用紙定義の規準値

        Call comIni.setTextNode("SETTING", "ORIENT", [global].PaperInfo.bOrient)
        Call comIni.setTextNode("SETTING", "PAPERSIZE", [global].PaperInfo.sSizeZumen)
        Call comIni.setTextNode("SETTING", "ZOOM", sysZoom)
        Call comIni.setTextNode("SETTING", "GRID", [global].PaperInfo.bGridSW)

        ' 作図設定

        Call comIni.setTextNode("SETTING", "WIZZARD", bWizzard)
        Call comIni.setTextNode("SETTING", "PAPERINFO", bPaperInfo)

        Call comIni.setTextNode("SETTING", "KENX", CStr([global].PaperInfo.iMaxKenX))
        Call comIni.setTextNode("SETTING", "KENY", CStr([global].PaperInfo.iMaxKenY))
        Call comIni.setTextNode("SETTING", "GRIDCOUNTROOM", CStr([global].PaperInfo.iGridGroupCntRoom))

        Call comIni.setTextNode("MARGIN", "LEFT", CStr([global].PaperInfo.iMarginLeft))
        Call comIni.setTextNode("MARGIN", "TOP", CStr([global].PaperInfo.iMarginTop))
        Call comIni.setTextNode("MARGIN", "RIGHT", CStr([global].PaperInfo.iMarginRight))
        Call comIni.setTextNode("MARGIN", "BOTTOM", CStr([global].PaperInfo.iMarginBottom))

        ' 色設定
        Call comIni.setTextNode("COLOR", "BASE", CStr(ColorTranslator.ToWin32(baseScreenColor)))
        Dim i As Integer
        ' Sixteen palette entries are written as C0 to C15, so myColor must hold at least indices
        ' 0 to 15.
        For i = 0 To 15
            Call comIni.setTextNode("COLOR", "C" & CStr(i), CStr(myColor(i)))
        Next i

        ' 文字設定
        Call comIni.setTextNode("TEXT", "FONT", [global].font)
        Call comIni.setTextNode("TEXT", "FONTSIZE", CStr(fontSize))
        Call comIni.setTextNode("TEXT", "FONTCOLOR", CStr(fontColor))
        Call comIni.setTextNode("TEXT", "HPOS", CStr(textHpos))
        Call comIni.setTextNode("TEXT", "VPOS", CStr(textVpos))
        Call comIni.setTextNode("SYS", "GRIDROOMDIST", CStr(iniRoomDist))

        ' envRoom is looked up by its Japanese room-category keys and written under numbered keys
        ' ROOM1 to ROOM6. A missing key raises an error that Resume Next skips, leaving that ini
        ' entry unchanged.
        Call comIni.setTextNode("ENV", "ROOM1", envRoom.Item("和室"))
        Call comIni.setTextNode("ENV", "ROOM2", envRoom.Item("洋室"))
        Call comIni.setTextNode("ENV", "ROOM3", envRoom.Item("水廻り"))
        Call comIni.setTextNode("ENV", "ROOM4", envRoom.Item("ＬＤＫ"))
        Call comIni.setTextNode("ENV", "ROOM5", envRoom.Item("収納"))
        Call comIni.setTextNode("ENV", "ROOM6", envRoom.Item("その他"))
        Call comIni.setTextNode("ENV", "ROOMFONT", fontRoom)
        Call comIni.setTextNode("SETTING", "ROOMMAXFONTSIZE", CStr(roomMaxFontsize))
        Call comIni.setTextNode("SETTING", "ROOMPRESIZE", CStr(roomPresize))
        Call comIni.setTextNode("CSV", "INDEFNAME", csvInputName)
        Call comIni.setTextNode("CSV", "OUTDEFNAME", csvOutputName)


        ' ダイアログのグリッド表示内容

        If bKeepRatio Then
            Call comIni.setTextNode("UNDERPIC", "KEEPRATIO", "true")
        Else
            Call comIni.setTextNode("UNDERPIC", "KEEPRATIO", "false")
        End If

        Call comIni.setTextNode("ENV", "SETGRID", CStr(DispDialogGrid))
        Call comIni.setTextNode("ENV", "COMPANY", CStr(DispDialogCompany))

        Call comIni.setTextNode("IMG", "IMAGETYPE", ImageType)
        Call comIni.setTextNode("IMG", "IMAGESIZEX", CStr(ImageSizeX))
        Call comIni.setTextNode("IMG", "IMAGESIZEY", CStr(ImageSizeY))
        Call comIni.setTextNode("IMG", "IMAGESIZEC", CStr(ImageSizeC))
        Call comIni.setTextNode("IMG", "IMAGESIZEN", ImageSizeN)
        Call comIni.setTextNode("IMG", "IMAGESELCAPA", CStr(ImageSelCapa))
        Call comIni.setTextNode("IMG", "IMAGETRIM", CStr(ImageTrim))
        comIni = Nothing

        On Error Resume Next
        '作業ファイル(Temp\*.tmp)削除 2015/01/05
        Kill(RootPath & "\Temp\*.tmp")

    End Sub

    '----------------------------------------
    '	[MDI main form]リサイズイベントハンドラ
    '----------------------------------------
    Private Sub MDIForm1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call resizeMain()
    End Sub

    '----------------------------------------
    '	[MDI main form]ドラッグDROPイベントハンドラ
    '----------------------------------------

    Private Sub MDIForm1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        'Effect プロパティに値を指定し、ドラッグ時のマウスアイコンを変更できる
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub MDIForm1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        Dim aryFile As Object
        ' FileDrop data is an array of paths; only the first dropped file is opened and the rest
        ' are ignored. Type -1 makes openCanbus detect the canvas type from the file itself.
        aryFile = e.Data.GetData(DataFormats.FileDrop)
        Dim FileNim As String
        FileNim = aryFile(0)
        Call openCanbus(FileNim, -1, "")
    End Sub


    '----------------------------------------
    '	コントロールバー制御
    '----------------------------------------
    Private Sub selToolBarMain(ByVal pKbn As String)

        ' Maps toolbar key strings to actions; an unknown key does nothing. A new drawing goes
        ' through the template dialog in openNewCanbus, while new room plans (2) and maps (3) open
        ' a blank canvas directly.
        Select Case pKbn
            Case "newOpenZumen"
                Call openNewCanbus(1)
            Case "newOpenRoom"
                Call openCanbus("", 2, "")

            Case "newOpenMap"
                Call openCanbus("", 3, "")

            Case "openZumen"
                Call openCanbusAs(1)

            Case "openRoom"
                Call openCanbusAs(2)

            Case "openMap"
                Call openCanbusAs(3)

            Case "saveFile"
                Call saveCanbusAs(False)

            Case "saveImage"
                Call openDialog("Image")

            Case "previewZumen"
                Call PrintCanbus(True)

            Case "printZumen"
                Call PrintCanbus(False)

            Case "zoomUp"
                ' Each zoom click adds or subtracts 0.1 through setZoomAdd.
                Call setZoomAdd(10 / 100)

            Case "zoomDown"
                Call setZoomAdd(-10 / 100)

            Case "mentDbBaibai"
                Call openDialog("DbBai")

            Case "mentDbChintai"
                Call openDialog("DbChin")

            Case "copyParts"
                Call editCopy()

            Case "cutParts"
                Call editCut()

            Case "pasteParts"
                Call editPaste()

            Case "undo"
                ' Undo and redo need an open canvas; when chkOpenCanbus gives Nothing the command
                ' is dropped before PrcAndo runs.
                Dim w As Object
                w = chkOpenCanbus()
                If IsNothing(w) Then Exit Sub
                Call PrcAndo(Me, w, "UNDO")

            Case "redo"
                Dim w As Object
                w = chkOpenCanbus()
                If IsNothing(w) Then Exit Sub
                Call PrcAndo(Me, w, "REDO")


        End Select

    End Sub

    '----------------------------------------
    '	メニューバー制御 ファイル

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' Save and Save As share saveCanbusAs and differ only in the Boolean flag passed.
        Call saveCanbusAs(False)
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Call saveCanbusAs(True)
    End Sub


    Private Sub mnuSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveImage.Click
        Call openDialog("Image")
    End Sub


    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Call Me.Close()
    End Sub


    '----------------------------------------
    '	メニューバー制御 表示
    '----------------------------------------
    Private Sub mnuH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuH.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub mnuV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuV.Click
        Me.LayoutMdi(MdiLayout.TileVertical)

    End Sub

    Private Sub mnuD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuD.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub


    '----------------------------------------
    '	メニューバー制御 印刷
    '----------------------------------------
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Call PrintCanbus(False)
    End Sub

    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        Call PrintCanbus(True)
    End Sub


    '----------------------------------------
    '	メニューバー制御 環境設定
    '----------------------------------------
    Private Sub mnuWizzard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWizzard.Click
        ' The checkmark is cleared before the wizard runs, so this item never stays checked.
        mnuWizzard.Checked = False
        dspWizzard()

    End Sub


    Private Sub mnuToolbarMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolbarMain.Click

        ' Each toolbar toggle flips its menu checkmark, mirrors it onto the toolbar's visibility,
        ' then calls resizeMain so the layout accounts for the toolbar's new visibility.
        mnuToolbarMain.Checked = Not mnuToolbarMain.Checked
        toolBarMain.Visible = mnuToolbarMain.Checked
        Call resizeMain()


    End Sub

    '	コントロールバー制御

    Private Sub mnuToolbarCanbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolbarCanbus.Click

        mnuToolbarCanbus.Checked = Not mnuToolbarCanbus.Checked
        ToolBar1.Visible = mnuToolbarCanbus.Checked
        Call resizeMain()

    End Sub

    Private Sub mnuToolbarFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolbarFormat.Click

        mnuToolbarFormat.Checked = Not mnuToolbarFormat.Checked
        ToolBar3.Visible = mnuToolbarFormat.Checked
        Call resizeMain()

    End Sub


    '----------------------------------------
    '	メニューバー制御 グリッド
    '----------------------------------------
    Private Sub mnuGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGrid.Click
        Dim cObject As Object
        cObject = chkOpenCanbus()
        If IsNothing(cObject) Then Exit Sub

        ' Here the checkmark flips only when a canvas is open; the new state goes into the canvas
        ' paper info and refresh redraws it.
        mnuGrid.Checked = Not mnuGrid.Checked
        Call cObject.setPaperInfoGridSW(mnuGrid.Checked)

        Call cObject.refresh()
    End Sub

    Private Sub mnuOnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnGrid.Click
        Dim cObject As MainCanbus
        ' Unlike mnuGrid, the checkmark and chkGrid flip even with no canvas open, and openCanbus
        ' later copies chkGrid back into this menu for room plans.
        mnuOnGrid.Checked = Not mnuOnGrid.Checked
        chkGrid.Checked = mnuOnGrid.Checked
        cObject = CType(chkOpenCanbus(), MainCanbus)
        If IsNothing(cObject) Then
            Exit Sub
        End If

        cObject.bGridSW = mnuOnGrid.Checked
    End Sub

    '----------------------------------------
    '	メニューバー制御 マージン
    '----------------------------------------
    Private Sub mnuMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMargin.Click
        Call openDialog("Paper")
    End Sub

    '----------------------------------------
    '	メニューバー制御 閉じる
    '----------------------------------------
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' Closes whichever form chkOpenCanbus returns; nothing happens when it gives Nothing.
        Dim cObject As System.Windows.Forms.Form
        cObject = CType(chkOpenCanbus(), System.Windows.Forms.Form)
        If IsNothing(cObject) Then Exit Sub
        Call cObject.Close()
    End Sub


    'キャンバス操作関連


    Private Sub openCanbusAs(ByVal pType As Short)
        ' The type picks the dialog title, start folder and filter; any type other than 1 to 3
        ' falls to parts files. The same type is passed on to openCanbus.
        Dim objDlgOpen As OpenFileDialog
        objDlgOpen = New System.Windows.Forms.OpenFileDialog()

        Select Case pType
            Case 1
                objDlgOpen.Title = "開く流通図面ファイルを選択してください"
                objDlgOpen.InitialDirectory = ZumenPath
                objDlgOpen.Filter = "流通図面ファイル(*.zmn;*.tpl)|*.zmn;*.tpl"
            Case 2
                objDlgOpen.Title = "開く間取図ファイルを選択してください"
                objDlgOpen.InitialDirectory = RoomPath
                objDlgOpen.Filter = "間取図ファイル(*.rom)|*.rom"
            Case 3
                objDlgOpen.Title = "開く案内図ファイルを選択してください"
                objDlgOpen.InitialDirectory = MapPath
                objDlgOpen.Filter = "案内図ファイル(*.map)|*.map"
            Case Else
                objDlgOpen.Title = "開くファイルを選択してください"
                objDlgOpen.InitialDirectory = PartsPath
                objDlgOpen.Filter = "部品ファイル(*.prt)|*.prt"
        End Select


        objDlgOpen.FileName = ""
        objDlgOpen.FilterIndex = 1
        ' RestoreDirectory resets the process's current directory after the dialog, so browsing
        ' does not change relative paths elsewhere.
        objDlgOpen.RestoreDirectory = True
        objDlgOpen.CheckFileExists = True
        objDlgOpen.CheckPathExists = True


        ' Cancelling opens nothing; the dialog is disposed in both cases.
        If objDlgOpen.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call openCanbus(objDlgOpen.FileName, pType, "")

        End If

        objDlgOpen.Dispose()
    End Sub

    Overloads Sub openNewCanbus(ByVal pType As Short)
        Dim dlg As System.Windows.Forms.Form

        ' In Sellatra mode the user is prompted and the CSV is read before the template dialog is
        ' shown; setCsvdata applies its data to the new canvas afterward.
        If chkSellatraMode() Then
            MsgBox("図面の雛型を選択してください", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
            Dim w As Object = InPutSellatraCsv(getSellatraModeCsvFileName())
            dlg = New dlgSellatraOpen(Me, pType)
        Else
            dlg = New dlgOpen(Me, pType)
        End If
        dlg.ShowInTaskbar = False
        dlg.ShowDialog(Me)

        ' When bCancelSW is set after the dialog closes, no canvas setup is done.
        If bCancelSW Then
            Exit Sub
        End If

        Dim cObject As MainCanbus
        cObject = CType(chkOpenCanbus(), MainCanbus)
        If IsNothing(cObject) Then Exit Sub
        ' Resets the current-parts array to a single element before the canvas is refreshed.
        ReDim cObject.G_CurParts(0)
        If chkSellatraMode() Then setCsvdata(cObject)
        cObject.Refresh()
    End Sub


    Overloads Sub openCanbus(ByVal pFileName As String, ByVal pType As Short, ByVal pMode As String)
        Dim cObject As MainCanbus
        Try
            ' FormSub is closed before opening, and any exception is swallowed so a missing or
            ' already closed FormSub cannot block the open.
            Call FormSub.Close()  '応答停止のため追加
        Catch ex As Exception
        End Try

        ' オープン対象ファイルの自動認識
        If pType < 0 Then
            pType = chkCanbusType(pFileName)
        End If


        If pType < 0 Then
            MsgBox("対象ファイルではありません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "SUPERLinks Ver3.52")
            Exit Sub
        End If

        ToolBar3.Visible = mnuToolbarFormat.Checked

        ' When openChild returns False no further canvas can be added and the method stops before
        ' touching any canvas.
        If openChild(Me, New MainCanbus(Me, pType)) = False Then
            MsgBox("これ以上開けません")
            Exit Sub
        End If

        ' The child just added is fetched back by its ID so the rest of the method works on the
        ' new canvas.
        cObject = CType(getChildObject(getChildId()), MainCanbus)

        ' An empty file name means a new document. A new room plan asks for grid span and distance
        ' only when DispDialogGrid is on; otherwise the ini defaults are applied directly.
        If Not (pFileName.Length > 0) Then  ' 新規作成の場合
            If pType = 2 Then
                If DispDialogGrid Then
                    Dim dlgGrid As setGrid = New setGrid()
                    dlgGrid.setSpan([global].PaperInfo.iGridGroupCntRoom)
                    dlgGrid.setDist(iniRoomDist)
                    dlgGrid.ShowInTaskbar = False
                    dlgGrid.ShowDialog()
                    cObject.setRoomSpan(dlgGrid.getSpan())
                    cObject.setRoomDist(dlgGrid.getDist())
                    dlgGrid.Dispose()
                Else
                    cObject.setRoomSpan([global].PaperInfo.iGridGroupCntRoom)
                    cObject.setRoomDist(iniRoomDist)
                End If
            End If

            If pType = 1 Or pType = 2 Or pType = 3 Then
                ' Def holds 61 rows per definition column; column 0 becomes the paper definition "
                ' SZ". Rows 1 to 6 are size, orientation and margins in top, left, right, bottom
                ' order. Rows 10 and 11 are later read back into mnuDspName and mnuDspScale.
                ReDim Preserve cObject.Def(60, 1)
                ReDim Preserve cObject.DefNo(1)
                cObject.DefNo(0) = 0
                cObject.Def(0, 0) = Space(2) & "SZ"
                cObject.Def(1, 0) = [global].PaperInfo.sSizeZumen
                cObject.Def(2, 0) = [global].PaperInfo.bOrient
                cObject.Def(3, 0) = [global].PaperInfo.iMarginTop
                cObject.Def(4, 0) = [global].PaperInfo.iMarginLeft
                cObject.Def(5, 0) = [global].PaperInfo.iMarginRight
                cObject.Def(6, 0) = [global].PaperInfo.iMarginBottom
                cObject.Def(10, 0) = True
                cObject.Def(11, 0) = True
            End If
        End If

        Select Case pType
            Case 2
                ' Room plans show the span buttons and the distance list and get the default wall
                ' width; the grid checkmark follows chkGrid.
                Call setSpanBtn(btn, cObject.getRoomSpan())
                ' An opened plan keeps no distance of its own; it has the default one.
                If cObject.getRoomDist() = 0 Then cObject.setRoomDist(iniRoomDist)
                selLenList.Text = cObject.getRoomDist()
                boxGrid.Visible = True
                cObject.iWallWidth = WALL_WIDTH
                mnuOnGrid.Checked = chkGrid.Checked
            Case 3 '案内図は必ずグリッド

                ' iMapWidth is set through the class name, so it is shared by every MainCanbus,
                ' not only this one.
                MainCanbus.iMapWidth = MAP_WIDTH
                mnuOnGrid.Checked = True
            Case Else
                mnuOnGrid.Checked = True
        End Select


        ' Whatever the grid checkmark ended as for this type becomes the canvas's own grid switch.
        cObject.bGridSW = mnuOnGrid.Checked

        Call setMenuItem()

        mnuH.Enabled = True
        mnuV.Enabled = True
        mnuD.Enabled = True


        mnuDspName.Checked = True
        mnuDspScale.Checked = True

        ' 写真が選択されていれば追加する
        ' 規定のサイズで中央配置(キャンバスにLOCは置けないので・・・)
        If pMode = "PIC" Then
            ' An empty name from getPictureInfo means no picture was chosen and nothing is placed.
            ' G_CurParts(0) is set to UBound(Def, 2), the last definition column, as the slot for
            ' the new part.
            sFilename = getPictureInfo("UP")
            If sFilename.Length > 0 Then
                cObject.G_CurParts = New Object(1) {}
                cObject.G_CurParts(0) = UBound(cObject.Def, 2)

                Dim objImg As System.Drawing.Image
                objImg = Bitmap.FromFile(sFilename)
                ' The shared X1..Y2 rectangle starts at 72,72 and takes the image's pixel size,
                ' e.g. an 800x600 image gives X2 = 872 and Y2 = 672.
                X1 = 72 : Y1 = 72
                X2 = X1 + objImg.Width
                Y2 = Y1 + objImg.Height


                ' The bitmap is opened only to read its size; disposing it releases the lock on
                ' the file.
                objImg.Dispose()

                DrawParts = "UP"
                ' DrawParts "UP" tells the ADD step what kind of part to create; the snapshot that
                ' follows makes the placed picture part of the recorded state.
                Call setCanbusInfo(cObject, "ADD", mnuOnGrid.Checked)

                Call PrcAndo(Me, cObject, "SAVE")

                DrawParts = "" 'UPが残らないように
            End If
        End If


        ' Centres the view: with a canvas 1000 wide, zoom 1.5 and a parent 900 wide, the
        ' horizontal position is (1500 - 900) / 2 = 300.
        cObject.AutoScrollPosition = New Point((cObject.getCanbusWidth() * cObject.Zoom - getParentWidth()) / 2, (cObject.getCanbusHeight() * cObject.Zoom - getParentHeight()) / 2)

        If Not (pFileName.Length > 0) Then  'バックアップ図面を初期図面として記録する
            ' New documents stop here after the initial snapshot; file loading and the per-type
            ' menu sync below run only for existing files.
            Call PrcAndo(Me, cObject, "SAVE")
            Exit Sub
        End If

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        ' "TNP" mode loads through openCanbusTnp; any other mode uses the openCanbus overload that
        ' takes a canvas and a file name.
        If pMode = "TNP" Then
            Call openCanbusTnp(CType(getChildObject(getChildId()), MainCanbus), pFileName)

        Else

            Call openCanbus(CType(getChildObject(getChildId()), MainCanbus), pFileName)

        End If


        Select Case pType
            Case 1 '団子方式の図面を開いたとき
                If chkSellatraMode() Then
                    Call InPutSellatraCsv(getSellatraModeCsvFileName())
                    If getSellatraModeCsvFileName.Length > 0 Then setCsvdata(cObject)
                End If
                ' NVL defaults each display checkmark to True when the loaded definition leaves
                ' rows 10 or 11 empty.
                mnuDspName.Checked = NVL(cObject.Def(10, 0), True)
                mnuDspScale.Checked = NVL(cObject.Def(11, 0), True)
            Case 2
                mnuDspName.Checked = NVL(cObject.Def(10, 0), True)
                mnuDspScale.Checked = NVL(cObject.Def(11, 0), True)

                ' Wall widths 10, 15 and 20 check items W1 to W3; any other value checks W0, so
                ' exactly one item ends checked.
                Select Case WALL_WIDTH
                    Case 10
                        mnuWallW0.Checked = False
                        mnuWallW1.Checked = True
                        mnuWallW2.Checked = False
                        mnuWallW3.Checked = False
                    Case 15
                        mnuWallW0.Checked = False
                        mnuWallW1.Checked = False
                        mnuWallW2.Checked = True
                        mnuWallW3.Checked = False
                    Case 20
                        mnuWallW0.Checked = False
                        mnuWallW1.Checked = False
                        mnuWallW2.Checked = False
                        mnuWallW3.Checked = True
                    Case Else
                        mnuWallW0.Checked = True
                        mnuWallW1.Checked = False
                        mnuWallW2.Checked = False
                        mnuWallW3.Checked = False
                End Select
            Case 3
                Call setMapWidth(Me, MAP_WIDTH)
            Case 4
                ' Type 4 rewrites the loaded definitions, skipping the last column and empty
                ' entries. Right-side types XY, TG and JS have row 33 zeroed. An HD whose left
                ' type is not XY gets a "ZG" prefix before characters 2 to 3 of its code. Every
                ' non-HD gets two spaces instead, so "ABCD" becomes "  CD".
                Dim i As Integer
                Dim sDefType As String
                For i = 0 To UBound(cObject.Def, 2) - 1
                    If Not (IsNothing(cObject.Def(0, i))) Then
                        sDefType = getDefType("R", cObject.Def, i)
                        If sDefType = "XY" Or sDefType = "TG" Or sDefType = "JS" Then
                            cObject.Def(33, i) = 0
                        End If
                        If sDefType = "HD" Then
                            If getDefType("L", cObject.Def, i) <> "XY" Then
                                cObject.Def(0, i) = "ZG" & CStr(NVL(cObject.Def(0, i), Space(4))).Substring(2, 2)
                            End If
                        Else
                            cObject.Def(0, i) = Space(2) & CStr(NVL(cObject.Def(0, i), Space(4))).Substring(2, 2)
                        End If
                    End If
                Next
                cObject._fileName = ""
        End Select

        ' The state after loading is recorded as the first undo snapshot for the opened file.
        Call PrcAndo(Me, cObject, "SAVE")

        Me.Cursor = Windows.Forms.Cursors.Default


    End Sub

End Class
