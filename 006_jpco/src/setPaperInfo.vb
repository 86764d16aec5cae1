''' <summary>
''' Lets the user edit the page size and margins of the object held in _ObjChild, with different
''' controls shown depending on its G_CurCbus mode. On load, setScreenInfo copies the child's
''' current info into the PaperInfo field and onto the controls. bu later reads the controls back
''' over a copy of that field. OK applies the result to the child. The standard button stores it as
''' the global default instead, and the redo menu reloads that default onto the screen. The
''' auto-open checkbox is kept in bPaperInfo whenever the form closes.
''' </summary>
Public Class setPaperInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The object being edited, late-bound. It must be set before the form loads, because Load
    ''' reads its G_CurCbus and PaperInfo.
    ''' </summary>
    Dim _ObjChild As Object
    ''' <summary>
    ''' Info last loaded onto the screen. bu starts from it, so fields no control edits keep these
    ''' values.
    ''' </summary>
    Dim PaperInfo As strPaperInfo

    ''' <summary>
    ''' Every size group is hidden first, then only the one for the current mode is shown. Modes
    ''' other than 1 and 2, including 3, share GroupSizeParts. GroupGrid stays hidden in every mode.
    ''' </summary>
    Private Sub setPaperInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = baseScreenColor
        GroupGrid.Visible = False
        GroupOrient.Visible = False
        GroupSizeZumen.Visible = False
        GroupSizeRoom.Visible = False
        GroupSizeParts.Visible = False
        AutoOpen.Checked = bPaperInfo

        Select Case _ObjChild.G_CurCbus
            Case 2S
                GroupSizeRoom.Visible = True
            Case 1S
                GroupOrient.Visible = True
                GroupSizeZumen.Visible = True
            Case Else
                GroupSizeParts.Visible = True
        End Select

        setScreenInfo(_ObjChild.PaperInfo)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' setCanbusSize runs after setPaperInfo so that it works from the newly applied info.
        _ObjChild.setPaperInfo(bu(PaperInfo))
        _ObjChild.setCanbusSize()
        Me.Close()
        _ObjChild.refresh()
    End Sub

    Private Sub btnStd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStd.Click
        ' Only the global default changes here; the child keeps its info until OK is pressed.
        [global].PaperInfo = bu(PaperInfo)
        MsgBox("規定値に設定しました。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub mnuRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        ' The defaults replace both the controls and the PaperInfo field, but nothing reaches the
        ' child until OK.
        setScreenInfo([global].PaperInfo)
        MsgBox("規定値に戻しました。設定する場合は登録ボタンを押してください。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
    End Sub

    Private Sub Rand_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rand.CheckedChanged
        ' Mode 2 has no orientation choice, so the preview keeps its shape.
        If _ObjChild.G_CurCbus = 2S Then Exit Sub

        ' A checked Port draws the preview taller than wide (128 by 168); otherwise it is 168 by
        ' 128. The label sits 8 pixels inside its top-left corner.
        If Port.Checked Then
            PB1.Top = 40
            PB1.Left = 112
            PB1.Width = 128
            PB1.Height = 168

            Label1.Top = PB1.Top + 8
            Label1.Left = PB1.Left + 8
            Label1.Width = PB1.Width
            Label1.Height = PB1.Height
        Else
            PB1.Top = 56
            PB1.Left = 88
            PB1.Width = 168
            PB1.Height = 128

            Label1.Top = PB1.Top + 8
            Label1.Left = PB1.Left + 8
            Label1.Width = PB1.Width
            Label1.Height = PB1.Height
        End If
    End Sub

    Private Sub SizeX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeX.LostFocus
        editlimitValue(SizeX)
    End Sub

    Private Sub SizeY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeY.LostFocus
        editlimitValue(SizeY)
    End Sub

    Private Sub SizeRoomX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeRoomX.LostFocus
        editlimitValue(SizeRoomX)
    End Sub

    Private Sub SizeRoomY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeRoomY.LostFocus
        editlimitValue(SizeRoomY)
    End Sub

    Private Sub MarginLeft_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarginLeft.LostFocus
        editlimitValue(MarginLeft)
    End Sub

    Private Sub MarginTop_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarginTop.LostFocus
        editlimitValue(MarginTop)
    End Sub

    Private Sub MarginRight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarginRight.LostFocus
        editlimitValue(MarginRight)
    End Sub

    Private Sub MarginBottom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarginBottom.LostFocus
        editlimitValue(MarginBottom)
    End Sub
    ''' <summary>
    ''' Clamps a NumericUpDown into its range when typed text leaves it out of bounds. For example,
    ''' with a range of 0 to 100, a value of 150 becomes 100 and -5 becomes 0.
    ''' </summary>
    Private Sub editlimitValue(ByVal pObj As NumericUpDown)
        If pObj.Minimum > pObj.Value Then
            pObj.Value = pObj.Minimum
        End If
        If pObj.Maximum < pObj.Value Then
            pObj.Value = pObj.Maximum
        End If
    End Sub
    Private Sub setScreenInfo(ByVal pPaperInfo As strPaperInfo)
        ' Kept so that bu later overlays the edits onto these values.
        PaperInfo = pPaperInfo

        MarginLeft.Text = pPaperInfo.iMarginLeft
        MarginTop.Text = pPaperInfo.iMarginTop
        MarginRight.Text = pPaperInfo.iMarginRight
        MarginBottom.Text = pPaperInfo.iMarginBottom

        Select Case _ObjChild.G_CurCbus
            Case 2S
                SizeRoomX.Value = pPaperInfo.iMaxKenX
                SizeRoomY.Value = pPaperInfo.iMaxKenY
                PB1.Text = "間取図"
            Case 1S
                ' Port is set to the opposite of Rand, so exactly one of the two is checked.
                Rand.Checked = pPaperInfo.bOrient
                Port.Checked = Not Rand.Checked
                ' Any size other than "A4", including an empty string, selects B4.
                Select Case pPaperInfo.sSizeZumen
                    Case "A4"
                        A4.Checked = True
                    Case Else
                        B4.Checked = True
                End Select
                PB1.Text = pPaperInfo.sSizeZumen
            Case 3S
                SizeX.Value = pPaperInfo.iMaxWidth
                SizeY.Value = pPaperInfo.iMaxHeight
                PB1.Text = "案内図"
            Case Else
                SizeX.Value = pPaperInfo.iMaxWidth
                SizeY.Value = pPaperInfo.iMaxHeight
                PB1.Text = "部品"
        End Select

    End Sub

    Private Function bu(ByVal pPaperInfo As strPaperInfo) As strPaperInfo
        ' CInt throws if a margin box holds text that is not numeric.
        pPaperInfo.iMarginLeft = CInt(MarginLeft.Text)
        pPaperInfo.iMarginTop = CInt(MarginTop.Text)
        pPaperInfo.iMarginRight = CInt(MarginRight.Text)
        pPaperInfo.iMarginBottom = CInt(MarginBottom.Text)

        Select Case _ObjChild.G_CurCbus
            Case 2S
                pPaperInfo.iMaxKenX = CInt(SizeRoomX.Value)
                pPaperInfo.iMaxKenY = CInt(SizeRoomY.Value)
                ' Width and height are derived from the counts, e.g. a count of 10 gives 10 * 72 =
                ' 720.
                pPaperInfo.iMaxWidth = pPaperInfo.iMaxKenX * 72
                pPaperInfo.iMaxHeight = pPaperInfo.iMaxKenY * 72
            Case 1S
                pPaperInfo.bOrient = Rand.Checked
                Select Case True
                    Case A4.Checked
                        pPaperInfo.sSizeZumen = "A4"
                    Case Else
                        pPaperInfo.sSizeZumen = "B4"
                End Select
                ' The child computes the pixel size from the paper name and orientation; it is
                ' called once for each dimension.
                pPaperInfo.iMaxWidth = _ObjChild.getPaperSize(pPaperInfo.sSizeZumen, pPaperInfo.bOrient).Width
                pPaperInfo.iMaxHeight = _ObjChild.getPaperSize(pPaperInfo.sSizeZumen, pPaperInfo.bOrient).Height
            ' Mode 3 and all other modes take width and height straight from SizeX and SizeY.
            Case Else
                pPaperInfo.iMaxWidth = CInt(SizeX.Value)
                pPaperInfo.iMaxHeight = CInt(SizeY.Value)
        End Select

        Return pPaperInfo
    End Function

    Private Sub A4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A4.CheckedChanged
        If A4.Checked Then
            PB1.Text = "Ａ４"
        Else
            PB1.Text = "Ｂ４"
        End If
    End Sub

    Private Sub B4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.CheckedChanged
        ' Shares A4's logic, so either radio button's change event leaves the preview label
        ' matching whichever button is checked.
        If A4.Checked Then
            PB1.Text = "Ａ４"
        Else
            PB1.Text = "Ｂ４"
        End If
    End Sub

    Private Sub setPaperInfo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Runs on every close, including Cancel, so the checkbox state is saved even when the
        ' edits are discarded.
        bPaperInfo = AutoOpen.Checked
    End Sub
End Class
