Partial Public Class frmStation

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

    ' メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    ' Windows フォーム デザイナを使用して変更できます。  
    ' コード エディタを使って変更しないでください。
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstKen As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstLine As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstStation As System.Windows.Forms.ListBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butMentLine As System.Windows.Forms.Button
    Friend WithEvents butMenteStation As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstStation = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstLine = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstKen = New System.Windows.Forms.ListBox
        Me.butOK = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.butMentLine = New System.Windows.Forms.Button
        Me.butMenteStation = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.butMenteStation)
        Me.GroupBox1.Controls.Add(Me.butMentLine)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lstStation)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lstLine)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lstKen)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 404)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(288, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "最寄駅"
        '
        'lstStation
        '
        Me.lstStation.ItemHeight = 12
        Me.lstStation.Location = New System.Drawing.Point(284, 48)
        Me.lstStation.Name = "lstStation"
        Me.lstStation.Size = New System.Drawing.Size(136, 316)
        Me.lstStation.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(136, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "沿線"
        '
        'lstLine
        '
        Me.lstLine.ItemHeight = 12
        Me.lstLine.Location = New System.Drawing.Point(132, 48)
        Me.lstLine.Name = "lstLine"
        Me.lstLine.Size = New System.Drawing.Size(132, 316)
        Me.lstLine.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "都道府県"
        '
        'lstKen
        '
        Me.lstKen.ItemHeight = 12
        Me.lstKen.Location = New System.Drawing.Point(24, 48)
        Me.lstKen.Name = "lstKen"
        Me.lstKen.Size = New System.Drawing.Size(92, 316)
        Me.lstKen.TabIndex = 0
        '
        'butOK
        '
        Me.butOK.BackColor = System.Drawing.SystemColors.Control
        Me.butOK.Location = New System.Drawing.Point(260, 428)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(104, 40)
        Me.butOK.TabIndex = 3
        Me.butOK.Text = "決定"
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.SystemColors.Control
        Me.butCancel.Location = New System.Drawing.Point(380, 428)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(84, 40)
        Me.butCancel.TabIndex = 4
        Me.butCancel.Text = "キャンセル"
        '
        'butMentLine
        '
        Me.butMentLine.BackColor = System.Drawing.SystemColors.Control
        Me.butMentLine.Location = New System.Drawing.Point(212, 24)
        Me.butMentLine.Name = "butMentLine"
        Me.butMentLine.Size = New System.Drawing.Size(48, 20)
        Me.butMentLine.TabIndex = 6
        Me.butMentLine.Text = "登録"
        '
        'butMenteStation
        '
        Me.butMenteStation.BackColor = System.Drawing.SystemColors.Control
        Me.butMenteStation.Location = New System.Drawing.Point(372, 24)
        Me.butMenteStation.Name = "butMenteStation"
        Me.butMenteStation.Size = New System.Drawing.Size(48, 20)
        Me.butMenteStation.TabIndex = 7
        Me.butMenteStation.Text = "登録"
        '
        'frmStation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(490, 479)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmStation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "最寄の駅の指定"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
