Partial Class Version
	Inherits System.Windows.Forms.Form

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
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Ver As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Version))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Ver = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.White
		Me.GroupBox1.Controls.Add(Me.Ver)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(304, 96)
		Me.GroupBox1.TabIndex = 1
		Me.GroupBox1.TabStop = False
		'
		'Ver
		'
		Me.Ver.Location = New System.Drawing.Point(200, 64)
		Me.Ver.Name = "Ver"
		Me.Ver.Size = New System.Drawing.Size(88, 16)
		Me.Ver.TabIndex = 3
		Me.Ver.Text = "Version "
		Me.Ver.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
		Me.Label2.Location = New System.Drawing.Point(8, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(40, 48)
		Me.Label2.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
		Me.Label1.Location = New System.Drawing.Point(32, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(160, 48)
		Me.Label1.TabIndex = 1
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Blue
		Me.Label4.Location = New System.Drawing.Point(16, 120)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(256, 24)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "SUPERLinksサポートセンター　"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(32, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(200, 24)
		Me.Label5.TabIndex = 3
		Me.Label5.Text = "TEL：00-0000-0000"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(32, 176)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(200, 24)
		Me.Label6.TabIndex = 4
		Me.Label6.Text = "E-mail：support@helpdesk.example"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(32, 200)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(296, 24)
		Me.Label7.TabIndex = 5
		Me.Label7.Text = "月～金　10:00～17:00　（休業日　土日・祝祭日）"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 5000
		'
		'Version
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.ClientSize = New System.Drawing.Size(338, 237)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "Version"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "SUPERLinks バージョン情報"
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
