Partial Public Class setGrid
    Inherits SuperLinks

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

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents selLen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents span1 As System.Windows.Forms.Button
    Friend WithEvents span2 As System.Windows.Forms.Button
    Friend WithEvents span3 As System.Windows.Forms.Button
    Friend WithEvents span4 As System.Windows.Forms.Button
    Friend WithEvents span5 As System.Windows.Forms.Button
    Friend WithEvents span6 As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents selLenList As System.Windows.Forms.ListBox
    Friend WithEvents span10 As System.Windows.Forms.Button
    Friend WithEvents chkDisp As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.selLen = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.span1 = New System.Windows.Forms.Button
        Me.span2 = New System.Windows.Forms.Button
        Me.span3 = New System.Windows.Forms.Button
        Me.span4 = New System.Windows.Forms.Button
        Me.span5 = New System.Windows.Forms.Button
        Me.span6 = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.selLenList = New System.Windows.Forms.ListBox
        Me.span10 = New System.Windows.Forms.Button
        Me.chkDisp = New System.Windows.Forms.CheckBox
        CType(Me.selLen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "半間の長さ"
        '
        'selLen
        '
        Me.selLen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selLen.ForeColor = System.Drawing.Color.Black
        Me.selLen.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.selLen.Location = New System.Drawing.Point(120, 16)
        Me.selLen.Maximum = New Decimal(New Integer() {1500, 0, 0, 0})
        Me.selLen.Minimum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.selLen.Name = "selLen"
        Me.selLen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.selLen.Size = New System.Drawing.Size(80, 22)
        Me.selLen.TabIndex = 30
        Me.selLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.selLen.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.selLen.Value = New Decimal(New Integer() {900, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "半間の分割数"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(208, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 24)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "ｍｍ"
        '
        'span1
        '
        Me.span1.BackColor = System.Drawing.Color.Silver
        Me.span1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span1.Location = New System.Drawing.Point(120, 136)
        Me.span1.Name = "span1"
        Me.span1.Size = New System.Drawing.Size(16, 24)
        Me.span1.TabIndex = 33
        Me.span1.Text = "1"
        '
        'span2
        '
        Me.span2.BackColor = System.Drawing.Color.Silver
        Me.span2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span2.Location = New System.Drawing.Point(136, 136)
        Me.span2.Name = "span2"
        Me.span2.Size = New System.Drawing.Size(16, 24)
        Me.span2.TabIndex = 35
        Me.span2.Text = "2"
        '
        'span3
        '
        Me.span3.BackColor = System.Drawing.Color.Silver
        Me.span3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span3.Location = New System.Drawing.Point(152, 136)
        Me.span3.Name = "span3"
        Me.span3.Size = New System.Drawing.Size(16, 24)
        Me.span3.TabIndex = 36
        Me.span3.Text = "3"
        '
        'span4
        '
        Me.span4.BackColor = System.Drawing.Color.Silver
        Me.span4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span4.Location = New System.Drawing.Point(168, 136)
        Me.span4.Name = "span4"
        Me.span4.Size = New System.Drawing.Size(16, 24)
        Me.span4.TabIndex = 37
        Me.span4.Text = "4"
        '
        'span5
        '
        Me.span5.BackColor = System.Drawing.Color.Silver
        Me.span5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span5.Location = New System.Drawing.Point(184, 136)
        Me.span5.Name = "span5"
        Me.span5.Size = New System.Drawing.Size(16, 24)
        Me.span5.TabIndex = 38
        Me.span5.Text = "5"
        '
        'span6
        '
        Me.span6.BackColor = System.Drawing.Color.Silver
        Me.span6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span6.Location = New System.Drawing.Point(200, 136)
        Me.span6.Name = "span6"
        Me.span6.Size = New System.Drawing.Size(16, 24)
        Me.span6.TabIndex = 39
        Me.span6.Text = "6"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Location = New System.Drawing.Point(256, 104)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(96, 56)
        Me.btnOk.TabIndex = 40
        Me.btnOk.Text = "設定"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(120, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "↑クリックして選択"
        '
        'selLenList
        '
        Me.selLenList.ItemHeight = 12
        Me.selLenList.Location = New System.Drawing.Point(120, 40)
        Me.selLenList.Name = "selLenList"
        Me.selLenList.Size = New System.Drawing.Size(80, 64)
        Me.selLenList.TabIndex = 56
        '
        'span10
        '
        Me.span10.BackColor = System.Drawing.Color.Silver
        Me.span10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span10.Location = New System.Drawing.Point(216, 136)
        Me.span10.Name = "span10"
        Me.span10.Size = New System.Drawing.Size(32, 24)
        Me.span10.TabIndex = 59
        Me.span10.Text = "10"
        '
        'chkDisp
        '
        Me.chkDisp.Location = New System.Drawing.Point(16, 176)
        Me.chkDisp.Name = "chkDisp"
        Me.chkDisp.Size = New System.Drawing.Size(168, 24)
        Me.chkDisp.TabIndex = 60
        Me.chkDisp.Text = "次回から表示しない"
        '
        'setGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(370, 208)
        Me.Controls.Add(Me.chkDisp)
        Me.Controls.Add(Me.span10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.selLenList)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.span6)
        Me.Controls.Add(Me.span5)
        Me.Controls.Add(Me.span4)
        Me.Controls.Add(Me.span3)
        Me.Controls.Add(Me.span2)
        Me.Controls.Add(Me.span1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.selLen)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "グリッドの設定"
        CType(Me.selLen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
