Partial Class setHatch
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナ で生成されたコード "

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
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents noFill As CheckBox
    Friend WithEvents TreeTexture As TreeView
    Friend WithEvents showTexture As PictureBox
    Friend WithEvents selTexture As CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.noFill = New System.Windows.Forms.CheckBox()
        Me.TreeTexture = New System.Windows.Forms.TreeView()
        Me.showTexture = New System.Windows.Forms.PictureBox()
        Me.selTexture = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Location = New System.Drawing.Point(552, 344)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(136, 40)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "設定する"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(552, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(136, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "設定しないで閉じる"
        '
        'noFill
        '
        Me.noFill.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.noFill.Location = New System.Drawing.Point(600, 320)
        Me.noFill.Name = "noFill"
        Me.noFill.Size = New System.Drawing.Size(96, 24)
        Me.noFill.TabIndex = 2
        Me.noFill.Text = "透明にする"
        '
        'TreeTexture
        '
        Me.TreeTexture.ImageIndex = -1
        Me.TreeTexture.Location = New System.Drawing.Point(504, 48)
        Me.TreeTexture.Name = "TreeTexture"
        Me.TreeTexture.SelectedImageIndex = -1
        Me.TreeTexture.Size = New System.Drawing.Size(192, 160)
        Me.TreeTexture.TabIndex = 3
        '
        'showTexture
        '
        Me.showTexture.BackColor = System.Drawing.SystemColors.Control
        Me.showTexture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.showTexture.Location = New System.Drawing.Point(504, 216)
        Me.showTexture.Name = "showTexture"
        Me.showTexture.Size = New System.Drawing.Size(192, 96)
        Me.showTexture.TabIndex = 5
        Me.showTexture.TabStop = False
        '
        'selTexture
        '
        Me.selTexture.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTexture.Location = New System.Drawing.Point(504, 16)
        Me.selTexture.Name = "selTexture"
        Me.selTexture.Size = New System.Drawing.Size(168, 24)
        Me.selTexture.TabIndex = 6
        Me.selTexture.Text = "模様で塗りつぶす"
        '
        'setHatch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(706, 435)
        Me.Controls.Add(Me.selTexture)
        Me.Controls.Add(Me.showTexture)
        Me.Controls.Add(Me.TreeTexture)
        Me.Controls.Add(Me.noFill)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setHatch"
        Me.Text = "塗りつぶし設定"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
