' Shows a dialog for choosing how the current parts are filled: no hatch, one of the HatchStyle
' patterns, or a texture image taken from the pattern folder under RootPath. setHatch_Load reads
' the first part's Def entries, builds one radio button per hatch style and fills a tree of
' subfolders and files. btnOk_Click writes the choice back into Def for the parts listed in
' G_CurParts, then asks the owner to save. The order of SelP must match the filtered order of
' HatchStyle names in both methods, because btnOk_Click maps a checked button back to a name by
' position.
Imports jp.co.act.common.COM_FUNC

Public Class setHatch

    ''' <summary>
    ''' pObj is kept as Object, so every member used on it (G_CurParts, Def, _Owner, Refresh) is
    ''' resolved late-bound at run time.
    ''' </summary>
    Public Sub New(ByVal pObj As Object)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化ｺｰﾄﾞをInitializeComponent() 呼び出しの後に追加
        _ObjChild = pObj
    End Sub

    ''' <summary>
    ''' SelP(0) is the blank "no hatch" choice, and SelP(1) onward are the hatch styles in enum
    ''' order; the array is grown in setHatch_Load.
    ''' </summary>
    Dim SelP(1) As RadioButton
    Dim _ObjChild As Object
    ''' <summary>
    ''' Def(58, n) is stored relative to this folder as "subfolder\file", and the full path is
    ''' rebuilt by prefixing sPath.
    ''' </summary>
    Dim sPath As String = RootPath & "\images\模様"

    Private Sub setHatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iCnt As Integer

        Me.BackColor = baseScreenColor

        '塗りつぶしのオリジナルは「G_CurParts」に設定されている。
        iCnt = _ObjChild.G_CurParts(0)

        Dim pX As Short = 24
        Dim pY As Short = 24
        Dim strXXFILE As String = ""
        ' Def(42) "2" means texture fill and loads its preview; "1" means filled; any other value,
        ' including Nothing via NVL, leaves noFill checked.
        Select Case NVL(_ObjChild.Def(42, iCnt), "0")
            Case "1"
                noFill.Checked = False
            Case "2"
                strXXFILE = sPath & "\" & NVL(_ObjChild.Def(58, iCnt), "")
                setTextureImage(strXXFILE)
                noFill.Checked = False
            Case Else
                noFill.Checked = True
        End Select

        SelP(0) = New RadioButton
        SelP(0).Top = pY
        SelP(0).Left = pX
        SelP(0).Width = 100
        SelP(0).Height = 20
        SelP(0).Image = New Bitmap(SelP(0).Width, SelP(0).Height)
        Dim g As Graphics = Graphics.FromImage(SelP(0).Image)
        ' Painting starts at x = 10, so the leftmost 10 pixels of the swatch bitmap stay
        ' unpainted.
        g.FillRectangle(Brushes.White, New Rectangle(10, 0, SelP(0).Width, SelP(0).Height))
        g.Dispose()
        If NVL(_ObjChild.Def(25, iCnt), "") = "" And _
            NVL(_ObjChild.Def(58, iCnt), "") = "" Then
            SelP(0).Checked = True
        End If
        pY += SelP(0).Height + 5
        Dim iIdx As Integer = 1
        Dim X As Integer = 0
        Dim lCnt As Integer = 1
        Dim sHatchName As String
        For Each sHatchName In System.Enum.GetNames(GetType(System.Drawing.Drawing2D.HatchStyle))
            ' Min and Max are HatchStyle aliases that share values with other members, so skipping
            ' them keeps one button per distinct pattern; the same three names must be skipped in
            ' btnOk_Click.
            If sHatchName <> "Min" And sHatchName <> "Max" And sHatchName <> "LargeGrid" Then
                ReDim Preserve SelP(iIdx)

                SelP(iIdx) = New RadioButton
                SelP(iIdx).Top = pY
                SelP(iIdx).Left = pX
                SelP(iIdx).Width = SelP(0).Width
                SelP(iIdx).Height = SelP(0).Height
                If _ObjChild.Def(25, iCnt) = sHatchName Then SelP(iIdx).Checked = True

                SelP(iIdx).Image = New Bitmap(SelP(iIdx).Width, SelP(iIdx).Height)
                Dim gg As Graphics = Graphics.FromImage(SelP(iIdx).Image)

                Dim hatchStyle3 As System.Drawing.Drawing2D.HatchStyle = CType( _
                    [Enum].Parse(GetType(System.Drawing.Drawing2D.HatchStyle), sHatchName), _
                    System.Drawing.Drawing2D.HatchStyle)
                Dim hb As New System.Drawing.Drawing2D.HatchBrush(hatchStyle3, Color.Black, Color.White)
                gg.FillRectangle(hb, New Rectangle(10, 0, _
                                    SelP(0).Width, SelP(0).Height))
                hb.Dispose()

                gg.Dispose()
                lCnt += 1
                ' Column wrap: lCnt starts at 1 because SelP(0) fills row 0, so the first column
                ' holds rows 0 to 14. When lCnt reaches 15, X = 1 gives pX = 24 + 120 = 144 and
                ' lCnt = 0 puts the next button back at pY = 24.
                If lCnt >= 15 Then
                    X += 1
                    lCnt = 0
                    pX = CShort(24 + ((SelP(0).Width + 20) * X))
                End If
                pY = CShort(24 + ((SelP(0).Height + 5) * lCnt))
                iIdx += 1
            End If
        Next

        Me.Controls.AddRange(SelP)
        If NVL(_ObjChild.Def(42, iCnt), "0") = "2" Then selTexture.Checked = True
        TreeTexture.Enabled = selTexture.Checked
        showTexture.Enabled = selTexture.Checked

        Dim chk As Boolean = False

        For i As Integer = 0 To iIdx - 1
            AddHandler SelP(i).Click, AddressOf SelP_Click
        Next
        TreeTexture.Nodes.Add("模様")
        Dim iRootNode As Integer = 0
        Dim iNode As Integer = 0
        Dim isel As Integer = -1
        Dim isubsel As Integer = -1

        Dim filelist As New ArrayList
        Dim dlist As New ArrayList

        Dim file As String
        Dim dir As String
        Dim dispFile As String
        Dim dispDir As String
        dlist.Clear()
        ' This throws if sPath does not exist, and the exception is not caught here.
        dlist.AddRange(System.IO.Directory.GetDirectories( _
        sPath))
        dlist.Sort()
        For Each dir In dlist
            dispDir = System.IO.Path.GetFileName(dir)
            TreeTexture.Nodes(0).Nodes.Add(dispDir)

            filelist.Clear()
            filelist.AddRange(System.IO.Directory.GetFiles( _
            dir, "*.*"))
            filelist.Sort()
            iNode = 0
            For Each file In filelist
                dispFile = System.IO.Path.GetFileName(file)
                TreeTexture.Nodes(0).Nodes(iRootNode).Nodes.Add(dispFile)
                ' The strings must match exactly, so strXXFILE, built as sPath & "\" & Def(58),
                ' must match the full path returned by GetFiles for its node to be preselected.
                If file = strXXFILE Then
                    isel = iRootNode
                    isubsel = iNode
                End If
                iNode += 1
            Next
            iRootNode += 1
        Next
        TreeTexture.Nodes(0).Expand()
        If isel >= 0 Then
            TreeTexture.Nodes(0).Nodes(isel).Expand()
            TreeTexture.SelectedNode = TreeTexture.Nodes(0).Nodes(isel).Nodes(isubsel)
        End If
        Me.Refresh()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim i As Integer
        Dim iIdx As Integer
        Dim file As String = Nothing
        Dim dir As String = Nothing

        If selTexture.Checked Then
            Try
                ' If nothing is selected, or the root node is selected, Parent is Nothing and this
                ' throws. The handler then shows the message and exits before any Def entry is
                ' changed.
                dir = TreeTexture.SelectedNode.Parent.Text
                file = sPath & "\" & dir & "\" & TreeTexture.SelectedNode.Text
            Catch ex As Exception
                MsgBox("模様を選択してください", 0 + 48, "SUPERLinks Ver3.52")
                Exit Sub
            End Try
        End If

        ' The loop covers G_CurParts indices 0 to UBound - 1.
        For i = 0 To UBound(_ObjChild.G_CurParts) - 1
            iIdx = _ObjChild.G_CurParts(i)
            '透過/非透過
            If noFill.Checked Then
                _ObjChild.Def(42, iIdx) = "0"
            Else
                _ObjChild.Def(42, iIdx) = "1"
            End If
            '塗りつぶす場合（日本語用）
            Dim bSW As Boolean = True
            ' bSW is always True, so this tests whether the blank choice SelP(0) is checked, and
            ' if so clears the hatch name.
            If bSW = SelP(0).Checked Then
                _ObjChild.Def(25, iIdx) = ""
            Else
                Dim j As Integer
                j = 1
                For Each sHatchName As String In System.Enum.GetNames(GetType(System.Drawing.Drawing2D.HatchStyle))
                    If sHatchName <> "Min" And sHatchName <> "Max" And sHatchName <> "LargeGrid" Then
                        ' j walks SelP in step with the filtered enum names, using the same skip
                        ' rule as setHatch_Load, so SelP(j) is the button that was built for
                        ' sHatchName.
                        If SelP(j).Checked Then
                            _ObjChild.Def(25, iIdx) = sHatchName
                            Exit For
                        End If
                        j += 1
                    End If
                Next
            End If
            If selTexture.Checked Then
                ' Texture overrides the value set from noFill above. If a subfolder node is
                ' selected, its path is built under the root node's text, which is not a file, so
                ' Def(58) is cleared.
                _ObjChild.Def(42, iIdx) = "2"
                If System.IO.File.Exists(file) = True Then
                    _ObjChild.Def(58, iIdx) = dir & "\" & TreeTexture.SelectedNode.Text
                Else
                    _ObjChild.Def(58, iIdx) = ""
                End If
            End If
        Next

        Me.Close()
        ' The dialog is closed before the owner's PrcAndo "SAVE" call and the child's Refresh, so
        ' those run after all Def entries have been written.
        _ObjChild._Owner.PrcAndo(_ObjChild._Owner, _ObjChild, "SAVE")
        _ObjChild.Refresh()
    End Sub

    Private Sub setHatch_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        SelP = Nothing
    End Sub
    Private Sub SelP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TreeTexture_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeTexture.AfterSelect
        Dim strXXFILE As String
        Dim strDIR As String
        ' Any exception is ignored, for example when the root node, which has no Parent, is
        ' selected; the preview then keeps its previous image.
        Try
            strDIR = NVL(TreeTexture.SelectedNode.Parent.Text, "")
            strXXFILE = sPath & "\" & strDIR & "\" & TreeTexture.SelectedNode.Text
            setTextureImage(strXXFILE)
        Catch ex As Exception
        Finally
        End Try

    End Sub
    Private Sub setTextureImage(ByVal pFile As String)
        If System.IO.File.Exists(pFile) Then
            ' Reading the bytes into a MemoryStream keeps the image file from staying locked,
            ' which Image.FromFile would do. A file that is not a valid image throws here.
            showTexture.BackgroundImage = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(pFile)))
        Else
            showTexture.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub selTexture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles selTexture.CheckedChanged
        If selTexture.Checked Then
            TreeTexture.Enabled = True
            showTexture.Enabled = True

        Else
            TreeTexture.Enabled = False
            showTexture.Enabled = False
        End If
    End Sub
End Class
