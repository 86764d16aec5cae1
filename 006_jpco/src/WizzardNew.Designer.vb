Partial Class WizzardNew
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
	Friend WithEvents btnNew As System.Windows.Forms.Button
	Friend WithEvents btnOpen As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnNewWithPic As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WizzardNew))
		Me.btnNew = New System.Windows.Forms.Button
		Me.btnOpen = New System.Windows.Forms.Button
		Me.btnClose = New System.Windows.Forms.Button
		Me.btnNewWithPic = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'btnNew
		'
		Me.btnNew.BackColor = System.Drawing.Color.SlateGray
		Me.btnNew.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnNew.ForeColor = System.Drawing.Color.Turquoise
		Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
		Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnNew.Location = New System.Drawing.Point(16, 24)
		Me.btnNew.Name = "btnNew"
		Me.btnNew.Size = New System.Drawing.Size(264, 40)
		Me.btnNew.TabIndex = 38
		Me.btnNew.TabStop = False
		Me.btnNew.Text = "　　　　新しく作成する"
		Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnOpen
		'
		Me.btnOpen.BackColor = System.Drawing.Color.SlateGray
		Me.btnOpen.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnOpen.ForeColor = System.Drawing.Color.Khaki
		Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
		Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnOpen.Location = New System.Drawing.Point(16, 136)
		Me.btnOpen.Name = "btnOpen"
		Me.btnOpen.Size = New System.Drawing.Size(264, 40)
		Me.btnOpen.TabIndex = 42
		Me.btnOpen.TabStop = False
		Me.btnOpen.Text = "　　　　作成済の間取りを開く"
		Me.btnOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnClose
		'
		Me.btnClose.BackColor = System.Drawing.SystemColors.Control
		Me.btnClose.Location = New System.Drawing.Point(224, 192)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(56, 32)
		Me.btnClose.TabIndex = 43
		Me.btnClose.Text = "閉じる"
		'
		'btnNewWithPic
		'
		Me.btnNewWithPic.BackColor = System.Drawing.Color.SlateGray
		Me.btnNewWithPic.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.btnNewWithPic.ForeColor = System.Drawing.Color.Turquoise
		Me.btnNewWithPic.Image = CType(resources.GetObject("btnNewWithPic.Image"), System.Drawing.Image)
		Me.btnNewWithPic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnNewWithPic.Location = New System.Drawing.Point(16, 80)
		Me.btnNewWithPic.Name = "btnNewWithPic"
		Me.btnNewWithPic.Size = New System.Drawing.Size(264, 40)
		Me.btnNewWithPic.TabIndex = 44
		Me.btnNewWithPic.TabStop = False
		Me.btnNewWithPic.Text = "　　　　新しく作成する（下絵を挿入）"
		Me.btnNewWithPic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'WizzardNew
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
		Me.BackColor = System.Drawing.Color.LightSteelBlue
		Me.ClientSize = New System.Drawing.Size(298, 240)
		Me.Controls.Add(Me.btnNewWithPic)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnOpen)
		Me.Controls.Add(Me.btnNew)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "WizzardNew"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "SUPERLinksを開始します"
		Me.ResumeLayout(False)

	End Sub

End Class
