Partial Class setPaperInfo
    Inherits System.Windows.Forms.Form

#Region "ÉRÅ[Éhê∂ê¨Ç≥ÇÍÇΩ Windows Form ÉfÉUÉCÉiÇ≈ïKóvÇ≈Ç∑ "
    Public Sub New(ByVal pObj As Form)
        MyBase.New()

        'ÉRÅ[Éã Windows Form ÉfÉUÉCÉi ÉTÉ|Å[ÉgÇ…ïKóvÇ≈Ç∑ÅB
        InitializeComponent()

        'InitializeComponent() åƒèoÇµÇÃÉRÅ[ÉhÇÃÇ†Ç∆Ç≈èâä˙âªèàóùÇí«â¡ÇµÇƒÇ≠ÇæÇ≥Ç¢
        _ObjChild = pObj
    End Sub

    'Windows.Forms ÉtÉHÅ[ÉÄ ÉfÉUÉCÉi Ç™ component ÇÃÉäÉXÉgÇä«óùÇ∑ÇÈà◊Ç…ÉRÉìÉeÉiÇèÚÇµÇ»Ç¢ÇÕDisposeÇÇ≈ïKóvÇ≈Ç∑ÅB
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows.Forms ÉtÉHÅ[ÉÄ ÉfÉUÉCÉiêöópÇ≈Ç‡ÇÈÇÃÇ≈Ç∑ÅB
    Private components As System.ComponentModel.IContainer

    'ñÅ: à»â∫ÇÃÉvÉçÉVÅ[ÉWÉÉ Windows Form ÉfÉUÉCÉiÇ≈ïKóvÇ≈Ç∑ÅB
    'Windows Form ÉfÉUÉCÉiÇåƒÇ—èoÇµÇƒïœçXÇµÇƒÇ≠ÇæÇ≥Ç¢ÅB
    'ÉRÅ[Éhê≥ì‡ÇÃèCê≥ÇÕåªç›ÇÃîpé~Ç≥ÇÍÇΩÉtÉÅÉsÉÇâÕÇ…Ç®Ç±Ç»Ç¡Ç‹ÇπÅB
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnStd = New System.Windows.Forms.Button
        Me.mnuRedo = New System.Windows.Forms.Button
        Me.GroupOrient = New System.Windows.Forms.GroupBox
        Me.Port = New System.Windows.Forms.RadioButton
        Me.Rand = New System.Windows.Forms.RadioButton
        Me.GroupSizeRoom = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.SizeRoomX = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SizeRoomY = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupSizeZumen = New System.Windows.Forms.GroupBox
        Me.B4 = New System.Windows.Forms.RadioButton
        Me.A4 = New System.Windows.Forms.RadioButton
        Me.GroupGrid = New System.Windows.Forms.GroupBox
        Me.GridRoom = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PB1 = New System.Windows.Forms.Label
        Me.GroupSizeParts = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.SizeX = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.SizeY = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.AutoOpen = New System.Windows.Forms.CheckBox
        Me.MarginLeft = New System.Windows.Forms.NumericUpDown
        Me.MarginTop = New System.Windows.Forms.NumericUpDown
        Me.MarginBottom = New System.Windows.Forms.NumericUpDown
        Me.MarginRight = New System.Windows.Forms.NumericUpDown
        Me.GroupOrient.SuspendLayout()
        Me.GroupSizeRoom.SuspendLayout()
        CType(Me.SizeRoomX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeRoomY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSizeZumen.SuspendLayout()
        Me.GroupGrid.SuspendLayout()
        Me.GroupSizeParts.SuspendLayout()
        CType(Me.SizeX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarginRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(312, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(48, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "戻る"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(240, 312)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(120, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "登録"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(272, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "余白（右）"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 24)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "余白（下）"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(64, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 24)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "余白（上）"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "余白（左）"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(96, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 128)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Label1"
        '
        'btnStd
        '
        Me.btnStd.BackColor = System.Drawing.SystemColors.Control
        Me.btnStd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStd.Location = New System.Drawing.Point(240, 344)
        Me.btnStd.Name = "btnStd"
        Me.btnStd.Size = New System.Drawing.Size(120, 24)
        Me.btnStd.TabIndex = 6
        Me.btnStd.Text = "規定値に登録"
        '
        'mnuRedo
        '
        Me.mnuRedo.BackColor = System.Drawing.Color.Silver
        Me.mnuRedo.Location = New System.Drawing.Point(8, 384)
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.Size = New System.Drawing.Size(88, 24)
        Me.mnuRedo.TabIndex = 8
        Me.mnuRedo.Text = "規定値に戻す"
        '
        'GroupOrient
        '
        Me.GroupOrient.Controls.Add(Me.Port)
        Me.GroupOrient.Controls.Add(Me.Rand)
        Me.GroupOrient.Location = New System.Drawing.Point(152, 264)
        Me.GroupOrient.Name = "GroupOrient"
        Me.GroupOrient.Size = New System.Drawing.Size(104, 40)
        Me.GroupOrient.TabIndex = 22
        Me.GroupOrient.TabStop = False
        Me.GroupOrient.Text = "用紙の向き"
        '
        'Port
        '
        Me.Port.Location = New System.Drawing.Point(56, 16)
        Me.Port.Name = "Port"
        Me.Port.Size = New System.Drawing.Size(40, 16)
        Me.Port.TabIndex = 1
        Me.Port.Text = "タテ"
        '
        'Rand
        '
        Me.Rand.Location = New System.Drawing.Point(8, 16)
        Me.Rand.Name = "Rand"
        Me.Rand.Size = New System.Drawing.Size(48, 16)
        Me.Rand.TabIndex = 0
        Me.Rand.Text = "ヨコ"
        '
        'GroupSizeRoom
        '
        Me.GroupSizeRoom.Controls.Add(Me.Label8)
        Me.GroupSizeRoom.Controls.Add(Me.SizeRoomX)
        Me.GroupSizeRoom.Controls.Add(Me.Label9)
        Me.GroupSizeRoom.Controls.Add(Me.Label7)
        Me.GroupSizeRoom.Controls.Add(Me.SizeRoomY)
        Me.GroupSizeRoom.Controls.Add(Me.Label6)
        Me.GroupSizeRoom.Location = New System.Drawing.Point(8, 256)
        Me.GroupSizeRoom.Name = "GroupSizeRoom"
        Me.GroupSizeRoom.Size = New System.Drawing.Size(248, 48)
        Me.GroupSizeRoom.TabIndex = 23
        Me.GroupSizeRoom.TabStop = False
        Me.GroupSizeRoom.Text = "用紙の大きさ"
        Me.GroupSizeRoom.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(216, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 24)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "間"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SizeRoomX
        '
        Me.SizeRoomX.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeRoomX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SizeRoomX.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SizeRoomX.Location = New System.Drawing.Point(160, 16)
        Me.SizeRoomX.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SizeRoomX.Name = "SizeRoomX"
        Me.SizeRoomX.Size = New System.Drawing.Size(48, 23)
        Me.SizeRoomX.TabIndex = 28
        Me.SizeRoomX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SizeRoomX.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(128, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 24)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "ヨコ"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(96, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 24)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "間"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SizeRoomY
        '
        Me.SizeRoomY.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeRoomY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SizeRoomY.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SizeRoomY.Location = New System.Drawing.Point(40, 16)
        Me.SizeRoomY.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SizeRoomY.Name = "SizeRoomY"
        Me.SizeRoomY.Size = New System.Drawing.Size(48, 23)
        Me.SizeRoomY.TabIndex = 25
        Me.SizeRoomY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SizeRoomY.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 24)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "タテ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupSizeZumen
        '
        Me.GroupSizeZumen.Controls.Add(Me.B4)
        Me.GroupSizeZumen.Controls.Add(Me.A4)
        Me.GroupSizeZumen.Location = New System.Drawing.Point(8, 264)
        Me.GroupSizeZumen.Name = "GroupSizeZumen"
        Me.GroupSizeZumen.Size = New System.Drawing.Size(128, 40)
        Me.GroupSizeZumen.TabIndex = 25
        Me.GroupSizeZumen.TabStop = False
        Me.GroupSizeZumen.Text = "用紙の大きさ"
        '
        'B4
        '
        Me.B4.Location = New System.Drawing.Point(72, 16)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(48, 16)
        Me.B4.TabIndex = 1
        Me.B4.Text = "B4"
        '
        'A4
        '
        Me.A4.Location = New System.Drawing.Point(16, 16)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(48, 16)
        Me.A4.TabIndex = 0
        Me.A4.Text = "A4"
        '
        'GroupGrid
        '
        Me.GroupGrid.Controls.Add(Me.GridRoom)
        Me.GroupGrid.Controls.Add(Me.Label10)
        Me.GroupGrid.Location = New System.Drawing.Point(8, 312)
        Me.GroupGrid.Name = "GroupGrid"
        Me.GroupGrid.Size = New System.Drawing.Size(216, 48)
        Me.GroupGrid.TabIndex = 24
        Me.GroupGrid.TabStop = False
        Me.GroupGrid.Text = "グリッド"
        Me.GroupGrid.Visible = False
        '
        'GridRoom
        '
        Me.GridRoom.Items.AddRange(New Object() {"２", "３", "５", "６"})
        Me.GridRoom.Location = New System.Drawing.Point(120, 16)
        Me.GridRoom.Name = "GridRoom"
        Me.GridRoom.Size = New System.Drawing.Size(56, 20)
        Me.GridRoom.TabIndex = 36
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 24)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "1間当りのグリッド数"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.White
        Me.PB1.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PB1.Location = New System.Drawing.Point(88, 56)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(168, 128)
        Me.PB1.TabIndex = 26
        Me.PB1.Text = "A4"
        Me.PB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupSizeParts
        '
        Me.GroupSizeParts.Controls.Add(Me.Label11)
        Me.GroupSizeParts.Controls.Add(Me.SizeX)
        Me.GroupSizeParts.Controls.Add(Me.Label12)
        Me.GroupSizeParts.Controls.Add(Me.Label13)
        Me.GroupSizeParts.Controls.Add(Me.SizeY)
        Me.GroupSizeParts.Controls.Add(Me.Label14)
        Me.GroupSizeParts.Location = New System.Drawing.Point(8, 256)
        Me.GroupSizeParts.Name = "GroupSizeParts"
        Me.GroupSizeParts.Size = New System.Drawing.Size(352, 48)
        Me.GroupSizeParts.TabIndex = 27
        Me.GroupSizeParts.TabStop = False
        Me.GroupSizeParts.Text = "用紙の大きさ"
        Me.GroupSizeParts.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(280, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 24)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "ピクセル"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SizeX
        '
        Me.SizeX.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeX.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SizeX.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SizeX.Location = New System.Drawing.Point(216, 16)
        Me.SizeX.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.SizeX.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.SizeX.Name = "SizeX"
        Me.SizeX.Size = New System.Drawing.Size(64, 23)
        Me.SizeX.TabIndex = 28
        Me.SizeX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SizeX.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(184, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 24)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "ヨコ"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(104, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "ピクセル"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SizeY
        '
        Me.SizeY.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeY.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.SizeY.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SizeY.Location = New System.Drawing.Point(40, 16)
        Me.SizeY.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.SizeY.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.SizeY.Name = "SizeY"
        Me.SizeY.Size = New System.Drawing.Size(64, 23)
        Me.SizeY.TabIndex = 25
        Me.SizeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SizeY.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 24)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "タテ"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AutoOpen
        '
        Me.AutoOpen.Checked = True
        Me.AutoOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoOpen.Location = New System.Drawing.Point(128, 384)
        Me.AutoOpen.Name = "AutoOpen"
        Me.AutoOpen.Size = New System.Drawing.Size(136, 16)
        Me.AutoOpen.TabIndex = 28
        Me.AutoOpen.Text = "新規作成時に開く"
        '
        'MarginLeft
        '
        Me.MarginLeft.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MarginLeft.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MarginLeft.Location = New System.Drawing.Point(16, 120)
        Me.MarginLeft.Name = "MarginLeft"
        Me.MarginLeft.Size = New System.Drawing.Size(48, 22)
        Me.MarginLeft.TabIndex = 29
        Me.MarginLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MarginLeft.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'MarginTop
        '
        Me.MarginTop.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MarginTop.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MarginTop.Location = New System.Drawing.Point(152, 8)
        Me.MarginTop.Name = "MarginTop"
        Me.MarginTop.Size = New System.Drawing.Size(48, 22)
        Me.MarginTop.TabIndex = 30
        Me.MarginTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MarginTop.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'MarginBottom
        '
        Me.MarginBottom.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MarginBottom.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MarginBottom.Location = New System.Drawing.Point(152, 224)
        Me.MarginBottom.Name = "MarginBottom"
        Me.MarginBottom.Size = New System.Drawing.Size(48, 22)
        Me.MarginBottom.TabIndex = 31
        Me.MarginBottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MarginBottom.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'MarginRight
        '
        Me.MarginRight.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MarginRight.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MarginRight.Location = New System.Drawing.Point(288, 120)
        Me.MarginRight.Name = "MarginRight"
        Me.MarginRight.Size = New System.Drawing.Size(48, 22)
        Me.MarginRight.TabIndex = 32
        Me.MarginRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MarginRight.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'setPaperInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(370, 419)
        Me.Controls.Add(Me.MarginRight)
        Me.Controls.Add(Me.MarginBottom)
        Me.Controls.Add(Me.MarginTop)
        Me.Controls.Add(Me.MarginLeft)
        Me.Controls.Add(Me.AutoOpen)
        Me.Controls.Add(Me.GroupSizeParts)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.mnuRedo)
        Me.Controls.Add(Me.btnStd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupGrid)
        Me.Controls.Add(Me.GroupSizeRoom)
        Me.Controls.Add(Me.GroupOrient)
        Me.Controls.Add(Me.GroupSizeZumen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setPaperInfo"
        Me.Text = "キャンバスの設定"
        Me.GroupOrient.ResumeLayout(False)
        Me.GroupSizeRoom.ResumeLayout(False)
        CType(Me.SizeRoomX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeRoomY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSizeZumen.ResumeLayout(False)
        Me.GroupGrid.ResumeLayout(False)
        Me.GroupSizeParts.ResumeLayout(False)
        CType(Me.SizeX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarginRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnStd As System.Windows.Forms.Button
    Friend WithEvents mnuRedo As System.Windows.Forms.Button
    Friend WithEvents GroupOrient As System.Windows.Forms.GroupBox
    Friend WithEvents Rand As System.Windows.Forms.RadioButton
    Friend WithEvents Port As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupGrid As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents B4 As System.Windows.Forms.RadioButton
    Friend WithEvents A4 As System.Windows.Forms.RadioButton
    Friend WithEvents PB1 As System.Windows.Forms.Label
    Friend WithEvents GroupSizeRoom As System.Windows.Forms.GroupBox
    Friend WithEvents GroupSizeZumen As System.Windows.Forms.GroupBox
    Friend WithEvents GridRoom As System.Windows.Forms.ComboBox
    Friend WithEvents GroupSizeParts As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SizeRoomX As System.Windows.Forms.NumericUpDown
    Friend WithEvents SizeRoomY As System.Windows.Forms.NumericUpDown
    Friend WithEvents SizeX As System.Windows.Forms.NumericUpDown
    Friend WithEvents SizeY As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoOpen As System.Windows.Forms.CheckBox
    Friend WithEvents MarginLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents MarginTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents MarginBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents MarginRight As System.Windows.Forms.NumericUpDown
#End Region

End Class
