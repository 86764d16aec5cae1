Option Strict Off
Option Explicit On
Partial Class setRoundInfo
#Region "Windows フォーム デザイナ生成コード "
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOk As System.Windows.Forms.Button
	Friend WithEvents r3 As System.Windows.Forms.NumericUpDown
	Friend WithEvents r2 As System.Windows.Forms.NumericUpDown
	Friend WithEvents r4 As System.Windows.Forms.NumericUpDown
	Friend WithEvents r1 As System.Windows.Forms.NumericUpDown
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.r3 = New System.Windows.Forms.NumericUpDown
        Me.r2 = New System.Windows.Forms.NumericUpDown
        Me.r4 = New System.Windows.Forms.NumericUpDown
        Me.r1 = New System.Windows.Forms.NumericUpDown
        Me.PB1 = New System.Windows.Forms.PictureBox
        Me.rAll = New System.Windows.Forms.NumericUpDown
        CType(Me.r3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(104, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "戻る"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.Location = New System.Drawing.Point(8, 232)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 32)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "設定"
        '
        'r3
        '
        Me.r3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.r3.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.r3.Location = New System.Drawing.Point(112, 184)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(48, 22)
        Me.r3.TabIndex = 42
        Me.r3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'r2
        '
        Me.r2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.r2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.r2.Location = New System.Drawing.Point(8, 184)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(48, 22)
        Me.r2.TabIndex = 41
        Me.r2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'r4
        '
        Me.r4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.r4.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.r4.Location = New System.Drawing.Point(112, 24)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(48, 22)
        Me.r4.TabIndex = 40
        Me.r4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'r1
        '
        Me.r1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.r1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.r1.Location = New System.Drawing.Point(8, 24)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(48, 22)
        Me.r1.TabIndex = 39
        Me.r1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.White
        Me.PB1.Location = New System.Drawing.Point(24, 56)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(120, 120)
        Me.PB1.TabIndex = 43
        Me.PB1.TabStop = False
        '
        'rAll
        '
        Me.rAll.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rAll.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.rAll.Location = New System.Drawing.Point(64, 104)
        Me.rAll.Name = "rAll"
        Me.rAll.Size = New System.Drawing.Size(48, 22)
        Me.rAll.TabIndex = 44
        Me.rAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'setRoundInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(170, 283)
        Me.Controls.Add(Me.rAll)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.r3)
        Me.Controls.Add(Me.r2)
        Me.Controls.Add(Me.r4)
        Me.Controls.Add(Me.r1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setRoundInfo"
        Me.Text = "角の丸め設定"
        CType(Me.r3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents rAll As System.Windows.Forms.NumericUpDown
#End Region
End Class
