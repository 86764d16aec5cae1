Partial Class frmInPutCsv
    Inherits jp.co.act.form.ComCsv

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
    Friend WithEvents butCSV As System.Windows.Forms.Button
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents butSet As System.Windows.Forms.Button
    Friend WithEvents ButSetAll As System.Windows.Forms.Button
    Friend WithEvents butBackAll As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butDown As System.Windows.Forms.Button
    Friend WithEvents butUp As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstDb As System.Windows.Forms.ListBox
    Friend WithEvents lstCsv As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKugiri As System.Windows.Forms.ComboBox
    Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
    Friend WithEvents defName As System.Windows.Forms.ComboBox
    Friend WithEvents butDel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstDb = New System.Windows.Forms.ListBox
        Me.lstCsv = New System.Windows.Forms.ListBox
        Me.butCSV = New System.Windows.Forms.Button
        Me.butClosed = New System.Windows.Forms.Button
        Me.butSet = New System.Windows.Forms.Button
        Me.ButSetAll = New System.Windows.Forms.Button
        Me.butBackAll = New System.Windows.Forms.Button
        Me.butBack = New System.Windows.Forms.Button
        Me.butDown = New System.Windows.Forms.Button
        Me.butUp = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.butSave = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbKugiri = New System.Windows.Forms.ComboBox
        Me.chkHeader = New System.Windows.Forms.CheckBox
        Me.defName = New System.Windows.Forms.ComboBox
        Me.butDel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstDb
        '
        Me.lstDb.ItemHeight = 15
        Me.lstDb.Location = New System.Drawing.Point(24, 52)
        Me.lstDb.Name = "lstDb"
        Me.lstDb.Size = New System.Drawing.Size(240, 319)
        Me.lstDb.TabIndex = 0
        '
        'lstCsv
        '
        Me.lstCsv.ItemHeight = 15
        Me.lstCsv.Location = New System.Drawing.Point(344, 52)
        Me.lstCsv.Name = "lstCsv"
        Me.lstCsv.Size = New System.Drawing.Size(240, 319)
        Me.lstCsv.TabIndex = 5
        '
        'butCSV
        '
        Me.butCSV.BackColor = System.Drawing.SystemColors.Control
        Me.butCSV.Enabled = False
        Me.butCSV.Location = New System.Drawing.Point(380, 420)
        Me.butCSV.Name = "butCSV"
        Me.butCSV.Size = New System.Drawing.Size(104, 36)
        Me.butCSV.TabIndex = 12
        Me.butCSV.Text = "CSV取込"
        '
        'butClosed
        '
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Location = New System.Drawing.Point(508, 420)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(75, 36)
        Me.butClosed.TabIndex = 13
        Me.butClosed.Text = "戻る"
        '
        'butSet
        '
        Me.butSet.BackColor = System.Drawing.Color.Silver
        Me.butSet.Enabled = False
        Me.butSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butSet.Location = New System.Drawing.Point(276, 84)
        Me.butSet.Name = "butSet"
        Me.butSet.Size = New System.Drawing.Size(56, 28)
        Me.butSet.TabIndex = 1
        Me.butSet.Text = ">"
        '
        'ButSetAll
        '
        Me.ButSetAll.BackColor = System.Drawing.Color.Silver
        Me.ButSetAll.Enabled = False
        Me.ButSetAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButSetAll.Location = New System.Drawing.Point(276, 124)
        Me.ButSetAll.Name = "ButSetAll"
        Me.ButSetAll.Size = New System.Drawing.Size(56, 28)
        Me.ButSetAll.TabIndex = 2
        Me.ButSetAll.Text = ">>"
        '
        'butBackAll
        '
        Me.butBackAll.BackColor = System.Drawing.Color.Silver
        Me.butBackAll.Enabled = False
        Me.butBackAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butBackAll.Location = New System.Drawing.Point(276, 232)
        Me.butBackAll.Name = "butBackAll"
        Me.butBackAll.Size = New System.Drawing.Size(56, 28)
        Me.butBackAll.TabIndex = 4
        Me.butBackAll.Text = "<<"
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.Silver
        Me.butBack.Enabled = False
        Me.butBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butBack.Location = New System.Drawing.Point(276, 192)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(56, 28)
        Me.butBack.TabIndex = 3
        Me.butBack.Text = "<"
        '
        'butDown
        '
        Me.butDown.BackColor = System.Drawing.Color.Silver
        Me.butDown.Enabled = False
        Me.butDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butDown.Location = New System.Drawing.Point(592, 108)
        Me.butDown.Name = "butDown"
        Me.butDown.Size = New System.Drawing.Size(32, 28)
        Me.butDown.TabIndex = 7
        Me.butDown.Text = "↓"
        '
        'butUp
        '
        Me.butUp.BackColor = System.Drawing.Color.Silver
        Me.butUp.Enabled = False
        Me.butUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUp.Location = New System.Drawing.Point(592, 68)
        Me.butUp.Name = "butUp"
        Me.butUp.Size = New System.Drawing.Size(32, 28)
        Me.butUp.TabIndex = 6
        Me.butUp.Text = "↑"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "取込候補一覧"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(344, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "取込項目一覧"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butSave
        '
        Me.butSave.BackColor = System.Drawing.Color.Silver
        Me.butSave.Location = New System.Drawing.Point(588, 380)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(52, 24)
        Me.butSave.TabIndex = 8
        Me.butSave.Text = "登録"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 412)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "テキスト区切り記号"
        '
        'cmbKugiri
        '
        Me.cmbKugiri.Items.AddRange(New Object() {"""", "'", "なし"})
        Me.cmbKugiri.Location = New System.Drawing.Point(184, 408)
        Me.cmbKugiri.Name = "cmbKugiri"
        Me.cmbKugiri.Size = New System.Drawing.Size(60, 23)
        Me.cmbKugiri.TabIndex = 11
        '
        'chkHeader
        '
        Me.chkHeader.Location = New System.Drawing.Point(28, 384)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(260, 24)
        Me.chkHeader.TabIndex = 9
        Me.chkHeader.Text = "先頭行は項目名なので取込まない"
        '
        'defName
        '
        Me.defName.Location = New System.Drawing.Point(344, 380)
        Me.defName.Name = "defName"
        Me.defName.Size = New System.Drawing.Size(240, 23)
        Me.defName.TabIndex = 14
        Me.defName.Text = "出力名称"
        '
        'butDel
        '
        Me.butDel.BackColor = System.Drawing.Color.Silver
        Me.butDel.Location = New System.Drawing.Point(292, 380)
        Me.butDel.Name = "butDel"
        Me.butDel.Size = New System.Drawing.Size(52, 24)
        Me.butDel.TabIndex = 15
        Me.butDel.Text = "削除"
        '
        'frmInPutCsv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 15)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(662, 476)
        Me.Controls.Add(Me.butDel)
        Me.Controls.Add(Me.defName)
        Me.Controls.Add(Me.chkHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbKugiri)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butDown)
        Me.Controls.Add(Me.butUp)
        Me.Controls.Add(Me.butBackAll)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.ButSetAll)
        Me.Controls.Add(Me.butSet)
        Me.Controls.Add(Me.butCSV)
        Me.Controls.Add(Me.butClosed)
        Me.Controls.Add(Me.lstCsv)
        Me.Controls.Add(Me.lstDb)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmInPutCsv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSV取込"
        Me.ResumeLayout(False)

    End Sub

End Class
