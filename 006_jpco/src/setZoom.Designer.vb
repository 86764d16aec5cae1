Partial Public Class setZoom
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents selAll As System.Windows.Forms.RadioButton
    Friend WithEvents selHeight As System.Windows.Forms.RadioButton
    Friend WithEvents selWidth As System.Windows.Forms.RadioButton
    Friend WithEvents sel50 As System.Windows.Forms.RadioButton
    Friend WithEvents sel75 As System.Windows.Forms.RadioButton
    Friend WithEvents sel300 As System.Windows.Forms.RadioButton
    Friend WithEvents sel200 As System.Windows.Forms.RadioButton
    Friend WithEvents sel100 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.selAll = New System.Windows.Forms.RadioButton()
        Me.selHeight = New System.Windows.Forms.RadioButton()
        Me.selWidth = New System.Windows.Forms.RadioButton()
        Me.sel50 = New System.Windows.Forms.RadioButton()
        Me.sel75 = New System.Windows.Forms.RadioButton()
        Me.sel300 = New System.Windows.Forms.RadioButton()
        Me.sel200 = New System.Windows.Forms.RadioButton()
        Me.sel100 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOk.Location = New System.Drawing.Point(72, 232)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 24)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "選択"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(144, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "戻る"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.selAll)
        Me.GroupBox1.Controls.Add(Me.selHeight)
        Me.GroupBox1.Controls.Add(Me.selWidth)
        Me.GroupBox1.Controls.Add(Me.sel50)
        Me.GroupBox1.Controls.Add(Me.sel75)
        Me.GroupBox1.Controls.Add(Me.sel300)
        Me.GroupBox1.Controls.Add(Me.sel200)
        Me.GroupBox1.Controls.Add(Me.sel100)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 216)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ズーム"
        '
        'selAll
        '
        Me.selAll.Location = New System.Drawing.Point(8, 184)
        Me.selAll.Name = "selAll"
        Me.selAll.Size = New System.Drawing.Size(176, 24)
        Me.selAll.TabIndex = 15
        Me.selAll.Tag = ""
        Me.selAll.Text = "キャンバス全体を表示"
        '
        'selHeight
        '
        Me.selHeight.Location = New System.Drawing.Point(8, 160)
        Me.selHeight.Name = "selHeight"
        Me.selHeight.Size = New System.Drawing.Size(176, 24)
        Me.selHeight.TabIndex = 14
        Me.selHeight.Tag = ""
        Me.selHeight.Text = "キャンバスの高さを基準に表示"
        '
        'selWidth
        '
        Me.selWidth.Location = New System.Drawing.Point(8, 136)
        Me.selWidth.Name = "selWidth"
        Me.selWidth.Size = New System.Drawing.Size(168, 24)
        Me.selWidth.TabIndex = 13
        Me.selWidth.Tag = ""
        Me.selWidth.Text = "キャンバスの幅を基準に表示"
        '
        'sel50
        '
        Me.sel50.Location = New System.Drawing.Point(8, 112)
        Me.sel50.Name = "sel50"
        Me.sel50.Size = New System.Drawing.Size(64, 24)
        Me.sel50.TabIndex = 12
        Me.sel50.Tag = ""
        Me.sel50.Text = "５０％"
        '
        'sel75
        '
        Me.sel75.Location = New System.Drawing.Point(8, 88)
        Me.sel75.Name = "sel75"
        Me.sel75.Size = New System.Drawing.Size(64, 24)
        Me.sel75.TabIndex = 11
        Me.sel75.Tag = ""
        Me.sel75.Text = "７５％"
        '
        'sel300
        '
        Me.sel300.Location = New System.Drawing.Point(8, 16)
        Me.sel300.Name = "sel300"
        Me.sel300.Size = New System.Drawing.Size(64, 24)
        Me.sel300.TabIndex = 10
        Me.sel300.Tag = ""
        Me.sel300.Text = "３００％"
        '
        'sel200
        '
        Me.sel200.Location = New System.Drawing.Point(8, 40)
        Me.sel200.Name = "sel200"
        Me.sel200.Size = New System.Drawing.Size(64, 24)
        Me.sel200.TabIndex = 9
        Me.sel200.Tag = ""
        Me.sel200.Text = "２００％"
        '
        'sel100
        '
        Me.sel100.Checked = True
        Me.sel100.Location = New System.Drawing.Point(8, 64)
        Me.sel100.Name = "sel100"
        Me.sel100.Size = New System.Drawing.Size(64, 24)
        Me.sel100.TabIndex = 8
        Me.sel100.TabStop = True
        Me.sel100.Tag = ""
        Me.sel100.Text = "１００％"
        '
        'setZoom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(210, 267)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setZoom"
        Me.Text = "ズーム率の選択"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
