Option Strict On
Option Explicit On 
Partial Class setLineInfo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.selWidth0 = New System.Windows.Forms.RadioButton
        Me.selWidth7 = New System.Windows.Forms.RadioButton
        Me.selWidth5 = New System.Windows.Forms.RadioButton
        Me.selWidth3 = New System.Windows.Forms.RadioButton
        Me.selWidth1 = New System.Windows.Forms.RadioButton
        Me.selWidthOther = New System.Windows.Forms.RadioButton
        Me.widthOther = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.selS3 = New System.Windows.Forms.RadioButton
        Me.selS2 = New System.Windows.Forms.RadioButton
        Me.selS1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.selKind6 = New System.Windows.Forms.RadioButton
        Me.selKind5 = New System.Windows.Forms.RadioButton
        Me.selKind4 = New System.Windows.Forms.RadioButton
        Me.selKind3 = New System.Windows.Forms.RadioButton
        Me.selKind2 = New System.Windows.Forms.RadioButton
        Me.selKind1 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.selE3 = New System.Windows.Forms.RadioButton
        Me.selE2 = New System.Windows.Forms.RadioButton
        Me.selE1 = New System.Windows.Forms.RadioButton
        Me.sample = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.widthOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(224, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.Location = New System.Drawing.Point(224, 328)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 32)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "保存"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.selWidth0)
        Me.GroupBox1.Controls.Add(Me.selWidth7)
        Me.GroupBox1.Controls.Add(Me.selWidth5)
        Me.GroupBox1.Controls.Add(Me.selWidth3)
        Me.GroupBox1.Controls.Add(Me.selWidth1)
        Me.GroupBox1.Controls.Add(Me.selWidthOther)
        Me.GroupBox1.Controls.Add(Me.widthOther)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 176)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "線の太さ"
        '
        'selWidth0
        '
        Me.selWidth0.Location = New System.Drawing.Point(16, 24)
        Me.selWidth0.Name = "selWidth0"
        Me.selWidth0.Size = New System.Drawing.Size(80, 24)
        Me.selWidth0.TabIndex = 17
        Me.selWidth0.Text = "線なし"
        '
        'selWidth7
        '
        Me.selWidth7.Location = New System.Drawing.Point(16, 120)
        Me.selWidth7.Name = "selWidth7"
        Me.selWidth7.Size = New System.Drawing.Size(112, 24)
        Me.selWidth7.TabIndex = 16
        Me.selWidth7.Text = "太さ１０"
        '
        'selWidth5
        '
        Me.selWidth5.Location = New System.Drawing.Point(16, 96)
        Me.selWidth5.Name = "selWidth5"
        Me.selWidth5.Size = New System.Drawing.Size(80, 24)
        Me.selWidth5.TabIndex = 15
        Me.selWidth5.Text = "太さ７"
        '
        'selWidth3
        '
        Me.selWidth3.Location = New System.Drawing.Point(16, 72)
        Me.selWidth3.Name = "selWidth3"
        Me.selWidth3.Size = New System.Drawing.Size(80, 24)
        Me.selWidth3.TabIndex = 14
        Me.selWidth3.Text = "太さ４"
        '
        'selWidth1
        '
        Me.selWidth1.Location = New System.Drawing.Point(16, 48)
        Me.selWidth1.Name = "selWidth1"
        Me.selWidth1.Size = New System.Drawing.Size(80, 24)
        Me.selWidth1.TabIndex = 13
        Me.selWidth1.Text = "太さ１"
        '
        'selWidthOther
        '
        Me.selWidthOther.Location = New System.Drawing.Point(16, 144)
        Me.selWidthOther.Name = "selWidthOther"
        Me.selWidthOther.Size = New System.Drawing.Size(120, 24)
        Me.selWidthOther.TabIndex = 12
        Me.selWidthOther.Text = "その他の太さ"
        '
        'widthOther
        '
        Me.widthOther.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.widthOther.Location = New System.Drawing.Point(136, 144)
        Me.widthOther.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.widthOther.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.widthOther.Name = "widthOther"
        Me.widthOther.Size = New System.Drawing.Size(48, 22)
        Me.widthOther.TabIndex = 11
        Me.widthOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.widthOther.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.selS3)
        Me.GroupBox2.Controls.Add(Me.selS2)
        Me.GroupBox2.Controls.Add(Me.selS1)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(96, 120)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "始点の形"
        '
        'selS3
        '
        Me.selS3.Location = New System.Drawing.Point(16, 72)
        Me.selS3.Name = "selS3"
        Me.selS3.Size = New System.Drawing.Size(56, 24)
        Me.selS3.TabIndex = 19
        Me.selS3.Text = "丸"
        '
        'selS2
        '
        Me.selS2.Location = New System.Drawing.Point(16, 48)
        Me.selS2.Name = "selS2"
        Me.selS2.Size = New System.Drawing.Size(56, 24)
        Me.selS2.TabIndex = 18
        Me.selS2.Text = "矢印"
        '
        'selS1
        '
        Me.selS1.Location = New System.Drawing.Point(16, 24)
        Me.selS1.Name = "selS1"
        Me.selS1.Size = New System.Drawing.Size(56, 24)
        Me.selS1.TabIndex = 17
        Me.selS1.Text = "通常"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.selKind6)
        Me.GroupBox3.Controls.Add(Me.selKind5)
        Me.GroupBox3.Controls.Add(Me.selKind4)
        Me.GroupBox3.Controls.Add(Me.selKind3)
        Me.GroupBox3.Controls.Add(Me.selKind2)
        Me.GroupBox3.Controls.Add(Me.selKind1)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(208, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 176)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "線の種類"
        '
        'selKind6
        '
        Me.selKind6.Location = New System.Drawing.Point(8, 144)
        Me.selKind6.Name = "selKind6"
        Me.selKind6.Size = New System.Drawing.Size(88, 24)
        Me.selKind6.TabIndex = 19
        Me.selKind6.Text = "２重線"
        '
        'selKind5
        '
        Me.selKind5.Location = New System.Drawing.Point(8, 120)
        Me.selKind5.Name = "selKind5"
        Me.selKind5.Size = New System.Drawing.Size(88, 24)
        Me.selKind5.TabIndex = 18
        Me.selKind5.Text = "２点鎖線"
        '
        'selKind4
        '
        Me.selKind4.Location = New System.Drawing.Point(8, 96)
        Me.selKind4.Name = "selKind4"
        Me.selKind4.Size = New System.Drawing.Size(88, 24)
        Me.selKind4.TabIndex = 17
        Me.selKind4.Text = "１点鎖線"
        '
        'selKind3
        '
        Me.selKind3.Location = New System.Drawing.Point(8, 72)
        Me.selKind3.Name = "selKind3"
        Me.selKind3.Size = New System.Drawing.Size(72, 24)
        Me.selKind3.TabIndex = 16
        Me.selKind3.Text = "鎖線"
        '
        'selKind2
        '
        Me.selKind2.Location = New System.Drawing.Point(8, 48)
        Me.selKind2.Name = "selKind2"
        Me.selKind2.Size = New System.Drawing.Size(72, 24)
        Me.selKind2.TabIndex = 15
        Me.selKind2.Text = "点線"
        '
        'selKind1
        '
        Me.selKind1.Location = New System.Drawing.Point(8, 24)
        Me.selKind1.Name = "selKind1"
        Me.selKind1.Size = New System.Drawing.Size(72, 24)
        Me.selKind1.TabIndex = 14
        Me.selKind1.Text = "実線"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.selE3)
        Me.GroupBox4.Controls.Add(Me.selE2)
        Me.GroupBox4.Controls.Add(Me.selE1)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(112, 280)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(96, 120)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "終点の形"
        '
        'selE3
        '
        Me.selE3.Location = New System.Drawing.Point(16, 72)
        Me.selE3.Name = "selE3"
        Me.selE3.Size = New System.Drawing.Size(56, 24)
        Me.selE3.TabIndex = 19
        Me.selE3.Text = "丸"
        '
        'selE2
        '
        Me.selE2.Location = New System.Drawing.Point(16, 48)
        Me.selE2.Name = "selE2"
        Me.selE2.Size = New System.Drawing.Size(56, 24)
        Me.selE2.TabIndex = 18
        Me.selE2.Text = "矢印"
        '
        'selE1
        '
        Me.selE1.Location = New System.Drawing.Point(16, 24)
        Me.selE1.Name = "selE1"
        Me.selE1.Size = New System.Drawing.Size(56, 24)
        Me.selE1.TabIndex = 17
        Me.selE1.Text = "通常"
        '
        'sample
        '
        Me.sample.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.sample.Location = New System.Drawing.Point(8, 224)
        Me.sample.Name = "sample"
        Me.sample.Size = New System.Drawing.Size(304, 40)
        Me.sample.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "※２重線は直線のみ設定可"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'setLineInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(328, 408)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sample)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setLineInfo"
        Me.Text = "線の設定"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.widthOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents selWidth7 As System.Windows.Forms.RadioButton
    Friend WithEvents selWidth5 As System.Windows.Forms.RadioButton
    Friend WithEvents selWidth3 As System.Windows.Forms.RadioButton
    Friend WithEvents selWidth1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents selKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents selS3 As System.Windows.Forms.RadioButton
    Friend WithEvents selS2 As System.Windows.Forms.RadioButton
    Friend WithEvents selS1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents selE3 As System.Windows.Forms.RadioButton
    Friend WithEvents selE2 As System.Windows.Forms.RadioButton
    Friend WithEvents selE1 As System.Windows.Forms.RadioButton
    Friend WithEvents sample As System.Windows.Forms.Label
    Friend WithEvents selKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents selKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents selKind4 As System.Windows.Forms.RadioButton
    Friend WithEvents selKind5 As System.Windows.Forms.RadioButton
    Friend WithEvents selWidthOther As System.Windows.Forms.RadioButton
    Friend WithEvents widthOther As System.Windows.Forms.NumericUpDown
    Friend WithEvents selWidth0 As System.Windows.Forms.RadioButton
    Friend WithEvents selKind6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
