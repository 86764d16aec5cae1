Partial Public Class setImageInfo
  Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOk As System.Windows.Forms.Button
  Friend WithEvents sizeCapasity As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents sizeX As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents typeJpeg As System.Windows.Forms.RadioButton
  Friend WithEvents typeBmp As System.Windows.Forms.RadioButton
  Friend WithEvents typeGif As System.Windows.Forms.RadioButton
  Friend WithEvents GroupJpeg As System.Windows.Forms.GroupBox
  Friend WithEvents selSize1 As System.Windows.Forms.RadioButton
  Friend WithEvents selSize2 As System.Windows.Forms.RadioButton
  Friend WithEvents sizeY As System.Windows.Forms.NumericUpDown
  Friend WithEvents typePng As System.Windows.Forms.RadioButton
  Friend WithEvents typeTiff As System.Windows.Forms.RadioButton
  Friend WithEvents chkTrim As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents sel120 As System.Windows.Forms.RadioButton
  Friend WithEvents sel240 As System.Windows.Forms.RadioButton
  Friend WithEvents sel280 As System.Windows.Forms.RadioButton
  Friend WithEvents sel600 As System.Windows.Forms.RadioButton
  Friend WithEvents sel300 As System.Windows.Forms.RadioButton
  Friend WithEvents typeEmf As System.Windows.Forms.RadioButton
  Friend WithEvents sel640 As System.Windows.Forms.RadioButton
  Friend WithEvents sel500 As System.Windows.Forms.RadioButton
  Friend WithEvents typeJpg As System.Windows.Forms.RadioButton
  Friend WithEvents selA4p As System.Windows.Forms.RadioButton
  Friend WithEvents selA4r As System.Windows.Forms.RadioButton
  Friend WithEvents selB4p As System.Windows.Forms.RadioButton
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents selB4r As System.Windows.Forms.RadioButton
#End Region

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnOk = New System.Windows.Forms.Button
    Me.GroupJpeg = New System.Windows.Forms.GroupBox
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.selB4r = New System.Windows.Forms.RadioButton
    Me.selB4p = New System.Windows.Forms.RadioButton
    Me.selA4r = New System.Windows.Forms.RadioButton
    Me.selA4p = New System.Windows.Forms.RadioButton
    Me.sel640 = New System.Windows.Forms.RadioButton
    Me.sel300 = New System.Windows.Forms.RadioButton
    Me.sel500 = New System.Windows.Forms.RadioButton
    Me.sel600 = New System.Windows.Forms.RadioButton
    Me.sel280 = New System.Windows.Forms.RadioButton
    Me.sel240 = New System.Windows.Forms.RadioButton
    Me.sel120 = New System.Windows.Forms.RadioButton
    Me.sizeY = New System.Windows.Forms.NumericUpDown
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.sizeX = New System.Windows.Forms.NumericUpDown
    Me.Label1 = New System.Windows.Forms.Label
    Me.sizeCapasity = New System.Windows.Forms.NumericUpDown
    Me.selSize1 = New System.Windows.Forms.RadioButton
    Me.selSize2 = New System.Windows.Forms.RadioButton
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.typeJpg = New System.Windows.Forms.RadioButton
    Me.typeEmf = New System.Windows.Forms.RadioButton
    Me.typeTiff = New System.Windows.Forms.RadioButton
    Me.typePng = New System.Windows.Forms.RadioButton
    Me.typeGif = New System.Windows.Forms.RadioButton
    Me.typeJpeg = New System.Windows.Forms.RadioButton
    Me.typeBmp = New System.Windows.Forms.RadioButton
    Me.chkTrim = New System.Windows.Forms.CheckBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.GroupJpeg.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.sizeY, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.sizeX, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.sizeCapasity, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
    Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.btnCancel.Location = New System.Drawing.Point(216, 152)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(80, 24)
    Me.btnCancel.TabIndex = 5
    Me.btnCancel.Text = "閉じる"
    Me.btnCancel.UseVisualStyleBackColor = False
    '
    'btnOk
    '
    Me.btnOk.BackColor = System.Drawing.SystemColors.Control
    Me.btnOk.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.btnOk.Location = New System.Drawing.Point(128, 152)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(80, 24)
    Me.btnOk.TabIndex = 4
    Me.btnOk.Text = "保存"
    Me.btnOk.UseVisualStyleBackColor = False
    '
    'GroupJpeg
    '
    Me.GroupJpeg.Controls.Add(Me.Label6)
    Me.GroupJpeg.Controls.Add(Me.Label5)
    Me.GroupJpeg.Controls.Add(Me.Label4)
    Me.GroupJpeg.Controls.Add(Me.GroupBox1)
    Me.GroupJpeg.Controls.Add(Me.sizeY)
    Me.GroupJpeg.Controls.Add(Me.Label3)
    Me.GroupJpeg.Controls.Add(Me.Label2)
    Me.GroupJpeg.Controls.Add(Me.sizeX)
    Me.GroupJpeg.Controls.Add(Me.Label1)
    Me.GroupJpeg.Controls.Add(Me.sizeCapasity)
    Me.GroupJpeg.Controls.Add(Me.selSize1)
    Me.GroupJpeg.Controls.Add(Me.selSize2)
    Me.GroupJpeg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupJpeg.ForeColor = System.Drawing.Color.Blue
    Me.GroupJpeg.Location = New System.Drawing.Point(16, 184)
    Me.GroupJpeg.Name = "GroupJpeg"
    Me.GroupJpeg.Size = New System.Drawing.Size(280, 392)
    Me.GroupJpeg.TabIndex = 13
    Me.GroupJpeg.TabStop = False
    Me.GroupJpeg.Text = "画像（イメージ）の大きさ"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.selB4r)
    Me.GroupBox1.Controls.Add(Me.selB4p)
    Me.GroupBox1.Controls.Add(Me.selA4r)
    Me.GroupBox1.Controls.Add(Me.selA4p)
    Me.GroupBox1.Controls.Add(Me.sel640)
    Me.GroupBox1.Controls.Add(Me.sel300)
    Me.GroupBox1.Controls.Add(Me.sel500)
    Me.GroupBox1.Controls.Add(Me.sel600)
    Me.GroupBox1.Controls.Add(Me.sel280)
    Me.GroupBox1.Controls.Add(Me.sel240)
    Me.GroupBox1.Controls.Add(Me.sel120)
    Me.GroupBox1.ForeColor = System.Drawing.Color.DarkBlue
    Me.GroupBox1.Location = New System.Drawing.Point(40, 88)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(224, 224)
    Me.GroupBox1.TabIndex = 24
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "ワンタッチ指定"
    '
    'selB4r
    '
    Me.selB4r.Location = New System.Drawing.Point(8, 192)
    Me.selB4r.Name = "selB4r"
    Me.selB4r.Size = New System.Drawing.Size(192, 24)
    Me.selB4r.TabIndex = 28
    Me.selB4r.Text = "Ｂ４ヨコ　1033×731"
    '
    'selB4p
    '
    Me.selB4p.Location = New System.Drawing.Point(8, 168)
    Me.selB4p.Name = "selB4p"
    Me.selB4p.Size = New System.Drawing.Size(192, 24)
    Me.selB4p.TabIndex = 27
    Me.selB4p.Text = "Ｂ４タテ　731×1033"
    '
    'selA4r
    '
    Me.selA4r.Location = New System.Drawing.Point(8, 144)
    Me.selA4r.Name = "selA4r"
    Me.selA4r.Size = New System.Drawing.Size(192, 24)
    Me.selA4r.TabIndex = 26
    Me.selA4r.Text = "Ａ４ヨコ　844×597"
    '
    'selA4p
    '
    Me.selA4p.Location = New System.Drawing.Point(8, 120)
    Me.selA4p.Name = "selA4p"
    Me.selA4p.Size = New System.Drawing.Size(192, 24)
    Me.selA4p.TabIndex = 25
    Me.selA4p.Text = "Ａ４タテ　597×844"
    '
    'sel640
    '
    Me.sel640.Location = New System.Drawing.Point(112, 48)
    Me.sel640.Name = "sel640"
    Me.sel640.Size = New System.Drawing.Size(92, 24)
    Me.sel640.TabIndex = 22
    Me.sel640.Text = "640×480"
    '
    'sel300
    '
    Me.sel300.Location = New System.Drawing.Point(8, 96)
    Me.sel300.Name = "sel300"
    Me.sel300.Size = New System.Drawing.Size(92, 24)
    Me.sel300.TabIndex = 21
    Me.sel300.Text = "300×300"
    '
    'sel500
    '
    Me.sel500.Location = New System.Drawing.Point(112, 72)
    Me.sel500.Name = "sel500"
    Me.sel500.Size = New System.Drawing.Size(92, 24)
    Me.sel500.TabIndex = 23
    Me.sel500.Text = "500×500"
    '
    'sel600
    '
    Me.sel600.Location = New System.Drawing.Point(112, 96)
    Me.sel600.Name = "sel600"
    Me.sel600.Size = New System.Drawing.Size(92, 24)
    Me.sel600.TabIndex = 24
    Me.sel600.Text = "600×600"
    '
    'sel280
    '
    Me.sel280.Location = New System.Drawing.Point(8, 72)
    Me.sel280.Name = "sel280"
    Me.sel280.Size = New System.Drawing.Size(92, 24)
    Me.sel280.TabIndex = 20
    Me.sel280.Text = "280×280"
    '
    'sel240
    '
    Me.sel240.Location = New System.Drawing.Point(8, 48)
    Me.sel240.Name = "sel240"
    Me.sel240.Size = New System.Drawing.Size(92, 24)
    Me.sel240.TabIndex = 19
    Me.sel240.Text = "240×180"
    '
    'sel120
    '
    Me.sel120.Location = New System.Drawing.Point(8, 24)
    Me.sel120.Name = "sel120"
    Me.sel120.Size = New System.Drawing.Size(208, 24)
    Me.sel120.TabIndex = 18
    Me.sel120.Text = "120×120【携帯サイズ】"
    '
    'sizeY
    '
    Me.sizeY.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.sizeY.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeY.Location = New System.Drawing.Point(192, 48)
    Me.sizeY.Maximum = New Decimal(New Integer() {1280, 0, 0, 0})
    Me.sizeY.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeY.Name = "sizeY"
    Me.sizeY.Size = New System.Drawing.Size(64, 22)
    Me.sizeY.TabIndex = 23
    Me.sizeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.sizeY.Value = New Decimal(New Integer() {600, 0, 0, 0})
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
    Me.Label3.Location = New System.Drawing.Point(32, 48)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(32, 24)
    Me.Label3.TabIndex = 22
    Me.Label3.Text = "ヨコ"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
    Me.Label2.Location = New System.Drawing.Point(136, 48)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(48, 24)
    Me.Label2.TabIndex = 21
    Me.Label2.Text = "× タテ"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'sizeX
    '
    Me.sizeX.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.sizeX.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeX.Location = New System.Drawing.Point(64, 48)
    Me.sizeX.Maximum = New Decimal(New Integer() {1280, 0, 0, 0})
    Me.sizeX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeX.Name = "sizeX"
    Me.sizeX.Size = New System.Drawing.Size(64, 22)
    Me.sizeX.TabIndex = 20
    Me.sizeX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.sizeX.Value = New Decimal(New Integer() {600, 0, 0, 0})
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
    Me.Label1.Location = New System.Drawing.Point(136, 352)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(120, 24)
    Me.Label1.TabIndex = 19
    Me.Label1.Text = "キロバイト【ＫＢ】"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Label1.Visible = False
    '
    'sizeCapasity
    '
    Me.sizeCapasity.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.sizeCapasity.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeCapasity.Location = New System.Drawing.Point(64, 352)
    Me.sizeCapasity.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
    Me.sizeCapasity.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
    Me.sizeCapasity.Name = "sizeCapasity"
    Me.sizeCapasity.Size = New System.Drawing.Size(64, 22)
    Me.sizeCapasity.TabIndex = 18
    Me.sizeCapasity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.sizeCapasity.Value = New Decimal(New Integer() {30, 0, 0, 0})
    Me.sizeCapasity.Visible = False
    '
    'selSize1
    '
    Me.selSize1.Checked = True
    Me.selSize1.ForeColor = System.Drawing.Color.DarkBlue
    Me.selSize1.Location = New System.Drawing.Point(16, 24)
    Me.selSize1.Name = "selSize1"
    Me.selSize1.Size = New System.Drawing.Size(216, 24)
    Me.selSize1.TabIndex = 17
    Me.selSize1.TabStop = True
    Me.selSize1.Text = "タテヨコのサイズを指定"
    '
    'selSize2
    '
    Me.selSize2.ForeColor = System.Drawing.Color.DarkBlue
    Me.selSize2.Location = New System.Drawing.Point(16, 328)
    Me.selSize2.Name = "selSize2"
    Me.selSize2.Size = New System.Drawing.Size(176, 24)
    Me.selSize2.TabIndex = 13
    Me.selSize2.Text = "ファイル容量を指定"
    Me.selSize2.Visible = False
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.typeJpg)
    Me.GroupBox2.Controls.Add(Me.typeEmf)
    Me.GroupBox2.Controls.Add(Me.typeTiff)
    Me.GroupBox2.Controls.Add(Me.typePng)
    Me.GroupBox2.Controls.Add(Me.typeGif)
    Me.GroupBox2.Controls.Add(Me.typeJpeg)
    Me.GroupBox2.Controls.Add(Me.typeBmp)
    Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
    Me.GroupBox2.Location = New System.Drawing.Point(16, 8)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(280, 128)
    Me.GroupBox2.TabIndex = 14
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "画像（イメージ）の種類"
    '
    'typeJpg
    '
    Me.typeJpg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.typeJpg.ForeColor = System.Drawing.Color.Blue
    Me.typeJpg.Location = New System.Drawing.Point(16, 24)
    Me.typeJpg.Name = "typeJpg"
    Me.typeJpg.Size = New System.Drawing.Size(120, 24)
    Me.typeJpg.TabIndex = 17
    Me.typeJpg.Text = "ＪＰＧ形式"
    '
    'typeEmf
    '
    Me.typeEmf.ForeColor = System.Drawing.Color.DarkBlue
    Me.typeEmf.Location = New System.Drawing.Point(144, 72)
    Me.typeEmf.Name = "typeEmf"
    Me.typeEmf.Size = New System.Drawing.Size(120, 24)
    Me.typeEmf.TabIndex = 22
    Me.typeEmf.Text = "ＥＭＦ形式"
    '
    'typeTiff
    '
    Me.typeTiff.ForeColor = System.Drawing.Color.DarkBlue
    Me.typeTiff.Location = New System.Drawing.Point(144, 48)
    Me.typeTiff.Name = "typeTiff"
    Me.typeTiff.Size = New System.Drawing.Size(120, 24)
    Me.typeTiff.TabIndex = 20
    Me.typeTiff.Text = "ＴＩＦＦ形式"
    '
    'typePng
    '
    Me.typePng.ForeColor = System.Drawing.Color.DarkBlue
    Me.typePng.Location = New System.Drawing.Point(16, 96)
    Me.typePng.Name = "typePng"
    Me.typePng.Size = New System.Drawing.Size(120, 24)
    Me.typePng.TabIndex = 23
    Me.typePng.Text = "ＰＮＧ形式"
    '
    'typeGif
    '
    Me.typeGif.ForeColor = System.Drawing.Color.DarkBlue
    Me.typeGif.Location = New System.Drawing.Point(16, 72)
    Me.typeGif.Name = "typeGif"
    Me.typeGif.Size = New System.Drawing.Size(120, 24)
    Me.typeGif.TabIndex = 21
    Me.typeGif.Text = "ＧＩＦ形式"
    '
    'typeJpeg
    '
    Me.typeJpeg.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.typeJpeg.ForeColor = System.Drawing.Color.Blue
    Me.typeJpeg.Location = New System.Drawing.Point(144, 24)
    Me.typeJpeg.Name = "typeJpeg"
    Me.typeJpeg.Size = New System.Drawing.Size(120, 24)
    Me.typeJpeg.TabIndex = 18
    Me.typeJpeg.Text = "ＪＰＥＧ形式"
    '
    'typeBmp
    '
    Me.typeBmp.ForeColor = System.Drawing.Color.DarkBlue
    Me.typeBmp.Location = New System.Drawing.Point(16, 48)
    Me.typeBmp.Name = "typeBmp"
    Me.typeBmp.Size = New System.Drawing.Size(120, 24)
    Me.typeBmp.TabIndex = 19
    Me.typeBmp.Text = "ＢＭＰ形式"
    '
    'chkTrim
    '
    Me.chkTrim.Checked = True
    Me.chkTrim.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkTrim.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.chkTrim.ForeColor = System.Drawing.Color.Blue
    Me.chkTrim.Location = New System.Drawing.Point(16, 152)
    Me.chkTrim.Name = "chkTrim"
    Me.chkTrim.Size = New System.Drawing.Size(96, 24)
    Me.chkTrim.TabIndex = 15
    Me.chkTrim.Text = "余白をとる"
    Me.chkTrim.Visible = False
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label4.Location = New System.Drawing.Point(6, 324)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(221, 12)
    Me.Label4.TabIndex = 25
    Me.Label4.Text = "※販売図面を画像に変換されるときは、"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label5.Location = New System.Drawing.Point(14, 339)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(257, 12)
    Me.Label5.TabIndex = 26
    Me.Label5.Text = "『A4タテ』『A4ヨコ』『B4タテ』『B4ヨコ』の"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label6.Location = New System.Drawing.Point(19, 351)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(173, 12)
    Me.Label6.TabIndex = 27
    Me.Label6.Text = "いずれかにてご利用ください。"
    '
    'setImageInfo
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
    Me.BackColor = System.Drawing.Color.LightSteelBlue
    Me.ClientSize = New System.Drawing.Size(314, 592)
    Me.Controls.Add(Me.chkTrim)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupJpeg)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOk)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "setImageInfo"
    Me.Text = "イメージの保存設定"
    Me.GroupJpeg.ResumeLayout(False)
    Me.GroupJpeg.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    CType(Me.sizeY, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.sizeX, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.sizeCapasity, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

End Class
