Partial Class setEnv
#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabRoom = New System.Windows.Forms.TabPage
        Me.selSizePre = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.selFontSize = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.selFont = New System.Windows.Forms.ComboBox
        Me.selTextureName = New System.Windows.Forms.Label
        Me.selTexture = New System.Windows.Forms.CheckBox
        Me.dspRoomName = New System.Windows.Forms.TextBox
        Me.dspRoom = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.selHatch20 = New System.Windows.Forms.Label
        Me.selHatch19 = New System.Windows.Forms.Label
        Me.selHatch18 = New System.Windows.Forms.Label
        Me.selHatch17 = New System.Windows.Forms.Label
        Me.selHatch16 = New System.Windows.Forms.Label
        Me.selHatch14 = New System.Windows.Forms.Label
        Me.selHatch15 = New System.Windows.Forms.Label
        Me.selHatch13 = New System.Windows.Forms.Label
        Me.selHatch12 = New System.Windows.Forms.Label
        Me.selHatch11 = New System.Windows.Forms.Label
        Me.selHatch10 = New System.Windows.Forms.Label
        Me.selHatch9 = New System.Windows.Forms.Label
        Me.selHatch8 = New System.Windows.Forms.Label
        Me.selHatch6 = New System.Windows.Forms.Label
        Me.selHatch5 = New System.Windows.Forms.Label
        Me.selHatch4 = New System.Windows.Forms.Label
        Me.selHatch2 = New System.Windows.Forms.Label
        Me.selHatch1 = New System.Windows.Forms.Label
        Me.selHatch7 = New System.Windows.Forms.Label
        Me.selHatch3 = New System.Windows.Forms.Label
        Me.setColor = New System.Windows.Forms.Button
        Me.showTexture = New System.Windows.Forms.PictureBox
        Me.TreeTexture = New System.Windows.Forms.TreeView
        Me.selRoomKbn = New System.Windows.Forms.ComboBox
        Me.selRoom = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkDispDialogCompany = New System.Windows.Forms.CheckBox
        Me.btnDbPath = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.DbPath = New System.Windows.Forms.TextBox
        Me.TabGrid = New System.Windows.Forms.TabPage
        Me.chkDispDialogGrid = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.span10 = New System.Windows.Forms.Button
        Me.span6 = New System.Windows.Forms.Button
        Me.span5 = New System.Windows.Forms.Button
        Me.span4 = New System.Windows.Forms.Button
        Me.span3 = New System.Windows.Forms.Button
        Me.span2 = New System.Windows.Forms.Button
        Me.span1 = New System.Windows.Forms.Button
        Me.g1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.selLen = New System.Windows.Forms.NumericUpDown
        Me.selLenList = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabDb = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.butDown = New System.Windows.Forms.Button
        Me.butUp = New System.Windows.Forms.Button
        Me.butBackAll = New System.Windows.Forms.Button
        Me.butBack = New System.Windows.Forms.Button
        Me.ButSetAll = New System.Windows.Forms.Button
        Me.butSet = New System.Windows.Forms.Button
        Me.lstDsp = New System.Windows.Forms.ListBox
        Me.lstDb = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.selKeepRatio = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabRoom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabGrid.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.g1.SuspendLayout()
        CType(Me.selLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDb.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Location = New System.Drawing.Point(200, 384)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(128, 40)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "設定する"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(336, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 40)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "設定しないで閉じる"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabRoom)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabGrid)
        Me.TabControl1.Controls.Add(Me.TabDb)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(456, 360)
        Me.TabControl1.TabIndex = 10
        '
        'TabRoom
        '
        Me.TabRoom.BackColor = System.Drawing.SystemColors.Control
        Me.TabRoom.Controls.Add(Me.selSizePre)
        Me.TabRoom.Controls.Add(Me.Label9)
        Me.TabRoom.Controls.Add(Me.selFontSize)
        Me.TabRoom.Controls.Add(Me.Label8)
        Me.TabRoom.Controls.Add(Me.Label2)
        Me.TabRoom.Controls.Add(Me.selFont)
        Me.TabRoom.Controls.Add(Me.selTextureName)
        Me.TabRoom.Controls.Add(Me.selTexture)
        Me.TabRoom.Controls.Add(Me.dspRoomName)
        Me.TabRoom.Controls.Add(Me.dspRoom)
        Me.TabRoom.Controls.Add(Me.Panel1)
        Me.TabRoom.Controls.Add(Me.setColor)
        Me.TabRoom.Controls.Add(Me.showTexture)
        Me.TabRoom.Controls.Add(Me.TreeTexture)
        Me.TabRoom.Controls.Add(Me.selRoomKbn)
        Me.TabRoom.Controls.Add(Me.selRoom)
        Me.TabRoom.Controls.Add(Me.Label1)
        Me.TabRoom.Location = New System.Drawing.Point(4, 21)
        Me.TabRoom.Name = "TabRoom"
        Me.TabRoom.Size = New System.Drawing.Size(448, 335)
        Me.TabRoom.TabIndex = 0
        Me.TabRoom.Text = "部屋"
        '
        'selSizePre
        '
        Me.selSizePre.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selSizePre.Location = New System.Drawing.Point(12, 308)
        Me.selSizePre.MaxDropDownItems = 3
        Me.selSizePre.Name = "selSizePre"
        Me.selSizePre.Size = New System.Drawing.Size(164, 20)
        Me.selSizePre.TabIndex = 107
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 288)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(220, 16)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "部屋サイズ表示の精度　(すべての部屋)"
        '
        'selFontSize
        '
        Me.selFontSize.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFontSize.Location = New System.Drawing.Point(176, 252)
        Me.selFontSize.Name = "selFontSize"
        Me.selFontSize.Size = New System.Drawing.Size(56, 20)
        Me.selFontSize.TabIndex = 105
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 28)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "部屋名称のフォント最大サイズ　(すべての部屋)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 16)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "部屋名称のフォント　(すべての部屋)"
        '
        'selFont
        '
        Me.selFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFont.Location = New System.Drawing.Point(12, 228)
        Me.selFont.Name = "selFont"
        Me.selFont.Size = New System.Drawing.Size(220, 20)
        Me.selFont.TabIndex = 102
        '
        'selTextureName
        '
        Me.selTextureName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selTextureName.Location = New System.Drawing.Point(248, 312)
        Me.selTextureName.Name = "selTextureName"
        Me.selTextureName.Size = New System.Drawing.Size(184, 16)
        Me.selTextureName.TabIndex = 43
        '
        'selTexture
        '
        Me.selTexture.Location = New System.Drawing.Point(248, 112)
        Me.selTexture.Name = "selTexture"
        Me.selTexture.Size = New System.Drawing.Size(184, 16)
        Me.selTexture.TabIndex = 42
        Me.selTexture.Text = "模様を使う"
        '
        'dspRoomName
        '
        Me.dspRoomName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dspRoomName.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dspRoomName.Location = New System.Drawing.Point(144, 48)
        Me.dspRoomName.Name = "dspRoomName"
        Me.dspRoomName.Size = New System.Drawing.Size(80, 13)
        Me.dspRoomName.TabIndex = 41
        Me.dspRoomName.TabStop = False
        Me.dspRoomName.Text = ""
        Me.dspRoomName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dspRoom
        '
        Me.dspRoom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dspRoom.Location = New System.Drawing.Point(136, 16)
        Me.dspRoom.Name = "dspRoom"
        Me.dspRoom.Size = New System.Drawing.Size(96, 88)
        Me.dspRoom.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.selHatch20)
        Me.Panel1.Controls.Add(Me.selHatch19)
        Me.Panel1.Controls.Add(Me.selHatch18)
        Me.Panel1.Controls.Add(Me.selHatch17)
        Me.Panel1.Controls.Add(Me.selHatch16)
        Me.Panel1.Controls.Add(Me.selHatch14)
        Me.Panel1.Controls.Add(Me.selHatch15)
        Me.Panel1.Controls.Add(Me.selHatch13)
        Me.Panel1.Controls.Add(Me.selHatch12)
        Me.Panel1.Controls.Add(Me.selHatch11)
        Me.Panel1.Controls.Add(Me.selHatch10)
        Me.Panel1.Controls.Add(Me.selHatch9)
        Me.Panel1.Controls.Add(Me.selHatch8)
        Me.Panel1.Controls.Add(Me.selHatch6)
        Me.Panel1.Controls.Add(Me.selHatch5)
        Me.Panel1.Controls.Add(Me.selHatch4)
        Me.Panel1.Controls.Add(Me.selHatch2)
        Me.Panel1.Controls.Add(Me.selHatch1)
        Me.Panel1.Controls.Add(Me.selHatch7)
        Me.Panel1.Controls.Add(Me.selHatch3)
        Me.Panel1.Location = New System.Drawing.Point(248, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(184, 42)
        Me.Panel1.TabIndex = 24
        '
        'selHatch20
        '
        Me.selHatch20.BackColor = System.Drawing.Color.LightGray
        Me.selHatch20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch20.Location = New System.Drawing.Point(456, 0)
        Me.selHatch20.Name = "selHatch20"
        Me.selHatch20.Size = New System.Drawing.Size(24, 24)
        Me.selHatch20.TabIndex = 44
        '
        'selHatch19
        '
        Me.selHatch19.BackColor = System.Drawing.Color.LightGray
        Me.selHatch19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch19.Location = New System.Drawing.Point(432, 0)
        Me.selHatch19.Name = "selHatch19"
        Me.selHatch19.Size = New System.Drawing.Size(24, 24)
        Me.selHatch19.TabIndex = 43
        '
        'selHatch18
        '
        Me.selHatch18.BackColor = System.Drawing.Color.LightGray
        Me.selHatch18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch18.Location = New System.Drawing.Point(408, 0)
        Me.selHatch18.Name = "selHatch18"
        Me.selHatch18.Size = New System.Drawing.Size(24, 24)
        Me.selHatch18.TabIndex = 42
        '
        'selHatch17
        '
        Me.selHatch17.BackColor = System.Drawing.Color.LightGray
        Me.selHatch17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch17.Location = New System.Drawing.Point(384, 0)
        Me.selHatch17.Name = "selHatch17"
        Me.selHatch17.Size = New System.Drawing.Size(24, 24)
        Me.selHatch17.TabIndex = 41
        '
        'selHatch16
        '
        Me.selHatch16.BackColor = System.Drawing.Color.LightGray
        Me.selHatch16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch16.Location = New System.Drawing.Point(360, 0)
        Me.selHatch16.Name = "selHatch16"
        Me.selHatch16.Size = New System.Drawing.Size(24, 24)
        Me.selHatch16.TabIndex = 40
        '
        'selHatch14
        '
        Me.selHatch14.BackColor = System.Drawing.Color.LightGray
        Me.selHatch14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch14.Location = New System.Drawing.Point(312, 0)
        Me.selHatch14.Name = "selHatch14"
        Me.selHatch14.Size = New System.Drawing.Size(24, 24)
        Me.selHatch14.TabIndex = 39
        '
        'selHatch15
        '
        Me.selHatch15.BackColor = System.Drawing.Color.LightGray
        Me.selHatch15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch15.Location = New System.Drawing.Point(336, 0)
        Me.selHatch15.Name = "selHatch15"
        Me.selHatch15.Size = New System.Drawing.Size(24, 24)
        Me.selHatch15.TabIndex = 38
        '
        'selHatch13
        '
        Me.selHatch13.BackColor = System.Drawing.Color.LightGray
        Me.selHatch13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch13.Location = New System.Drawing.Point(288, 0)
        Me.selHatch13.Name = "selHatch13"
        Me.selHatch13.Size = New System.Drawing.Size(24, 24)
        Me.selHatch13.TabIndex = 37
        '
        'selHatch12
        '
        Me.selHatch12.BackColor = System.Drawing.Color.LightGray
        Me.selHatch12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch12.Location = New System.Drawing.Point(264, 0)
        Me.selHatch12.Name = "selHatch12"
        Me.selHatch12.Size = New System.Drawing.Size(24, 24)
        Me.selHatch12.TabIndex = 36
        '
        'selHatch11
        '
        Me.selHatch11.BackColor = System.Drawing.Color.LightGray
        Me.selHatch11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch11.Location = New System.Drawing.Point(240, 0)
        Me.selHatch11.Name = "selHatch11"
        Me.selHatch11.Size = New System.Drawing.Size(24, 24)
        Me.selHatch11.TabIndex = 35
        '
        'selHatch10
        '
        Me.selHatch10.BackColor = System.Drawing.Color.LightGray
        Me.selHatch10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch10.Location = New System.Drawing.Point(216, 0)
        Me.selHatch10.Name = "selHatch10"
        Me.selHatch10.Size = New System.Drawing.Size(24, 24)
        Me.selHatch10.TabIndex = 34
        '
        'selHatch9
        '
        Me.selHatch9.BackColor = System.Drawing.Color.LightGray
        Me.selHatch9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch9.Location = New System.Drawing.Point(192, 0)
        Me.selHatch9.Name = "selHatch9"
        Me.selHatch9.Size = New System.Drawing.Size(24, 24)
        Me.selHatch9.TabIndex = 32
        '
        'selHatch8
        '
        Me.selHatch8.BackColor = System.Drawing.Color.LightGray
        Me.selHatch8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch8.Location = New System.Drawing.Point(168, 0)
        Me.selHatch8.Name = "selHatch8"
        Me.selHatch8.Size = New System.Drawing.Size(24, 24)
        Me.selHatch8.TabIndex = 31
        '
        'selHatch6
        '
        Me.selHatch6.BackColor = System.Drawing.Color.LightGray
        Me.selHatch6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch6.Location = New System.Drawing.Point(120, 0)
        Me.selHatch6.Name = "selHatch6"
        Me.selHatch6.Size = New System.Drawing.Size(24, 24)
        Me.selHatch6.TabIndex = 29
        '
        'selHatch5
        '
        Me.selHatch5.BackColor = System.Drawing.Color.LightGray
        Me.selHatch5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch5.Location = New System.Drawing.Point(96, 0)
        Me.selHatch5.Name = "selHatch5"
        Me.selHatch5.Size = New System.Drawing.Size(24, 24)
        Me.selHatch5.TabIndex = 28
        '
        'selHatch4
        '
        Me.selHatch4.BackColor = System.Drawing.Color.LightGray
        Me.selHatch4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch4.Location = New System.Drawing.Point(72, 0)
        Me.selHatch4.Name = "selHatch4"
        Me.selHatch4.Size = New System.Drawing.Size(24, 24)
        Me.selHatch4.TabIndex = 27
        '
        'selHatch2
        '
        Me.selHatch2.BackColor = System.Drawing.Color.White
        Me.selHatch2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch2.Location = New System.Drawing.Point(24, 0)
        Me.selHatch2.Name = "selHatch2"
        Me.selHatch2.Size = New System.Drawing.Size(24, 24)
        Me.selHatch2.TabIndex = 25
        '
        'selHatch1
        '
        Me.selHatch1.BackColor = System.Drawing.Color.White
        Me.selHatch1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch1.Location = New System.Drawing.Point(0, 0)
        Me.selHatch1.Name = "selHatch1"
        Me.selHatch1.Size = New System.Drawing.Size(24, 24)
        Me.selHatch1.TabIndex = 24
        '
        'selHatch7
        '
        Me.selHatch7.BackColor = System.Drawing.Color.LightGray
        Me.selHatch7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch7.Location = New System.Drawing.Point(144, 0)
        Me.selHatch7.Name = "selHatch7"
        Me.selHatch7.Size = New System.Drawing.Size(24, 24)
        Me.selHatch7.TabIndex = 30
        '
        'selHatch3
        '
        Me.selHatch3.BackColor = System.Drawing.Color.LightGray
        Me.selHatch3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.selHatch3.Location = New System.Drawing.Point(48, 0)
        Me.selHatch3.Name = "selHatch3"
        Me.selHatch3.Size = New System.Drawing.Size(24, 24)
        Me.selHatch3.TabIndex = 26
        '
        'setColor
        '
        Me.setColor.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.setColor.Location = New System.Drawing.Point(248, 16)
        Me.setColor.Name = "setColor"
        Me.setColor.Size = New System.Drawing.Size(72, 32)
        Me.setColor.TabIndex = 13
        Me.setColor.Text = "部屋の色"
        '
        'showTexture
        '
        Me.showTexture.BackColor = System.Drawing.SystemColors.Control
        Me.showTexture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.showTexture.Location = New System.Drawing.Point(136, 116)
        Me.showTexture.Name = "showTexture"
        Me.showTexture.Size = New System.Drawing.Size(96, 88)
        Me.showTexture.TabIndex = 12
        Me.showTexture.TabStop = False
        '
        'TreeTexture
        '
        Me.TreeTexture.ImageIndex = -1
        Me.TreeTexture.Location = New System.Drawing.Point(248, 128)
        Me.TreeTexture.Name = "TreeTexture"
        Me.TreeTexture.SelectedImageIndex = -1
        Me.TreeTexture.Size = New System.Drawing.Size(184, 184)
        Me.TreeTexture.TabIndex = 11
        '
        'selRoomKbn
        '
        Me.selRoomKbn.Location = New System.Drawing.Point(8, 16)
        Me.selRoomKbn.Name = "selRoomKbn"
        Me.selRoomKbn.Size = New System.Drawing.Size(112, 20)
        Me.selRoomKbn.TabIndex = 10
        Me.selRoomKbn.Text = "すべて"
        Me.selRoomKbn.Visible = False
        '
        'selRoom
        '
        Me.selRoom.ItemHeight = 12
        Me.selRoom.Location = New System.Drawing.Point(8, 20)
        Me.selRoom.Name = "selRoom"
        Me.selRoom.Size = New System.Drawing.Size(112, 184)
        Me.selRoom.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(408, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 24)
        Me.Label1.TabIndex = 40
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkDispDialogCompany)
        Me.TabPage1.Controls.Add(Me.btnDbPath)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.DbPath)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(448, 335)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "データベース"
        '
        'chkDispDialogCompany
        '
        Me.chkDispDialogCompany.Location = New System.Drawing.Point(24, 296)
        Me.chkDispDialogCompany.Name = "chkDispDialogCompany"
        Me.chkDispDialogCompany.Size = New System.Drawing.Size(344, 24)
        Me.chkDispDialogCompany.TabIndex = 62
        Me.chkDispDialogCompany.Text = "自社情報未登録時にダイアログを表示する"
        '
        'btnDbPath
        '
        Me.btnDbPath.BackColor = System.Drawing.Color.Silver
        Me.btnDbPath.Location = New System.Drawing.Point(376, 40)
        Me.btnDbPath.Name = "btnDbPath"
        Me.btnDbPath.Size = New System.Drawing.Size(40, 24)
        Me.btnDbPath.TabIndex = 2
        Me.btnDbPath.Text = "変更"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "データベース【SuperV3.mdb】の格納先"
        '
        'DbPath
        '
        Me.DbPath.Location = New System.Drawing.Point(16, 40)
        Me.DbPath.Name = "DbPath"
        Me.DbPath.Size = New System.Drawing.Size(352, 19)
        Me.DbPath.TabIndex = 0
        Me.DbPath.Text = "DbPath"
        '
        'TabGrid
        '
        Me.TabGrid.Controls.Add(Me.chkDispDialogGrid)
        Me.TabGrid.Controls.Add(Me.GroupBox1)
        Me.TabGrid.Controls.Add(Me.g1)
        Me.TabGrid.Location = New System.Drawing.Point(4, 21)
        Me.TabGrid.Name = "TabGrid"
        Me.TabGrid.Size = New System.Drawing.Size(448, 335)
        Me.TabGrid.TabIndex = 2
        Me.TabGrid.Text = "グリッド"
        '
        'chkDispDialogGrid
        '
        Me.chkDispDialogGrid.Location = New System.Drawing.Point(24, 296)
        Me.chkDispDialogGrid.Name = "chkDispDialogGrid"
        Me.chkDispDialogGrid.Size = New System.Drawing.Size(344, 24)
        Me.chkDispDialogGrid.TabIndex = 61
        Me.chkDispDialogGrid.Text = "間取図の新規作成時にダイアログを表示する"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.span10)
        Me.GroupBox1.Controls.Add(Me.span6)
        Me.GroupBox1.Controls.Add(Me.span5)
        Me.GroupBox1.Controls.Add(Me.span4)
        Me.GroupBox1.Controls.Add(Me.span3)
        Me.GroupBox1.Controls.Add(Me.span2)
        Me.GroupBox1.Controls.Add(Me.span1)
        Me.GroupBox1.Location = New System.Drawing.Point(224, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 56)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "半間の分割数"
        '
        'span10
        '
        Me.span10.BackColor = System.Drawing.Color.Silver
        Me.span10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span10.Location = New System.Drawing.Point(112, 20)
        Me.span10.Name = "span10"
        Me.span10.Size = New System.Drawing.Size(32, 24)
        Me.span10.TabIndex = 60
        Me.span10.Text = "10"
        '
        'span6
        '
        Me.span6.BackColor = System.Drawing.Color.Silver
        Me.span6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span6.Location = New System.Drawing.Point(96, 20)
        Me.span6.Name = "span6"
        Me.span6.Size = New System.Drawing.Size(16, 24)
        Me.span6.TabIndex = 55
        Me.span6.Text = "6"
        '
        'span5
        '
        Me.span5.BackColor = System.Drawing.Color.Silver
        Me.span5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span5.Location = New System.Drawing.Point(80, 20)
        Me.span5.Name = "span5"
        Me.span5.Size = New System.Drawing.Size(16, 24)
        Me.span5.TabIndex = 54
        Me.span5.Text = "5"
        '
        'span4
        '
        Me.span4.BackColor = System.Drawing.Color.Silver
        Me.span4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span4.Location = New System.Drawing.Point(64, 20)
        Me.span4.Name = "span4"
        Me.span4.Size = New System.Drawing.Size(16, 24)
        Me.span4.TabIndex = 53
        Me.span4.Text = "4"
        '
        'span3
        '
        Me.span3.BackColor = System.Drawing.Color.Silver
        Me.span3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span3.Location = New System.Drawing.Point(48, 20)
        Me.span3.Name = "span3"
        Me.span3.Size = New System.Drawing.Size(16, 24)
        Me.span3.TabIndex = 52
        Me.span3.Text = "3"
        '
        'span2
        '
        Me.span2.BackColor = System.Drawing.Color.Silver
        Me.span2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span2.Location = New System.Drawing.Point(32, 20)
        Me.span2.Name = "span2"
        Me.span2.Size = New System.Drawing.Size(16, 24)
        Me.span2.TabIndex = 51
        Me.span2.Text = "2"
        '
        'span1
        '
        Me.span1.BackColor = System.Drawing.Color.Silver
        Me.span1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span1.Location = New System.Drawing.Point(16, 20)
        Me.span1.Name = "span1"
        Me.span1.Size = New System.Drawing.Size(16, 24)
        Me.span1.TabIndex = 50
        Me.span1.Text = "1"
        '
        'g1
        '
        Me.g1.Controls.Add(Me.Label4)
        Me.g1.Controls.Add(Me.selLen)
        Me.g1.Controls.Add(Me.selLenList)
        Me.g1.Controls.Add(Me.Label3)
        Me.g1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.g1.Location = New System.Drawing.Point(24, 24)
        Me.g1.Name = "g1"
        Me.g1.Size = New System.Drawing.Size(168, 160)
        Me.g1.TabIndex = 51
        Me.g1.TabStop = False
        Me.g1.Text = "半間の長さ"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(16, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "↑クリックして選択"
        '
        'selLen
        '
        Me.selLen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selLen.ForeColor = System.Drawing.Color.Black
        Me.selLen.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.selLen.Location = New System.Drawing.Point(16, 24)
        Me.selLen.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.selLen.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.selLen.Name = "selLen"
        Me.selLen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.selLen.Size = New System.Drawing.Size(80, 22)
        Me.selLen.TabIndex = 54
        Me.selLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.selLen.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.selLen.Value = New Decimal(New Integer() {900, 0, 0, 0})
        '
        'selLenList
        '
        Me.selLenList.ItemHeight = 15
        Me.selLenList.Location = New System.Drawing.Point(16, 56)
        Me.selLenList.Name = "selLenList"
        Me.selLenList.Size = New System.Drawing.Size(80, 64)
        Me.selLenList.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(104, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 24)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "ｍｍ"
        '
        'TabDb
        '
        Me.TabDb.Controls.Add(Me.Label5)
        Me.TabDb.Controls.Add(Me.Label6)
        Me.TabDb.Controls.Add(Me.butDown)
        Me.TabDb.Controls.Add(Me.butUp)
        Me.TabDb.Controls.Add(Me.butBackAll)
        Me.TabDb.Controls.Add(Me.butBack)
        Me.TabDb.Controls.Add(Me.ButSetAll)
        Me.TabDb.Controls.Add(Me.butSet)
        Me.TabDb.Controls.Add(Me.lstDsp)
        Me.TabDb.Controls.Add(Me.lstDb)
        Me.TabDb.Location = New System.Drawing.Point(4, 21)
        Me.TabDb.Name = "TabDb"
        Me.TabDb.Size = New System.Drawing.Size(448, 335)
        Me.TabDb.TabIndex = 3
        Me.TabDb.Text = "表示項目設定"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(252, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "表示項目一覧"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "表示項目候補一覧"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butDown
        '
        Me.butDown.BackColor = System.Drawing.Color.Silver
        Me.butDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butDown.Location = New System.Drawing.Point(412, 80)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(24, 23)
        Me.butDown.TabIndex = 10
        Me.butDown.Text = "↓"
        '
        'butUp
        '
        Me.butUp.BackColor = System.Drawing.Color.Silver
        Me.butUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUp.Location = New System.Drawing.Point(412, 40)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(24, 23)
        Me.butUp.TabIndex = 9
        Me.butUp.Text = "↑"
        '
        'butBackAll
        '
        Me.butBackAll.BackColor = System.Drawing.Color.Silver
        Me.butBackAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butBackAll.Location = New System.Drawing.Point(184, 216)
        Me.butBackAll.Name = "butBackAll"
        Me.butBackAll.Size = New System.Drawing.Size(56, 23)
        Me.butBackAll.TabIndex = 8
        Me.butBackAll.Text = "<<"
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.Silver
        Me.butBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butBack.Location = New System.Drawing.Point(184, 176)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(56, 23)
        Me.butBack.TabIndex = 7
        Me.butBack.Text = "<"
        '
        'ButSetAll
        '
        Me.ButSetAll.BackColor = System.Drawing.Color.Silver
        Me.ButSetAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetAll.Location = New System.Drawing.Point(184, 108)
        Me.ButSetAll.Name = "ButSetAll"
        Me.ButSetAll.Size = New System.Drawing.Size(56, 23)
        Me.ButSetAll.TabIndex = 6
        Me.ButSetAll.Text = ">>"
        '
        'butSet
        '
        Me.butSet.BackColor = System.Drawing.Color.Silver
        Me.butSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butSet.Location = New System.Drawing.Point(184, 68)
        Me.butSet.Name = "butSet"
        Me.butSet.Size = New System.Drawing.Size(56, 23)
        Me.butSet.TabIndex = 5
        Me.butSet.Text = ">"
        '
        'lstDsp
        '
        Me.lstDsp.ItemHeight = 12
        Me.lstDsp.Location = New System.Drawing.Point(252, 32)
        Me.lstDsp.Name = "lstDsp"
        Me.lstDsp.Size = New System.Drawing.Size(156, 244)
        Me.lstDsp.TabIndex = 2
        '
        'lstDb
        '
        Me.lstDb.ItemHeight = 12
        Me.lstDb.Location = New System.Drawing.Point(20, 32)
        Me.lstDb.Name = "lstDb"
        Me.lstDb.Size = New System.Drawing.Size(156, 244)
        Me.lstDb.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RadioButton12)
        Me.TabPage2.Controls.Add(Me.RadioButton11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.RadioButton10)
        Me.TabPage2.Controls.Add(Me.RadioButton9)
        Me.TabPage2.Controls.Add(Me.RadioButton8)
        Me.TabPage2.Controls.Add(Me.RadioButton7)
        Me.TabPage2.Controls.Add(Me.RadioButton6)
        Me.TabPage2.Controls.Add(Me.RadioButton5)
        Me.TabPage2.Controls.Add(Me.RadioButton4)
        Me.TabPage2.Controls.Add(Me.RadioButton3)
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(448, 335)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = "画面の基本色"
        '
        'RadioButton12
        '
        Me.RadioButton12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton12.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton12.Location = New System.Drawing.Point(216, 56)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton12.TabIndex = 12
        '
        'RadioButton11
        '
        Me.RadioButton11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RadioButton11.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton11.Location = New System.Drawing.Point(272, 104)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton11.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(48, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(328, 24)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "画面の基本色を変更する場合、選択してください"
        '
        'RadioButton10
        '
        Me.RadioButton10.BackColor = System.Drawing.Color.Khaki
        Me.RadioButton10.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton10.Location = New System.Drawing.Point(216, 104)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton10.TabIndex = 9
        '
        'RadioButton9
        '
        Me.RadioButton9.BackColor = System.Drawing.Color.MistyRose
        Me.RadioButton9.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton9.Location = New System.Drawing.Point(160, 104)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton9.TabIndex = 8
        '
        'RadioButton8
        '
        Me.RadioButton8.BackColor = System.Drawing.Color.Wheat
        Me.RadioButton8.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton8.Location = New System.Drawing.Point(104, 56)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton8.TabIndex = 7
        '
        'RadioButton7
        '
        Me.RadioButton7.BackColor = System.Drawing.Color.LightPink
        Me.RadioButton7.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton7.Location = New System.Drawing.Point(104, 104)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton7.TabIndex = 6
        '
        'RadioButton6
        '
        Me.RadioButton6.BackColor = System.Drawing.Color.Thistle
        Me.RadioButton6.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton6.Location = New System.Drawing.Point(48, 104)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton6.TabIndex = 5
        '
        'RadioButton5
        '
        Me.RadioButton5.BackColor = System.Drawing.Color.Lavender
        Me.RadioButton5.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton5.Location = New System.Drawing.Point(272, 56)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton5.TabIndex = 4
        '
        'RadioButton4
        '
        Me.RadioButton4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RadioButton4.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton4.Location = New System.Drawing.Point(328, 56)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton4.TabIndex = 3
        '
        'RadioButton3
        '
        Me.RadioButton3.BackColor = System.Drawing.Color.PaleGreen
        Me.RadioButton3.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton3.Location = New System.Drawing.Point(328, 104)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton3.TabIndex = 2
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.Bisque
        Me.RadioButton2.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton2.Location = New System.Drawing.Point(160, 56)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton2.TabIndex = 1
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.Tan
        Me.RadioButton1.ForeColor = System.Drawing.Color.Tan
        Me.RadioButton1.Location = New System.Drawing.Point(48, 56)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(48, 32)
        Me.RadioButton1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.selKeepRatio)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(448, 335)
        Me.TabPage3.TabIndex = 6
        Me.TabPage3.Text = "下絵"
        '
        'selKeepRatio
        '
        Me.selKeepRatio.Location = New System.Drawing.Point(32, 32)
        Me.selKeepRatio.Name = "selKeepRatio"
        Me.selKeepRatio.Size = New System.Drawing.Size(176, 16)
        Me.selKeepRatio.TabIndex = 0
        Me.selKeepRatio.Text = "下絵の縦横比を保持する"
        '
        'setEnv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(474, 435)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setEnv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "各種設定"
        Me.TabControl1.ResumeLayout(False)
        Me.TabRoom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabGrid.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.g1.ResumeLayout(False)
        CType(Me.selLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDb.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    'フォームをオーバーロードして dispose を適切にクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 次のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabRoom As System.Windows.Forms.TabPage
    Friend WithEvents selRoomKbn As System.Windows.Forms.ComboBox
    Friend WithEvents selRoom As System.Windows.Forms.ListBox
    Friend WithEvents setColor As System.Windows.Forms.Button
    Friend WithEvents showTexture As System.Windows.Forms.PictureBox
    Friend WithEvents TreeTexture As System.Windows.Forms.TreeView
    Friend WithEvents TabGrid As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents selHatch1 As System.Windows.Forms.Label
    Friend WithEvents selHatch9 As System.Windows.Forms.Label
    Friend WithEvents selHatch8 As System.Windows.Forms.Label
    Friend WithEvents selHatch7 As System.Windows.Forms.Label
    Friend WithEvents selHatch6 As System.Windows.Forms.Label
    Friend WithEvents selHatch5 As System.Windows.Forms.Label
    Friend WithEvents selHatch4 As System.Windows.Forms.Label
    Friend WithEvents selHatch3 As System.Windows.Forms.Label
    Friend WithEvents selHatch2 As System.Windows.Forms.Label
    Friend WithEvents dspRoom As System.Windows.Forms.Label
    Friend WithEvents selHatch10 As System.Windows.Forms.Label
    Friend WithEvents selHatch11 As System.Windows.Forms.Label
    Friend WithEvents selHatch12 As System.Windows.Forms.Label
    Friend WithEvents selHatch13 As System.Windows.Forms.Label
    Friend WithEvents selHatch15 As System.Windows.Forms.Label
    Friend WithEvents selHatch14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents selHatch16 As System.Windows.Forms.Label
    Friend WithEvents selHatch17 As System.Windows.Forms.Label
    Friend WithEvents selHatch18 As System.Windows.Forms.Label
    Friend WithEvents selHatch19 As System.Windows.Forms.Label
    Friend WithEvents selHatch20 As System.Windows.Forms.Label
    Friend WithEvents dspRoomName As System.Windows.Forms.TextBox
    Friend WithEvents selTexture As System.Windows.Forms.CheckBox
    Friend WithEvents selTextureName As System.Windows.Forms.Label
    Friend WithEvents g1 As System.Windows.Forms.GroupBox
    Friend WithEvents selLenList As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents selLen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents span6 As System.Windows.Forms.Button
    Friend WithEvents span5 As System.Windows.Forms.Button
    Friend WithEvents span4 As System.Windows.Forms.Button
    Friend WithEvents span3 As System.Windows.Forms.Button
    Friend WithEvents span2 As System.Windows.Forms.Button
    Friend WithEvents span1 As System.Windows.Forms.Button
    Friend WithEvents span10 As System.Windows.Forms.Button
    Friend WithEvents selFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabDb As System.Windows.Forms.TabPage
    Friend WithEvents lstDb As System.Windows.Forms.ListBox
    Friend WithEvents lstDsp As System.Windows.Forms.ListBox
    Friend WithEvents butBackAll As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents ButSetAll As System.Windows.Forms.Button
    Friend WithEvents butSet As System.Windows.Forms.Button
    Friend WithEvents butDown As System.Windows.Forms.Button
    Friend WithEvents butUp As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnDbPath As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents selFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents selSizePre As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents selKeepRatio As System.Windows.Forms.CheckBox
    Friend WithEvents chkDispDialogGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chkDispDialogCompany As System.Windows.Forms.CheckBox
#End Region

End Class
