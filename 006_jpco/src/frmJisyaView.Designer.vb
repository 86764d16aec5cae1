Partial Class frmJisyaView
    Inherits jp.co.act.form.ComSearch

    ''' <summary>
    ''' 使用されているリソースに後処理を実行します。
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' デザイナ サポートに必要なメソッドです。このメソッドの内容を
    ''' コード エディタで変更しないでください。
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.商号 = New System.Windows.Forms.TextBox
        Me.butClear = New System.Windows.Forms.Button
        Me.butSearch = New System.Windows.Forms.Button
        Me.butClosed = New System.Windows.Forms.Button
        Me.DataGrid = New System.Windows.Forms.DataGrid
        Me.butNew = New System.Windows.Forms.Button
        Me.butDetail = New System.Windows.Forms.Button
        Me.butOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.商号)
        Me.GroupBox1.Controls.Add(Me.butClear)
        Me.GroupBox1.Controls.Add(Me.butSearch)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(864, 66)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "商号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '商号
        '
        Me.商号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.商号.Location = New System.Drawing.Point(101, 21)
        Me.商号.MaxLength = 10
        Me.商号.Name = "商号"
        Me.商号.Size = New System.Drawing.Size(352, 22)
        Me.商号.TabIndex = 1
        Me.商号.Tag = "Char"
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.Color.Silver
        Me.butClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClear.Location = New System.Drawing.Point(724, 14)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(75, 36)
        Me.butClear.TabIndex = 4
        Me.butClear.Text = "クリア"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'butSearch
        '
        Me.butSearch.BackColor = System.Drawing.Color.Silver
        Me.butSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butSearch.Location = New System.Drawing.Point(603, 14)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(96, 36)
        Me.butSearch.TabIndex = 3
        Me.butSearch.Text = "検索"
        Me.butSearch.UseVisualStyleBackColor = False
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
        Me.butClosed.UseVisualStyleBackColor = False
        '
        'DataGrid
        '
        Me.DataGrid.DataMember = ""
        Me.DataGrid.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid.Location = New System.Drawing.Point(16, 112)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(864, 468)
        Me.DataGrid.TabIndex = 2
        Me.DataGrid.Tag = "T_自社マスタ"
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
        Me.butNew.UseVisualStyleBackColor = False
        '
        'butDetail
        '
        Me.butDetail.BackColor = System.Drawing.Color.Silver
        Me.butDetail.Location = New System.Drawing.Point(16, 612)
        Me.butDetail.Name = "butDetail"
        Me.butDetail.Size = New System.Drawing.Size(128, 28)
        Me.butDetail.TabIndex = 3
        Me.butDetail.Text = "詳細情報へ"
        Me.butDetail.UseVisualStyleBackColor = False
        '
        'butOk
        '
        Me.butOk.BackColor = System.Drawing.SystemColors.Control
        Me.butOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butOk.Location = New System.Drawing.Point(688, 612)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(108, 28)
        Me.butOk.TabIndex = 8
        Me.butOk.Text = "図面に表示"
        Me.butOk.UseVisualStyleBackColor = False
        '
        'frmJisyaView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 15)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(906, 655)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.butDetail)
        Me.Controls.Add(Me.butNew)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butClosed)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmJisyaView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自社情報一覧"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents butNew As System.Windows.Forms.Button
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents butDetail As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 商号 As System.Windows.Forms.TextBox
    Friend WithEvents butOk As System.Windows.Forms.Button
End Class
