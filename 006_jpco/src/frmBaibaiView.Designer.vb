Option Strict Off
Option Explicit On 
Partial Class frmBaibaiView
    Inherits jp.co.act.form.ComSearch

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents butNew As System.Windows.Forms.Button
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents lb物件種類 As System.Windows.Forms.Label
    Friend WithEvents 物件種類 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl物件コード As System.Windows.Forms.Label
    Friend WithEvents 物件コード As System.Windows.Forms.TextBox
    Friend WithEvents butTatemono As System.Windows.Forms.Button
    Friend WithEvents butHeya As System.Windows.Forms.Button
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 物件名称 As System.Windows.Forms.TextBox

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.物件名称 = New System.Windows.Forms.TextBox
        Me.物件種類 = New System.Windows.Forms.ComboBox
        Me.lb物件種類 = New System.Windows.Forms.Label
        Me.lbl物件コード = New System.Windows.Forms.Label
        Me.butClear = New System.Windows.Forms.Button
        Me.butSearch = New System.Windows.Forms.Button
        Me.物件コード = New System.Windows.Forms.TextBox
        Me.butClosed = New System.Windows.Forms.Button
        Me.DataGrid = New System.Windows.Forms.DataGrid
        Me.butNew = New System.Windows.Forms.Button
        Me.butTatemono = New System.Windows.Forms.Button
        Me.butHeya = New System.Windows.Forms.Button
        Me.butOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.物件名称)
        Me.GroupBox1.Controls.Add(Me.物件種類)
        Me.GroupBox1.Controls.Add(Me.lb物件種類)
        Me.GroupBox1.Controls.Add(Me.lbl物件コード)
        Me.GroupBox1.Controls.Add(Me.butClear)
        Me.GroupBox1.Controls.Add(Me.butSearch)
        Me.GroupBox1.Controls.Add(Me.物件コード)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(864, 68)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "物件名称"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '物件名称
        '
        Me.物件名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件名称.Location = New System.Drawing.Point(100, 36)
        Me.物件名称.MaxLength = 10
        Me.物件名称.Name = "物件名称"
        Me.物件名称.Size = New System.Drawing.Size(220, 22)
        Me.物件名称.TabIndex = 1
        Me.物件名称.Tag = "Char"
        Me.物件名称.Text = ""
        '
        '物件種類
        '
        Me.物件種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.物件種類.Location = New System.Drawing.Point(412, 36)
        Me.物件種類.Name = "物件種類"
        Me.物件種類.Size = New System.Drawing.Size(121, 23)
        Me.物件種類.TabIndex = 2
        Me.物件種類.Tag = "Char"
        '
        'lb物件種類
        '
        Me.lb物件種類.Location = New System.Drawing.Point(340, 36)
        Me.lb物件種類.Name = "lb物件種類"
        Me.lb物件種類.Size = New System.Drawing.Size(68, 23)
        Me.lb物件種類.TabIndex = 6
        Me.lb物件種類.Text = "物件種別"
        Me.lb物件種類.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl物件コード
        '
        Me.lbl物件コード.Location = New System.Drawing.Point(12, 12)
        Me.lbl物件コード.Name = "lbl物件コード"
        Me.lbl物件コード.Size = New System.Drawing.Size(84, 23)
        Me.lbl物件コード.TabIndex = 5
        Me.lbl物件コード.Text = "物件コード"
        Me.lbl物件コード.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.Color.Silver
        Me.butClear.Location = New System.Drawing.Point(724, 20)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(75, 36)
        Me.butClear.TabIndex = 4
        Me.butClear.Text = "クリア"
        '
        'butSearch
        '
        Me.butSearch.BackColor = System.Drawing.Color.Silver
        Me.butSearch.Location = New System.Drawing.Point(604, 20)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(96, 36)
        Me.butSearch.TabIndex = 3
        Me.butSearch.Text = "検索"
        '
        '物件コード
        '
        Me.物件コード.Location = New System.Drawing.Point(100, 12)
        Me.物件コード.MaxLength = 10
        Me.物件コード.Name = "物件コード"
        Me.物件コード.Size = New System.Drawing.Size(88, 22)
        Me.物件コード.TabIndex = 0
        Me.物件コード.Tag = "Char"
        Me.物件コード.Text = ""
        '
        'butClosed
        '
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClosed.Location = New System.Drawing.Point(820, 612)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(60, 28)
        Me.butClosed.TabIndex = 5
        Me.butClosed.Text = "戻る"
        '
        'DataGrid
        '
        Me.DataGrid.DataMember = ""
        Me.DataGrid.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid.Location = New System.Drawing.Point(16, 112)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(864, 488)
        Me.DataGrid.TabIndex = 2
        Me.DataGrid.Tag = "Q_売買一覧"
        '
        'butNew
        '
        Me.butNew.BackColor = System.Drawing.Color.Silver
        Me.butNew.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butNew.Location = New System.Drawing.Point(16, 84)
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(80, 23)
        Me.butNew.TabIndex = 1
        Me.butNew.Text = "新規登録"
        '
        'butTatemono
        '
        Me.butTatemono.BackColor = System.Drawing.Color.Silver
        Me.butTatemono.Location = New System.Drawing.Point(16, 612)
        Me.butTatemono.Name = "butTatemono"
        Me.butTatemono.Size = New System.Drawing.Size(128, 28)
        Me.butTatemono.TabIndex = 3
        Me.butTatemono.Text = "建物情報へ"
        '
        'butHeya
        '
        Me.butHeya.BackColor = System.Drawing.Color.Silver
        Me.butHeya.Location = New System.Drawing.Point(164, 612)
        Me.butHeya.Name = "butHeya"
        Me.butHeya.Size = New System.Drawing.Size(100, 28)
        Me.butHeya.TabIndex = 4
        Me.butHeya.Text = "区画情報へ"
        '
        'butOk
        '
        Me.butOk.BackColor = System.Drawing.SystemColors.Control
        Me.butOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butOk.Location = New System.Drawing.Point(688, 612)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(108, 28)
        Me.butOk.TabIndex = 6
        Me.butOk.Text = "図面に表示"
        '
        'frmBaibaiView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 15)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(906, 655)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.butHeya)
        Me.Controls.Add(Me.butTatemono)
        Me.Controls.Add(Me.butNew)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butClosed)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBaibaiView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "物件一覧【売買】"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
