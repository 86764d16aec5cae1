' Routes the main window's toolbar and menu clicks to actions on the active canvas, which
' chkOpenCanbus returns, or Nothing when no canvas is open. Most drawing tools only arm shared
' state: DrawSW is set True, DrawParts gets a two-letter tool code, sFilename carries any file the
' tool will place, and setCursorAll swaps the cursor, so the placement itself happens on a later
' click or drag on the canvas. Edits applied at once (rotation, wall position, silhouette
' underlay) refresh the canvas, and several record an undo step through PrcAndo with "SAVE".
' Dialog forms are shown modally and disposed right after, and any result is read from the form
' before Dispose.
Imports jp.co.taltalin.ADO
Imports jp.co.act.graphics
Imports jp.co.act.common
Imports classMentForm.frmMent

Partial Public Class MDIForm1
    Inherits SuperLinks
    '

#Region " ColorLine Function "

    '=== 20070713 === Add - S
    Private Sub colorLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorLine.Click
        DialogColor("L")
    End Sub
    '=== 20070713 === Add - E
#End Region
#Region " Penset Function "
    'ペンの設定
    Private Sub Line_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line.Click
        openDialog("Line")
    End Sub
#End Region
#Region " GroupOn, GroupOff Function "
    'グルーピング
    Private Sub groupOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupOn.Click
        ' The active canvas is passed straight through, Nothing included; True groups the
        ' selection and False ungroups it.
        setGroup(chkOpenCanbus, True)
    End Sub
    '解除
    Private Sub groupOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupOff.Click
        setGroup(chkOpenCanbus, False)
    End Sub
#End Region
#Region " PosFront, PosFront Function "

    '最前面移動
    Private Sub front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles front.Click
        setPos(1)        '最前面
    End Sub

    '最背面移動
    Private Sub back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back.Click
        setPos(-1)        '最後面
    End Sub
#End Region
#Region " Rotate Function "

    '時計回りに９０度回転
    Private Sub Rotate90r_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rotate90r.Click
        ' setRotatePoints receives the canvas even when it is Nothing; only the refresh is guarded
        ' here. "ROT_270" gives the counter-clockwise quarter turn as three clockwise quarters.
        Dim oBj As Object = chkOpenCanbus()
        setRotatePoints(oBj, "ROT_90")
        If Not IsNothing(oBj) Then oBj.refresh()
    End Sub

    '反時計回りに９０度回転
    Private Sub Rotate90l_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rotate90l.Click
        Dim oBj As Object = chkOpenCanbus()
        setRotatePoints(oBj, "ROT_270")
        If Not IsNothing(oBj) Then oBj.refresh()
    End Sub

    '１８０度回転
    Private Sub Rotate180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rotate180.Click
        Dim oBj As Object = chkOpenCanbus()
        setRotatePoints(oBj, "ROT_180")
        If Not IsNothing(oBj) Then oBj.refresh()
    End Sub

    '上下回転
    Private Sub RotateV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotateV.Click
        Dim oBj As Object = chkOpenCanbus()
        ' "REV_V" and "REV_H" mirror the selection rather than rotate it, and go through
        ' setReversePoints instead of setRotatePoints.
        setReversePoints(oBj, "REV_V")
        If Not IsNothing(oBj) Then oBj.refresh()
    End Sub

    '左右回転
    Private Sub RotateH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotateH.Click
        Dim oBj As Object = chkOpenCanbus()
        setReversePoints(oBj, "REV_H")
        If Not IsNothing(oBj) Then oBj.refresh()
    End Sub

    Private Sub rotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rotate.Click
        ' Free rotation gets the main form as well as the canvas, and unlike the fixed turns
        ' above, this handler does not refresh the canvas itself.
        setRotateFreePoints(Me, chkOpenCanbus)
    End Sub
#End Region
#Region " Round Function "
    'なめらか
    Private Sub Round_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Round.Click
        openDialog("Round")
    End Sub
#End Region
    'キャンバスグリッド
    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#Region " setEnvAll Function "
    Private Sub mnuEnv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnv.Click
        ' setEnv gets Me so it can work on the main form. A form shown with ShowDialog is not
        ' disposed when it closes, so Dispose follows.
        Dim set_form As setEnv = New setEnv(Me)
        With set_form
            .ShowInTaskbar = False
            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region
#Region " zoom Function "
    'ズームアップ
    Private Sub zoomUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoomUp.Click
        ' The late-bound sender.name makes the control's designer Name (such as "zoomUp" or
        ' "undo") the command key for selToolBarMain, so renaming one of these controls changes
        ' the command it sends.
        selToolBarMain(sender.name)
    End Sub
    'ズームダウン
    Private Sub zoomDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoomDown.Click
        selToolBarMain(sender.name)
    End Sub
#End Region
#Region " Undo, Redo, Parts EditFunction "
    '元に戻す機能
    Private Sub undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles undo.Click
        selToolBarMain(sender.name)
    End Sub
    'やり直し機能
    Private Sub redo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles redo.Click
        selToolBarMain(sender.name)
    End Sub
    'コピー
    Private Sub copyParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copyParts.Click
        selToolBarMain(sender.name)
    End Sub
    '切り取り
    Private Sub cutParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cutParts.Click
        selToolBarMain(sender.name)
    End Sub
    '貼り付け
    Private Sub pasteParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pasteParts.Click
        selToolBarMain(sender.name)
    End Sub
#End Region
#Region "図面の縮小率１" 'span1_Click
    'チェックをつける
    Private Sub span1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span1.Click
        ' The argument is the menu position, not the ratio itself: span1 to span6 pass 1 to 6, and
        ' span10 passes 7.
        prcSelGrid(1)
    End Sub
    Private Sub span2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span2.Click
        prcSelGrid(2)
    End Sub
    Private Sub span3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span3.Click
        prcSelGrid(3)
    End Sub
    Private Sub span4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span4.Click
        prcSelGrid(4)
    End Sub
    Private Sub span5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span5.Click
        prcSelGrid(5)
    End Sub
    Private Sub span6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span6.Click
        prcSelGrid(6)
    End Sub
    Private Sub span10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles span10.Click
        prcSelGrid(7)
    End Sub

    'グリッド表示の切替
    Private Sub chkGrid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGrid.CheckedChanged
        ' Keeps the menu check mark in step with the toolbar grid checkbox.
        mnuOnGrid.Checked = chkGrid.Checked
    End Sub

    ' メニューをクリック
    Public Sub prcSelGrid(ByVal pId As Integer)
        ' The menu mark is set even with no canvas open. getSpanBtn then reads the ratio back from
        ' the same btn, which is why it must come after setSpanBtn.
        setSpanBtn(btn, pId)    'メニューに縮小率をチェック
        Dim MDIChild As MainCanbus = chkOpenCanbus()
        If Not IsNothing(MDIChild) Then
            MDIChild.setRoomSpan(getSpanBtn(btn))
            ' chkOpenCanbus is called again here rather than reusing MDIChild; both name the
            ' active canvas.
            chkOpenCanbus.refresh()
        End If
    End Sub
#End Region
#Region "縮小率コンボボックス"
    'コンボボックスの選択を行末
    Private Sub selLenList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selLenList.SelectedIndexChanged
        ' Moving focus to chkGrid makes the combo lose focus, which raises selLenList_LostFocus
        ' and applies the value, so a pick from the list takes effect at once.
        chkGrid.Focus()
    End Sub

    Private Sub selLenList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles selLenList.LostFocus

        Dim mdiChild As MainCanbus = CType(chkOpenCanbus, MainCanbus)
        ' With no canvas open the typed text is left as it is and nothing is applied.
        If IsNothing(mdiChild) Then Return

        ' Text that is not numeric is replaced by the canvas's current distance and is not
        ' applied.
        If Not IsNumeric(selLenList.Text) Then
            If Not IsNothing(mdiChild) Then
                selLenList.Text = mdiChild.getRoomDist
            Else
                selLenList.Text = CStr(iniRoomDist)
            End If
            Return
        End If
        ' The value is clamped to 500..1500: "300" becomes 500, "2000" becomes 1500, and "800" is
        ' kept. CInt rounds a decimal such as "800.6" to 801.
        Dim iParts As Integer = CInt(NVL(selLenList.Text, 0))
        If iParts < 500 Then iParts = 500
        If iParts > 1500 Then iParts = 1500
        mdiChild.setRoomDist(iParts)
    End Sub
#End Region
#Region " ColorOff Function "

    'カラーオフ
    Private Sub ColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorOff.Click
        ' With no canvas open, the menu check and bColor stay unchanged.
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If

        ' The menu check holds the state: each click flips it, and bColor copies the new value
        ' before the canvas redraws.
        mnuColorOff.Checked = Not mnuColorOff.Checked
        bColor = mnuColorOff.Checked
        oBj.refresh()
    End Sub
#End Region
#Region "下地（間取図）を挿入する" 'InsSitae_Click
    'メニューをクリック
    Private Sub InsSitae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsSitae.Click
        ' 下地イメージの取得をする
        setUnderPic()
    End Sub

    ''' <summary>
    ''' Inserts an underlay (下絵) on the active canvas. selUnderPic asks which kind: a picture file,
    ''' chosen with getPictureInfo("UP") and then placed by a click or a drag on the canvas
    ''' (setUnderPic(canvas, True) arms the "UP" tool), or the silhouette of the plan shown, which
    ''' is drawn pale into a picture under Temp and inserted at once over the plan's own area. A
    ''' canvas shows one underlay, so an existing one is removed first.
    ''' </summary>
    Public Overloads Sub setUnderPic()
        Dim objCbus As MainCanbus = CType(chkOpenCanbus(), MainCanbus)
        If IsNothing(objCbus) Then Exit Sub

        Dim frm As New selUnderPic(objCbus)
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        Dim iKind As Integer = frm.getKindPic()
        frm.Dispose()
        ' Only kind 1 (picture file) and kind 2 (silhouette) go on; any other result, such as
        ' closing the dialog, ends here with the canvas untouched.
        If iKind <> 1 And iKind <> 2 Then Exit Sub

        Dim sFile As String = ""
        If iKind = 1 Then
            sFile = getPictureInfo("UP")
            ' The file is chosen before the old underlay is removed, so cancelling the file dialog
            ' keeps the existing underlay.
            If sFile.Length = 0 Then Exit Sub
        End If

        If objCbus.bUnderSW Then
            setUnderPic(objCbus, False)
        End If

        If iKind = 1 Then
            sFilename = sFile
            ' Exit here because the picture is placed by the user's next click or drag on the
            ' canvas. Only kind 2 goes on to the silhouette steps below.
            setUnderPic(objCbus, True)
            setCursorAll(drawCursor)
            Exit Sub
        End If

        ' The silhouette: every part of the canvas, drawn pale, over the area the parts cover.
        Dim wArea() As PointF = getDefArea(objCbus.Def, False, objCbus.getCanbusWidth, objCbus.getCanbusHeight)
        ' With no part to cover, getDefArea's box stays inverted and the width negative.
        Dim wWidth As Single = wArea(1).X - wArea(0).X
        Dim wHeight As Single = wArea(1).Y - wArea(0).Y
        ' A second-dimension bound of 0 or less on Def is taken as no parts. Either that or a zero
        ' or negative width or height stops with a message.
        If UBound(objCbus.Def, 2) <= 0 Or wWidth <= 0 Or wHeight <= 0 Then
            MsgBox("シルエットにする部品がありません。", MsgBoxStyle.Exclamation, "下絵の挿入")
            Exit Sub
        End If
        ' An empty path means saveSilhouette has already shown its error, so nothing is inserted.
        sFile = saveSilhouette(objCbus, wArea(0), wWidth, wHeight)
        If sFile.Length = 0 Then Exit Sub

        sFilename = sFile
        ' The area's corners are turned from canvas units into screen positions at the current
        ' zoom. X1..Y2 and DrawParts are set just before setCanbusInfo because it is handed no
        ' rectangle of its own.
        X1 = getScrPosFromDef_X(objCbus, objCbus.Zoom, wArea(0).X)
        Y1 = getScrPosFromDef_Y(objCbus, objCbus.Zoom, wArea(0).Y)
        X2 = getScrPosFromDef_X(objCbus, objCbus.Zoom, wArea(1).X)
        Y2 = getScrPosFromDef_Y(objCbus, objCbus.Zoom, wArea(1).Y)
        DrawParts = "UP"
        Dim wRet As String = setCanbusInfo(objCbus, "ADD", False)
        ' DrawParts is cleared right after the add, so the "UP" code does not stay armed as a
        ' tool.
        DrawParts = ""
        ' A non-empty result from setCanbusInfo is an error text; it is shown and no undo step is
        ' saved.
        If wRet <> "" Then
            MsgBox(wRet, MsgBoxStyle.Exclamation, "下絵の挿入")
            Exit Sub
        End If
        ' The undo step is saved only after a successful add, then the canvas redraws with the new
        ' underlay.
        PrcAndo(Me, objCbus, "SAVE")
        objCbus.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the parts of pObj off screen at zoom 1, pArea's corner at the picture's origin, and
    ''' saves them as a pale PNG under Temp (alpha 0.3 over white). Returns the file's path, or ""
    ''' when it could not be written.
    ''' </summary>
    Private Function saveSilhouette(ByVal pObj As MainCanbus, ByVal pArea As PointF, ByVal pWidth As Single, ByVal pHeight As Single) As String
        Dim sPath As String = IO.Path.Combine(RootPath, "Temp")
        ' The name carries a timestamp to the second, so each insert writes its own file under
        ' Temp.
        Dim sFile As String = IO.Path.Combine(sPath, "_underpic" & Format(Now, "yyyyMMddHHmmss") & ".png")
        ' One pixel is added past the rounded-up size so parts touching the far edge still fit: a
        ' width of 120.4 gives 121 + 1 = 122 pixels.
        Dim bmp As New Bitmap(CInt(Math.Ceiling(pWidth)) + 1, CInt(Math.Ceiling(pHeight)) + 1)
        Dim img As Image = bmp
        Dim pale As Bitmap = Nothing
        Dim GDI As classGDI = Nothing
        ' Zoom and offset belong to the live canvas; they are saved here and restored in Finally,
        ' so the canvas view is the same afterwards even when drawing fails.
        Dim keepZoom As Single = pObj.ZoomEtc
        Dim keepOffset As PointF = pObj.OffsetP
        Try
            GDI = New classGDI(img)
            GDI.setBrush(Color.White)
            pObj.ZoomEtc = 1
            ' drawCanbus_core puts canvas point p at (OffsetP + margin + p) * ZoomEtc.
            pObj.OffsetP = New PointF(-pArea.X - pObj.PaperInfo.iMarginLeft, -pArea.Y - pObj.PaperInfo.iMarginTop)
            ' GDI is cleared before drawing starts, so Finally frees it only when a failure comes
            ' before this point.
            Dim wGDI As classGDI = GDI
            GDI = Nothing
            drawCanbus_core(pObj, pObj.DefNo, pObj.Def, wGDI, False)

            ' The drawing is copied into a second bitmap through a ColorMatrix whose Matrix33
            ' scales alpha to 0.3. Clearing to white first makes transparent pixels white and
            ' blends the parts at 30% over white.
            pale = New Bitmap(bmp.Width, bmp.Height)
            Dim gr As Graphics = Graphics.FromImage(pale)
            Dim cm As New System.Drawing.Imaging.ColorMatrix()
            cm.Matrix33 = 0.3
            Dim ia As New System.Drawing.Imaging.ImageAttributes()
            ia.SetColorMatrix(cm)
            gr.Clear(Color.White)
            gr.DrawImage(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, ia)
            ia.Dispose()
            gr.Dispose()

            ' The Temp folder is created only when needed, just before the first save into it.
            If Not IO.Directory.Exists(sPath) Then IO.Directory.CreateDirectory(sPath)
            pale.Save(sFile, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            MsgBox("下絵を作成できませんでした。" & ex.Message, MsgBoxStyle.Exclamation, "下絵の挿入")
            ' An empty path tells setUnderPic to stop; the message has already been shown here.
            sFile = ""
        Finally
            If Not IsNothing(GDI) Then GDI.freeGDI()
            ' sDrawProc is reset to False on every exit, after success or failure.
            sDrawProc = False
            pObj.ZoomEtc = keepZoom
            pObj.OffsetP = keepOffset
            ' Both bitmaps are disposed on every path; the caller uses only the file written to
            ' disk.
            If Not IsNothing(pale) Then pale.Dispose()
            bmp.Dispose()
        End Try
        Return sFile
    End Function
#End Region
#Region "印刷プレビュー" 'Preview_Click
    'メニューをクリック
    Private Sub Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preview.Click
        PrintCanbus(True)
    End Sub

    '------------------------
    '間取り部屋を書く
    '------------------------
    Private Sub mnuRndRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRndRoom.Click
        Dim oBj As Object = chkOpenCanbus()

        If IsNothing(oBj) Then
            Return
        End If
        ' Like the other tool handlers, this one only arms the "RW" tool when a canvas is open;
        ' the room is drawn by later canvas clicks.
        DrawSW = True
        DrawParts = "RW"
        setCursorAll(drawCursor)
    End Sub
#End Region
#Region "入力モードの変更" 'btnChg_Click
    'メニューをクリック
    Private Sub btnCnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCnt.Click
        ' Sets bInpRenzoku and colors the two mode buttons so the active one is red.
        bInpRenzoku = True : Me.btnCnt.ForeColor = Color.Red : Me.btnChg.ForeColor = Color.Black
    End Sub
    Private Sub btnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChg.Click
        ' The input mode is reset before the canvas check, so the tool state is cleared even with
        ' no canvas open; only the map width reset needs a canvas.
        setModeInputChg()
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        oBj.iMapWidth = MAP_WIDTH
    End Sub
    '入力モードの変更
    Public Sub setModeInputChg()
        ' Clears every armed tool flag and marks this mode with a blue button; btnChg_Click calls
        ' this, and it is Public.
        DrawSW = False
        DrawParts = "" : bInpRenzoku = False : bTochi = False
        Me.btnCnt.ForeColor = Color.Black : Me.btnChg.ForeColor = Color.Blue
    End Sub
#End Region
#Region "間取り部品" 'mnuInsWarllW_Click
    '------------------------
    '外壁を書く
    '------------------------
    Private Sub mnuInsWallS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsWallS.Click
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        DrawSW = True
        DrawParts = "WL"
        setCursorAll(drawCursor)
    End Sub
    '------------------------
    '内壁を書く
    '------------------------
    Private Sub mnuInsWallW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsWallW.Click
        Dim oBj As Object = chkOpenCanbus()

        If IsNothing(oBj) Then
            Return
        End If
        DrawSW = True
        DrawParts = "WW"
        setCursorAll(drawCursor)
    End Sub

    '------------------------
    '間仕切りを書く
    '------------------------
    Private Sub mnuInsPoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsPoll.Click
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        DrawSW = True
        DrawParts = "PL"
        setCursorAll(drawCursor)
    End Sub

    '------------------------
    'メニュー部品を書く
    '------------------------
    Private Sub mnuCreParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreParts.Click
        '部品テキストの選択を行う
        Dim select_parts As selMakeParts = New selMakeParts
        With select_parts
            .ShowInTaskbar = False
            .ShowDialog(Me)
        End With
        ' getResult is read before Dispose. A result of 0 means nothing was chosen.
        Dim Ans As Short = select_parts.getResult()
        select_parts.Dispose()
        If Ans = 0 Then
            Return
        End If

        Dim parts_prt As String = RootPath & "\parts\"
        ' Results 11 to 16 are room kinds, and 2, 3 and 4 are fittings, equipment and general
        ' parts, each a .prt file under RootPath\parts. Any other non-zero result passes "" to
        ' openCanbus.
        Select Case Ans
            Case 11 : parts_prt += "和室.prt"
            Case 12 : parts_prt += "洋室.prt"
            Case 13 : parts_prt += "水廻り.prt"
            Case 14 : parts_prt += "ＬＤＫ.prt"
            Case 15 : parts_prt += "収納.prt"
            Case 16 : parts_prt += "その他.prt"
            Case 2 : parts_prt += "建具.prt"
            Case 3 : parts_prt += "住宅設備.prt"
            Case 4 : parts_prt += "部品.prt"
            Case Else : parts_prt = ""
        End Select
        openCanbus(parts_prt, 4, "")
    End Sub

    '------------------------
    'テキストを作成する
    '------------------------
    Private Sub mnuDrawText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawText.Click
        ' Text, rectangle, line, circle and the "CR" tool are armed without checking for an open
        ' canvas, unlike the wall tools above.
        DrawSW = True
        DrawParts = "TX"
        setCursorAll(drawCursor)
    End Sub

    '------------------------
    '長方形を描く
    '------------------------
    Private Sub mnuDrawRect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawRect.Click
        DrawSW = True
        DrawParts = "RC"
        setCursorAll(drawCursor)
    End Sub

    '------------------------
    '線を描く
    '------------------------
    Private Sub mnuDrawLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawLine.Click
        DrawSW = True
        DrawParts = "LI"
        setCursorAll(drawCursor)
    End Sub

    ''' <summary>
    ''' Arms a tool by code. For the range tools "ZG", "RS" and "RZ" it first builds a cursor region
    ''' from the canvas parts and redraws the canvas into hRgn, and it returns without arming when
    ''' no canvas is open.
    ''' </summary>
    Private Sub addDrawParts(ByVal pParts As String)
        '20070704
        If pParts = "ZG" Or pParts = "RS" Or pParts = "RZ" Then '範囲選択
            Dim mdiChild As MainCanbus = CType(chkOpenCanbus, MainCanbus)
            If IsNothing(mdiChild) Then Return
            Dim CurseRgn As Region = iniCurParts(mdiChild)
            mdiChild.hRgn = drawCanbus(mdiChild, New classGDI(mdiChild), CurseRgn)
        End If
        DrawSW = True
        DrawParts = pParts
        setCursorAll(drawCursor)
    End Sub

#Region " ジグザグ(切込線・折線)を描く"
    Private Sub mnuDrawZigzag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawZigzag.Click
        addDrawParts("ZG")
    End Sub
#End Region
#Region " 円を描く"
    Private Sub mnuDrawCircle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawCircle.Click
        DrawSW = True
        DrawParts = "CI"
        setCursorAll(drawCursor)
    End Sub
#End Region
#Region " ペットボトル(注意書等)を描く"
    Private Sub mnuDrawPai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawPai.Click
        DrawSW = True
        DrawParts = "CR"
        setCursorAll(drawCursor)
    End Sub
#End Region
#Region "方位記号の書き込み" 'mnuDrawHoi_Click
    '方位記号の書き込み
    Private Sub mnuDrawHoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawHoi.Click
        DrawSW = True
        DrawParts = "MK"
        ' The orientation mark is a part file: its path is preset in sFilename and placed on the
        ' next canvas click.
        sFilename = RootPath + "\parts\方位.prt"
        setCursorAll(drawCursor)
    End Sub
#End Region
#Region " base area DB "
    Private Sub insDbArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insDbArea.Click
        DrawSW = True
        DrawParts = "DB"
        setCursorAll(drawCursor)
    End Sub
#End Region
#End Region

#Region " chintai, baitai, jisya "
    Private Sub mnuChintai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChintai.Click
        ' The form is held as Object, so ShowInTaskbar, ShowDialog and Dispose are resolved at run
        ' time.
        Dim set_form As Object = New frmChintaiView
        With set_form
            .ShowInTaskbar = False
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub mnuBaibai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBaibai.Click
        Dim set_form As Object = New frmBaibaiView
        With set_form
            .ShowInTaskbar = False
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub mnuCampany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCampany.Click
        Dim set_form As Object = New frmJisyaView(False)
        With set_form
            .ShowInTaskbar = False
            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region

#Region " CSV  "
    Private Sub mnuCsvOutChintai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCsvOutChintai.Click
        CSV_InOut("OUT", "1")
    End Sub
    Private Sub mnuCsvOutBaibai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCsvOutBaibai.Click
        CSV_InOut("OUT", "2")
    End Sub
    Private Sub mnuCsvInChintai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCsvInChintai.Click
        CSV_InOut("IN", "1")
    End Sub
    Private Sub mnuCsvInBaibai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCsvInBaibai.Click
        CSV_InOut("IN", "2")
    End Sub

    ''' <summary>
    ''' pType picks the export or import form; pKey is "1" for the chintai handlers and "2" for the
    ''' baibai ones, with csvOutputName or csvInputName passed along.
    ''' </summary>
    Private Sub CSV_InOut(ByVal pType As String, ByVal pKey As String)
        Dim select_form As Object = Nothing
        Select Case pType
            Case "OUT"
                select_form = New frmOutPutCsv(pKey, csvOutputName)
            Case "IN"
                select_form = New frmInPutCsv(pKey, csvInputName)
        End Select
        With select_form
            .ShowInTaskbar = False
            .ShowDialog()
            .Dispose()
        End With
    End Sub
#End Region

#Region " insert Map  "
    ''' <summary>
    ''' pType sets the dialog's title, start folder and filter ("RM" .rom files from RoomPath, "MP"
    ''' .map files from MapPath), and on OK it also becomes the DrawParts tool code.
    ''' </summary>
    Private Sub insRoomMap(ByVal pType As String)
        Dim select_form As OpenFileDialog = New OpenFileDialog
        Select Case pType
            Case "RM"
                select_form.Title = "挿入する間取図ファイルを選択してください"
                select_form.InitialDirectory = RoomPath
                select_form.Filter = "間取図ファイル(*.rom)|*.rom"
            Case "MP"
                select_form.Title = "挿入する案内図ファイルを選択してください"
                select_form.InitialDirectory = MapPath
                select_form.Filter = "案内図ファイル(*.map)|*.map"
        End Select
        select_form.FileName = ""
        select_form.FilterIndex = 1
        select_form.RestoreDirectory = True
        '--- 存在するファイルしか指定できないようにする。
        select_form.CheckFileExists = True
        select_form.CheckPathExists = True
        '---
        If select_form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sFilename = select_form.FileName
            DrawSW = True
            DrawParts = pType
            setCursorAll(drawCursor)
        End If
        ' On cancel nothing is armed, and the dialog is disposed in both cases.
        select_form.Dispose()
    End Sub
#End Region

#Region " insert Picture "
    Private Sub insPicture()
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        ' An empty path means the dialog was cancelled.
        Dim sFile As String = getPictureInfo("PI")
        If sFile.Length > 0 Then
            sFilename = sFile
            ' The chosen folder is kept in ImagePath, so the next getPictureInfo dialog opens
            ' there.
            ImagePath = IO.Path.GetDirectoryName(sFile)
            DrawSW = True
            DrawParts = "PI"
            setCursorAll(drawCursor)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture file and returns its full path, or "" when cancelled. pKind "PI"
    ''' is a picture put on a flyer, "UP" an underlay (下絵) traced over on a canvas; it sets the
    ''' dialog's title. The dialog opens in ImagePath, the picture folder.
    ''' </summary>
    Private Function getPictureInfo(ByVal pKind As String) As String
        Dim dlg As New OpenFileDialog()
        Try
            If pKind = "UP" Then
                dlg.Title = "下絵にする画像ファイルを選択してください"
            Else
                dlg.Title = "挿入する画像ファイルを選択してください"
            End If
            dlg.Filter = "画像ファイル(*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.tiff)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.tiff|すべてのファイル(*.*)|*.*"
            dlg.FilterIndex = 1
            ' When ImagePath is Nothing or the folder is gone, the dialog keeps its own start
            ' folder.
            If Not IsNothing(ImagePath) AndAlso IO.Directory.Exists(ImagePath) Then
                dlg.InitialDirectory = ImagePath
            End If
            dlg.RestoreDirectory = True
            dlg.CheckFileExists = True
            ' Finally disposes the dialog on both returns, cancel included.
            If dlg.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Return ""
            Return dlg.FileName
        Finally
            dlg.Dispose()
        End Try
    End Function

#End Region

#Region " アプローチ イベント "
    '間取り図

    ' 共通関数でメニューをクリック
    Private Sub insRoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles insRoom.Click
        insRoomMap("RM")     ' 間取図ファイルを挿入する

    End Sub

    ' 案内図
    Private Sub insMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles insMap.Click
        insRoomMap("MP")     ' 案内図ファイルを挿入する
    End Sub

    ' 画像ファイルの挿入
    Private Sub insPic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles insPic.Click
        insPicture()       ' 画像を挿入する
    End Sub
#End Region

#Region " 案内図 Wサイズ "
    Private Sub mnuMapW0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW0.Click
        ' Each width item sets the same value both as the form's map width and on the active
        ' canvas: 10, 15, 20, 25 or 30.
        setMapWidth(Me, 10)
        setDefMapWidth(chkOpenCanbus, 10)
    End Sub
    Private Sub mnuMapW1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW1.Click
        setMapWidth(Me, 15)
        setDefMapWidth(chkOpenCanbus, 15)
    End Sub
    Private Sub mnuMapW2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW2.Click
        setMapWidth(Me, 20)
        setDefMapWidth(chkOpenCanbus, 20)
    End Sub
    Private Sub mnuMapW3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW3.Click
        setMapWidth(Me, 25)
        setDefMapWidth(chkOpenCanbus, 25)
    End Sub
    Private Sub mnuMapW4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapW4.Click
        setMapWidth(Me, 30)
        setDefMapWidth(chkOpenCanbus, 30)
    End Sub
    Private Sub mnuMapW_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMapW.Popup
        Dim mdiChild As MainCanbus = CType(chkOpenCanbus, MainCanbus)
        If IsNothing(mdiChild) Then Return              'オブジェクトがない場合
        ' Goes on only when G_CurParts has an upper bound of at least 1, and then looks at its
        ' first entry only.
        If UBound(mdiChild.G_CurParts) <= 0 Then Return '複数選択のばあい'
        Dim sDef As String = getDefType("R", mdiChild.Def, mdiChild.G_CurParts(0))
        If Not IsNothing(sDef) Then
            If sDef = "RD" Or sDef = "RS" Or sDef = "RZ" Or sDef = "RH" Or sDef = "JR" Or sDef = "DN" Or _
                sDef = "MN" Or sDef = "RV" Or sDef = "TN" Or sDef = "BR" Or sDef = "ST" Then    '建具系の場合
                '建具幅の設定
                Dim iParts As Integer = CInt(NVL(mdiChild.Def(30, mdiChild.G_CurParts(0)), 20))
                setMapWidth(Me, iParts)
            End If
        End If
    End Sub
#End Region

#Region " 案内図とサイズサンプル "
    Private Sub munScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles munScale.Click
        ' The scale tool is armed only when a canvas is open.
        Dim mdiChild As MainCanbus = CType(chkOpenCanbus, MainCanbus)
        If IsNothing(mdiChild) Then Return
        DrawSW = True
        DrawParts = "SC"
        setCursorAll(drawCursor)
    End Sub

    Private Sub mnuSetPosWall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWall.Click
    End Sub
    Private Sub mnuSetPosWallOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWallOn.Click
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        ' The same G_CurParts bound check as the map width menu applies. The change is saved as an
        ' undo step before the redraw.
        If UBound(oBj.G_CurParts) <= 0 Then Return '複数選択のばあい'
        setPosWall(oBj, True)
        PrcAndo(Me, oBj, "SAVE") '元に戻す、やり直し保存
        oBj.refresh()
    End Sub
    Private Sub mnuSetPosWallOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetPosWallOff.Click
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        ' Same steps as the "on" handler, passing False to setPosWall.
        If UBound(oBj.G_CurParts) <= 0 Then Return '複数選択のばあい'
        setPosWall(oBj, False)
        PrcAndo(Me, oBj, "SAVE") '元に戻す、やり直し保存
        oBj.refresh()
    End Sub
#End Region

#Region " 案内図 マップ取得 "
    Private Sub mnuMapRotary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMapRotary.Click
        Dim oBj As Object = chkOpenCanbus()

        If IsNothing(oBj) Then
            Return
        End If
        ' Arms the "RT" tool; the work happens on a later canvas click.
        DrawSW = True
        DrawParts = "RT"
        setCursorAll(drawCursor)
    End Sub
#End Region


    Private Sub mnuWallfree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWallfree.Click
        setWallFree()
    End Sub
    Private Sub mnuWallfreeX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWallfreeX.Click
        setWallFreeX()
    End Sub

    Public Sub setWallFree()
        Dim oBj As Object = chkOpenCanbus()
        If IsNothing(oBj) Then
            Return
        End If
        If UBound(oBj.G_CurParts) <= 0 Then Return '複数選択のばあい'
        ' Characters 2 and 3 of the part's Def(0, …) entry are its type code: an entry of the form
        ' "xxWL…" yields "WL". Only the wall codes open the "WallF" dialog, the same codes the
        ' wall menu handlers arm, and other parts do nothing.
        Dim sDef As String = CStr(oBj.Def(0, oBj.G_CurParts(0))).Substring(2, 2)
        Select Case sDef
            Case "WL", "WW", "PL"
                Call openDialog("WallF")
        End Select
    End Sub

End Class
