Partial Class frmBaibaiHeya
    Inherits jp.co.act.form.ComDataAdd

#Region " Windows フォーム デザイナで生成されたコード "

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

    Friend WithEvents 物件コード As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 枝番 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tabIchiran As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents but物件公開日 As System.Windows.Forms.Button
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents 物件公開日 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents 最適用途 As System.Windows.Forms.TextBox
    Friend WithEvents 収益区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents 物件名称 As System.Windows.Forms.TextBox
    Friend WithEvents セールスポイント１ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents セールスポイント２ As System.Windows.Forms.TextBox
    Friend WithEvents セールスポイント３ As System.Windows.Forms.TextBox
    Friend WithEvents セールスポイント４ As System.Windows.Forms.TextBox
    Friend WithEvents セールスポイント５ As System.Windows.Forms.TextBox
    Friend WithEvents 価格 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents 坪単価 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 管理費 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 修繕積立費 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 修繕積立基金 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 土地面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents 土地面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents 土地権利 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents 建物現況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents 共有持分_分母 As System.Windows.Forms.TextBox
    Friend WithEvents 共有持分_分子 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents 専有面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents 専有面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents 専有面積基準 As System.Windows.Forms.ComboBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents 専用庭 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents ルーフバルコニー面積 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents バルコニー面積 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents 部屋の階 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents 管理形態 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents 駐車場料金 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents 販売時期条件 As System.Windows.Forms.ComboBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents 販売時期_日 As System.Windows.Forms.TextBox
    Friend WithEvents 販売時期_月 As System.Windows.Forms.TextBox
    Friend WithEvents 販売時期_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents but販売時期 As System.Windows.Forms.Button
    Friend WithEvents 販売時期 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents 提供会社取引状況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents 提供会社手数料 As System.Windows.Forms.ComboBox
    Friend WithEvents 提供会社取引態様 As System.Windows.Forms.ComboBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 当社の手数料 As System.Windows.Forms.ComboBox
    Friend WithEvents 当社の取引態様 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents 当社の担当者 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents 引渡日_日 As System.Windows.Forms.TextBox
    Friend WithEvents 引渡日_月 As System.Windows.Forms.TextBox
    Friend WithEvents 引渡日_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents but引渡日 As System.Windows.Forms.Button
    Friend WithEvents 引渡日 As System.Windows.Forms.TextBox
    Friend WithEvents 引渡条件 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents butCopy As System.Windows.Forms.Button
    Friend WithEvents 部屋番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents 年間賃料 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents 間取１ As System.Windows.Forms.ComboBox
    Friend WithEvents 間取１部屋数 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents 間取２ As System.Windows.Forms.ComboBox
    Friend WithEvents 間取２部屋数 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents 間取内訳 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.物件コード = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.枝番 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabIchiran = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.部屋番号 = New System.Windows.Forms.TextBox
        Me.Label164 = New System.Windows.Forms.Label
        Me.建物現況 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.土地権利 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.セールスポイント５ = New System.Windows.Forms.TextBox
        Me.セールスポイント４ = New System.Windows.Forms.TextBox
        Me.セールスポイント３ = New System.Windows.Forms.TextBox
        Me.セールスポイント２ = New System.Windows.Forms.TextBox
        Me.セールスポイント１ = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.物件名称 = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.最適用途 = New System.Windows.Forms.TextBox
        Me.収益区分 = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.but物件公開日 = New System.Windows.Forms.Button
        Me.Label116 = New System.Windows.Forms.Label
        Me.物件公開日 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.間取内訳 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.間取２ = New System.Windows.Forms.ComboBox
        Me.間取２部屋数 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.間取１ = New System.Windows.Forms.ComboBox
        Me.間取１部屋数 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.年間賃料 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.駐車場料金 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.管理形態 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.坪単価 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.価格 = New System.Windows.Forms.TextBox
        Me.管理費 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.修繕積立費 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.修繕積立基金 = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.土地面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.土地面積_坪 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.引渡日_日 = New System.Windows.Forms.TextBox
        Me.引渡日_月 = New System.Windows.Forms.TextBox
        Me.引渡日_年 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.but引渡日 = New System.Windows.Forms.Button
        Me.引渡日 = New System.Windows.Forms.TextBox
        Me.引渡条件 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.当社の担当者 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.当社の手数料 = New System.Windows.Forms.ComboBox
        Me.当社の取引態様 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.提供会社取引状況 = New System.Windows.Forms.ComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.提供会社手数料 = New System.Windows.Forms.ComboBox
        Me.提供会社取引態様 = New System.Windows.Forms.ComboBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.販売時期_日 = New System.Windows.Forms.TextBox
        Me.販売時期_月 = New System.Windows.Forms.TextBox
        Me.販売時期_年 = New System.Windows.Forms.TextBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.but販売時期 = New System.Windows.Forms.Button
        Me.販売時期 = New System.Windows.Forms.TextBox
        Me.販売時期条件 = New System.Windows.Forms.ComboBox
        Me.Label170 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.部屋の階 = New System.Windows.Forms.TextBox
        Me.Label166 = New System.Windows.Forms.Label
        Me.専用庭 = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.ルーフバルコニー面積 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.バルコニー面積 = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.共有持分_分母 = New System.Windows.Forms.TextBox
        Me.共有持分_分子 = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.専有面積_坪 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.専有面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.専有面積基準 = New System.Windows.Forms.ComboBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.butUpdate = New System.Windows.Forms.Button
        Me.butClosed = New System.Windows.Forms.Button
        Me.butCopy = New System.Windows.Forms.Button
        Me.butDelete = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tabIchiran.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        '物件コード
        '
        Me.物件コード.Enabled = False
        Me.物件コード.Location = New System.Drawing.Point(88, 20)
        Me.物件コード.MaxLength = 10
        Me.物件コード.Name = "物件コード"
        Me.物件コード.ReadOnly = True
        Me.物件コード.TabIndex = 0
        Me.物件コード.TabStop = False
        Me.物件コード.Tag = "Key"
        Me.物件コード.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "物件コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '枝番
        '
        Me.枝番.Enabled = False
        Me.枝番.Location = New System.Drawing.Point(88, 44)
        Me.枝番.MaxLength = 10
        Me.枝番.Name = "枝番"
        Me.枝番.ReadOnly = True
        Me.枝番.TabIndex = 1
        Me.枝番.TabStop = False
        Me.枝番.Tag = "Key"
        Me.枝番.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "枝番"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabIchiran
        '
        Me.tabIchiran.Controls.Add(Me.TabPage1)
        Me.tabIchiran.Controls.Add(Me.TabPage2)
        Me.tabIchiran.Location = New System.Drawing.Point(28, 76)
        Me.tabIchiran.Name = "tabIchiran"
        Me.tabIchiran.SelectedIndex = 0
        Me.tabIchiran.Size = New System.Drawing.Size(840, 536)
        Me.tabIchiran.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.部屋番号)
        Me.TabPage1.Controls.Add(Me.Label164)
        Me.TabPage1.Controls.Add(Me.建物現況)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.土地権利)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label127)
        Me.TabPage1.Controls.Add(Me.物件名称)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.最適用途)
        Me.TabPage1.Controls.Add(Me.収益区分)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.but物件公開日)
        Me.TabPage1.Controls.Add(Me.Label116)
        Me.TabPage1.Controls.Add(Me.物件公開日)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(832, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "区画情報１"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(196, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 16)
        Me.Label30.TabIndex = 164
        Me.Label30.Text = "yyyy/mm/dd"
        '
        '部屋番号
        '
        Me.部屋番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.部屋番号.Location = New System.Drawing.Point(100, 116)
        Me.部屋番号.MaxLength = 32
        Me.部屋番号.Name = "部屋番号"
        Me.部屋番号.Size = New System.Drawing.Size(132, 20)
        Me.部屋番号.TabIndex = 10
        Me.部屋番号.Tag = ""
        Me.部屋番号.Text = ""
        Me.部屋番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(36, 120)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(58, 16)
        Me.Label164.TabIndex = 163
        Me.Label164.Text = "部屋番号"
        '
        '建物現況
        '
        Me.建物現況.Location = New System.Drawing.Point(452, 92)
        Me.建物現況.MaxLength = 12
        Me.建物現況.Name = "建物現況"
        Me.建物現況.Size = New System.Drawing.Size(108, 21)
        Me.建物現況.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(388, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 16)
        Me.Label15.TabIndex = 148
        Me.Label15.Text = "建物現況"
        '
        '土地権利
        '
        Me.土地権利.Location = New System.Drawing.Point(452, 44)
        Me.土地権利.MaxLength = 20
        Me.土地権利.Name = "土地権利"
        Me.土地権利.Size = New System.Drawing.Size(166, 21)
        Me.土地権利.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(388, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 16)
        Me.Label14.TabIndex = 144
        Me.Label14.Text = "土地権利"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.セールスポイント５)
        Me.GroupBox1.Controls.Add(Me.セールスポイント４)
        Me.GroupBox1.Controls.Add(Me.セールスポイント３)
        Me.GroupBox1.Controls.Add(Me.セールスポイント２)
        Me.GroupBox1.Controls.Add(Me.セールスポイント１)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 336)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(708, 148)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "セールスポイント"
        '
        'セールスポイント５
        '
        Me.セールスポイント５.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント５.Location = New System.Drawing.Point(20, 116)
        Me.セールスポイント５.MaxLength = 100
        Me.セールスポイント５.Name = "セールスポイント５"
        Me.セールスポイント５.Size = New System.Drawing.Size(648, 20)
        Me.セールスポイント５.TabIndex = 4
        Me.セールスポイント５.Tag = ""
        Me.セールスポイント５.Text = ""
        '
        'セールスポイント４
        '
        Me.セールスポイント４.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント４.Location = New System.Drawing.Point(20, 92)
        Me.セールスポイント４.MaxLength = 100
        Me.セールスポイント４.Name = "セールスポイント４"
        Me.セールスポイント４.Size = New System.Drawing.Size(648, 20)
        Me.セールスポイント４.TabIndex = 3
        Me.セールスポイント４.Tag = ""
        Me.セールスポイント４.Text = ""
        '
        'セールスポイント３
        '
        Me.セールスポイント３.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント３.Location = New System.Drawing.Point(20, 68)
        Me.セールスポイント３.MaxLength = 100
        Me.セールスポイント３.Name = "セールスポイント３"
        Me.セールスポイント３.Size = New System.Drawing.Size(648, 20)
        Me.セールスポイント３.TabIndex = 2
        Me.セールスポイント３.Tag = ""
        Me.セールスポイント３.Text = ""
        '
        'セールスポイント２
        '
        Me.セールスポイント２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント２.Location = New System.Drawing.Point(20, 44)
        Me.セールスポイント２.MaxLength = 100
        Me.セールスポイント２.Name = "セールスポイント２"
        Me.セールスポイント２.Size = New System.Drawing.Size(648, 20)
        Me.セールスポイント２.TabIndex = 1
        Me.セールスポイント２.Tag = ""
        Me.セールスポイント２.Text = ""
        '
        'セールスポイント１
        '
        Me.セールスポイント１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント１.Location = New System.Drawing.Point(20, 20)
        Me.セールスポイント１.MaxLength = 100
        Me.セールスポイント１.Name = "セールスポイント１"
        Me.セールスポイント１.Size = New System.Drawing.Size(648, 20)
        Me.セールスポイント１.TabIndex = 0
        Me.セールスポイント１.Tag = ""
        Me.セールスポイント１.Text = ""
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(36, 92)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(58, 16)
        Me.Label127.TabIndex = 113
        Me.Label127.Text = "物件名称"
        '
        '物件名称
        '
        Me.物件名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件名称.Location = New System.Drawing.Point(100, 92)
        Me.物件名称.MaxLength = 100
        Me.物件名称.Name = "物件名称"
        Me.物件名称.Size = New System.Drawing.Size(228, 20)
        Me.物件名称.TabIndex = 7
        Me.物件名称.Tag = ""
        Me.物件名称.Text = ""
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(36, 48)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(58, 16)
        Me.Label90.TabIndex = 96
        Me.Label90.Text = "最適用途"
        '
        '最適用途
        '
        Me.最適用途.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.最適用途.Location = New System.Drawing.Point(100, 44)
        Me.最適用途.MaxLength = 50
        Me.最適用途.Name = "最適用途"
        Me.最適用途.Size = New System.Drawing.Size(228, 20)
        Me.最適用途.TabIndex = 3
        Me.最適用途.Tag = ""
        Me.最適用途.Text = ""
        '
        '収益区分
        '
        Me.収益区分.Location = New System.Drawing.Point(100, 68)
        Me.収益区分.MaxLength = 6
        Me.収益区分.Name = "収益区分"
        Me.収益区分.Size = New System.Drawing.Size(72, 21)
        Me.収益区分.TabIndex = 5
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(36, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(58, 16)
        Me.Label47.TabIndex = 93
        Me.Label47.Text = "収益区分"
        '
        'but物件公開日
        '
        Me.but物件公開日.Location = New System.Drawing.Point(176, 16)
        Me.but物件公開日.Name = "but物件公開日"
        Me.but物件公開日.Size = New System.Drawing.Size(20, 20)
        Me.but物件公開日.TabIndex = 1
        Me.but物件公開日.Text = "▼"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(28, 20)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(72, 16)
        Me.Label116.TabIndex = 91
        Me.Label116.Text = "物件公開日"
        '
        '物件公開日
        '
        Me.物件公開日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件公開日.Location = New System.Drawing.Point(100, 16)
        Me.物件公開日.MaxLength = 10
        Me.物件公開日.Name = "物件公開日"
        Me.物件公開日.Size = New System.Drawing.Size(76, 20)
        Me.物件公開日.TabIndex = 0
        Me.物件公開日.Tag = ""
        Me.物件公開日.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.間取内訳)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.間取２)
        Me.GroupBox2.Controls.Add(Me.間取２部屋数)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.間取１)
        Me.GroupBox2.Controls.Add(Me.間取１部屋数)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.年間賃料)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.駐車場料金)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.管理形態)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label117)
        Me.GroupBox2.Controls.Add(Me.Label118)
        Me.GroupBox2.Controls.Add(Me.坪単価)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.価格)
        Me.GroupBox2.Controls.Add(Me.管理費)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.修繕積立費)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.修繕積立基金)
        Me.GroupBox2.Controls.Add(Me.Label93)
        Me.GroupBox2.Controls.Add(Me.土地面積_ｍ2)
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.土地面積_坪)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(708, 188)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        '間取内訳
        '
        Me.間取内訳.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.間取内訳.Location = New System.Drawing.Point(312, 108)
        Me.間取内訳.MaxLength = 255
        Me.間取内訳.Name = "間取内訳"
        Me.間取内訳.Size = New System.Drawing.Size(320, 20)
        Me.間取内訳.TabIndex = 9
        Me.間取内訳.Tag = ""
        Me.間取内訳.Text = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(252, 112)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 16)
        Me.Label42.TabIndex = 191
        Me.Label42.Text = "間取内訳"
        '
        '間取２
        '
        Me.間取２.Location = New System.Drawing.Point(584, 84)
        Me.間取２.MaxLength = 8
        Me.間取２.Name = "間取２"
        Me.間取２.Size = New System.Drawing.Size(52, 21)
        Me.間取２.TabIndex = 8
        '
        '間取２部屋数
        '
        Me.間取２部屋数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.間取２部屋数.Location = New System.Drawing.Point(552, 84)
        Me.間取２部屋数.MaxLength = 3
        Me.間取２部屋数.Name = "間取２部屋数"
        Me.間取２部屋数.Size = New System.Drawing.Size(32, 20)
        Me.間取２部屋数.TabIndex = 7
        Me.間取２部屋数.Tag = ",#"
        Me.間取２部屋数.Text = ""
        Me.間取２部屋数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(504, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 16)
        Me.Label16.TabIndex = 169
        Me.Label16.Text = "間取２"
        '
        '間取１
        '
        Me.間取１.Location = New System.Drawing.Point(344, 84)
        Me.間取１.MaxLength = 8
        Me.間取１.Name = "間取１"
        Me.間取１.Size = New System.Drawing.Size(52, 21)
        Me.間取１.TabIndex = 6
        '
        '間取１部屋数
        '
        Me.間取１部屋数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.間取１部屋数.Location = New System.Drawing.Point(312, 84)
        Me.間取１部屋数.MaxLength = 3
        Me.間取１部屋数.Name = "間取１部屋数"
        Me.間取１部屋数.Size = New System.Drawing.Size(32, 20)
        Me.間取１部屋数.TabIndex = 5
        Me.間取１部屋数.Tag = ",#"
        Me.間取１部屋数.Text = ""
        Me.間取１部屋数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(264, 88)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(45, 16)
        Me.Label98.TabIndex = 166
        Me.Label98.Text = "間取１"
        '
        '年間賃料
        '
        Me.年間賃料.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.年間賃料.Location = New System.Drawing.Point(524, 160)
        Me.年間賃料.MaxLength = 15
        Me.年間賃料.Name = "年間賃料"
        Me.年間賃料.Size = New System.Drawing.Size(104, 20)
        Me.年間賃料.TabIndex = 14
        Me.年間賃料.Tag = ",#,###"
        Me.年間賃料.Text = ""
        Me.年間賃料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(632, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 16)
        Me.Label17.TabIndex = 162
        Me.Label17.Text = "円"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(464, 164)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 16)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "年間賃料"
        '
        '駐車場料金
        '
        Me.駐車場料金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駐車場料金.Location = New System.Drawing.Point(524, 136)
        Me.駐車場料金.MaxLength = 9
        Me.駐車場料金.Name = "駐車場料金"
        Me.駐車場料金.Size = New System.Drawing.Size(104, 20)
        Me.駐車場料金.TabIndex = 12
        Me.駐車場料金.Tag = ",#,###"
        Me.駐車場料金.Text = ""
        Me.駐車場料金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(632, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 16)
        Me.Label20.TabIndex = 147
        Me.Label20.Text = "円"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(448, 140)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 148
        Me.Label21.Text = "駐車場料金"
        '
        '管理形態
        '
        Me.管理形態.Location = New System.Drawing.Point(564, 56)
        Me.管理形態.MaxLength = 4
        Me.管理形態.Name = "管理形態"
        Me.管理形態.Size = New System.Drawing.Size(72, 21)
        Me.管理形態.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(504, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 16)
        Me.Label19.TabIndex = 144
        Me.Label19.Text = "管理形態"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label117.Location = New System.Drawing.Point(160, 24)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(39, 19)
        Me.Label117.TabIndex = 119
        Me.Label117.Text = "万円"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label118.Location = New System.Drawing.Point(40, 24)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(39, 19)
        Me.Label118.TabIndex = 120
        Me.Label118.Text = "価格"
        '
        '坪単価
        '
        Me.坪単価.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.坪単価.Location = New System.Drawing.Point(80, 56)
        Me.坪単価.MaxLength = 7
        Me.坪単価.Name = "坪単価"
        Me.坪単価.Size = New System.Drawing.Size(80, 20)
        Me.坪単価.TabIndex = 1
        Me.坪単価.Tag = ",#,###"
        Me.坪単価.Text = ""
        Me.坪単価.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(164, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "万円／坪"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "坪単価"
        '
        '価格
        '
        Me.価格.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.価格.Location = New System.Drawing.Point(80, 20)
        Me.価格.MaxLength = 7
        Me.価格.Name = "価格"
        Me.価格.Size = New System.Drawing.Size(80, 23)
        Me.価格.TabIndex = 0
        Me.価格.Tag = ",#,###"
        Me.価格.Text = ""
        Me.価格.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '管理費
        '
        Me.管理費.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.管理費.Location = New System.Drawing.Point(80, 136)
        Me.管理費.MaxLength = 9
        Me.管理費.Name = "管理費"
        Me.管理費.Size = New System.Drawing.Size(104, 20)
        Me.管理費.TabIndex = 10
        Me.管理費.Tag = ",#,###"
        Me.管理費.Text = ""
        Me.管理費.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(188, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 16)
        Me.Label8.TabIndex = 130
        Me.Label8.Text = "円"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 16)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "管理費"
        '
        '修繕積立費
        '
        Me.修繕積立費.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.修繕積立費.Location = New System.Drawing.Point(312, 136)
        Me.修繕積立費.MaxLength = 9
        Me.修繕積立費.Name = "修繕積立費"
        Me.修繕積立費.Size = New System.Drawing.Size(104, 20)
        Me.修繕積立費.TabIndex = 11
        Me.修繕積立費.Tag = ",#,###"
        Me.修繕積立費.Text = ""
        Me.修繕積立費.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(420, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 16)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "円"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(236, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "修繕積立費"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(224, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 16)
        Me.Label13.TabIndex = 137
        Me.Label13.Text = "修繕積立基金"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(420, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 16)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "円"
        '
        '修繕積立基金
        '
        Me.修繕積立基金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.修繕積立基金.Location = New System.Drawing.Point(312, 160)
        Me.修繕積立基金.MaxLength = 9
        Me.修繕積立基金.Name = "修繕積立基金"
        Me.修繕積立基金.Size = New System.Drawing.Size(104, 20)
        Me.修繕積立基金.TabIndex = 13
        Me.修繕積立基金.Tag = ",#,###"
        Me.修繕積立基金.Text = ""
        Me.修繕積立基金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(368, 60)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(18, 16)
        Me.Label93.TabIndex = 139
        Me.Label93.Text = "㎡"
        '
        '土地面積・ｍ2
        '
        Me.土地面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.土地面積_ｍ2.Location = New System.Drawing.Point(312, 56)
        Me.土地面積_ｍ2.MaxLength = 6
        Me.土地面積_ｍ2.Name = "土地面積・ｍ2"
        Me.土地面積_ｍ2.Size = New System.Drawing.Size(52, 20)
        Me.土地面積_ｍ2.TabIndex = 2
        Me.土地面積_ｍ2.Tag = ",#.##"
        Me.土地面積_ｍ2.Text = ""
        Me.土地面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(248, 60)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(58, 16)
        Me.Label94.TabIndex = 140
        Me.Label94.Text = "土地面積"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(444, 60)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(18, 16)
        Me.Label100.TabIndex = 143
        Me.Label100.Text = "坪"
        '
        '土地面積・坪
        '
        Me.土地面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.土地面積_坪.Location = New System.Drawing.Point(388, 56)
        Me.土地面積_坪.MaxLength = 6
        Me.土地面積_坪.Name = "土地面積・坪"
        Me.土地面積_坪.Size = New System.Drawing.Size(52, 20)
        Me.土地面積_坪.TabIndex = 3
        Me.土地面積_坪.Tag = ",#.##"
        Me.土地面積_坪.Text = ""
        Me.土地面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(832, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "区画情報２"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.引渡日_日)
        Me.GroupBox8.Controls.Add(Me.引渡日_月)
        Me.GroupBox8.Controls.Add(Me.引渡日_年)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.but引渡日)
        Me.GroupBox8.Controls.Add(Me.引渡日)
        Me.GroupBox8.Controls.Add(Me.引渡条件)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Location = New System.Drawing.Point(16, 132)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(432, 88)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "引渡"
        '
        '引渡日_日
        '
        Me.引渡日_日.Enabled = False
        Me.引渡日_日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡日_日.Location = New System.Drawing.Point(300, 56)
        Me.引渡日_日.MaxLength = 2
        Me.引渡日_日.Name = "引渡日_日"
        Me.引渡日_日.ReadOnly = True
        Me.引渡日_日.Size = New System.Drawing.Size(20, 20)
        Me.引渡日_日.TabIndex = 5
        Me.引渡日_日.TabStop = False
        Me.引渡日_日.Tag = ""
        Me.引渡日_日.Text = ""
        Me.引渡日_日.Visible = False
        '
        '引渡日_月
        '
        Me.引渡日_月.Enabled = False
        Me.引渡日_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡日_月.Location = New System.Drawing.Point(280, 56)
        Me.引渡日_月.MaxLength = 2
        Me.引渡日_月.Name = "引渡日_月"
        Me.引渡日_月.ReadOnly = True
        Me.引渡日_月.Size = New System.Drawing.Size(20, 20)
        Me.引渡日_月.TabIndex = 4
        Me.引渡日_月.TabStop = False
        Me.引渡日_月.Tag = ""
        Me.引渡日_月.Text = ""
        Me.引渡日_月.Visible = False
        '
        '引渡日_年
        '
        Me.引渡日_年.Enabled = False
        Me.引渡日_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡日_年.Location = New System.Drawing.Point(244, 56)
        Me.引渡日_年.MaxLength = 4
        Me.引渡日_年.Name = "引渡日_年"
        Me.引渡日_年.ReadOnly = True
        Me.引渡日_年.Size = New System.Drawing.Size(36, 20)
        Me.引渡日_年.TabIndex = 3
        Me.引渡日_年.TabStop = False
        Me.引渡日_年.Tag = ""
        Me.引渡日_年.Text = ""
        Me.引渡日_年.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(340, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 16)
        Me.Label25.TabIndex = 123
        Me.Label25.Text = "yyyy/mm/dd"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(192, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 16)
        Me.Label26.TabIndex = 122
        Me.Label26.Text = "引渡日"
        '
        'but引渡日
        '
        Me.but引渡日.Location = New System.Drawing.Point(320, 32)
        Me.but引渡日.Name = "but引渡日"
        Me.but引渡日.Size = New System.Drawing.Size(20, 20)
        Me.but引渡日.TabIndex = 2
        Me.but引渡日.Text = "▼"
        '
        '引渡日
        '
        Me.引渡日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡日.Location = New System.Drawing.Point(240, 32)
        Me.引渡日.MaxLength = 10
        Me.引渡日.Name = "引渡日"
        Me.引渡日.Size = New System.Drawing.Size(80, 20)
        Me.引渡日.TabIndex = 1
        Me.引渡日.Tag = "×"
        Me.引渡日.Text = ""
        '
        '引渡条件
        '
        Me.引渡条件.Location = New System.Drawing.Point(56, 32)
        Me.引渡条件.MaxLength = 12
        Me.引渡条件.Name = "引渡条件"
        Me.引渡条件.Size = New System.Drawing.Size(116, 21)
        Me.引渡条件.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 16)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "条件"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.当社の担当者)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.当社の手数料)
        Me.GroupBox7.Controls.Add(Me.当社の取引態様)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Location = New System.Drawing.Point(528, 160)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(252, 120)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "自社"
        '
        '当社の担当者
        '
        Me.当社の担当者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.当社の担当者.Location = New System.Drawing.Point(76, 80)
        Me.当社の担当者.MaxLength = 30
        Me.当社の担当者.Name = "当社の担当者"
        Me.当社の担当者.Size = New System.Drawing.Size(160, 20)
        Me.当社の担当者.TabIndex = 2
        Me.当社の担当者.Tag = ""
        Me.当社の担当者.Text = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 16)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "取引態様"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(24, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 16)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "手数料"
        '
        '当社の手数料
        '
        Me.当社の手数料.Location = New System.Drawing.Point(76, 52)
        Me.当社の手数料.MaxLength = 10
        Me.当社の手数料.Name = "当社の手数料"
        Me.当社の手数料.Size = New System.Drawing.Size(112, 21)
        Me.当社の手数料.TabIndex = 1
        '
        '当社の取引態様
        '
        Me.当社の取引態様.Location = New System.Drawing.Point(76, 28)
        Me.当社の取引態様.MaxLength = 4
        Me.当社の取引態様.Name = "当社の取引態様"
        Me.当社の取引態様.Size = New System.Drawing.Size(52, 21)
        Me.当社の取引態様.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(24, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 16)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "担当者"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.提供会社取引状況)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Controls.Add(Me.提供会社手数料)
        Me.GroupBox6.Controls.Add(Me.提供会社取引態様)
        Me.GroupBox6.Controls.Add(Me.Label77)
        Me.GroupBox6.Location = New System.Drawing.Point(528, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(252, 120)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "提供会社"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(12, 36)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(58, 16)
        Me.Label70.TabIndex = 82
        Me.Label70.Text = "取引態様"
        '
        '提供会社取引状況
        '
        Me.提供会社取引状況.Location = New System.Drawing.Point(76, 76)
        Me.提供会社取引状況.MaxLength = 14
        Me.提供会社取引状況.Name = "提供会社取引状況"
        Me.提供会社取引状況.Size = New System.Drawing.Size(112, 21)
        Me.提供会社取引状況.TabIndex = 2
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(24, 56)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(45, 16)
        Me.Label76.TabIndex = 80
        Me.Label76.Text = "手数料"
        '
        '提供会社手数料
        '
        Me.提供会社手数料.Location = New System.Drawing.Point(76, 52)
        Me.提供会社手数料.MaxLength = 10
        Me.提供会社手数料.Name = "提供会社手数料"
        Me.提供会社手数料.Size = New System.Drawing.Size(112, 21)
        Me.提供会社手数料.TabIndex = 1
        '
        '提供会社取引態様
        '
        Me.提供会社取引態様.Location = New System.Drawing.Point(76, 28)
        Me.提供会社取引態様.MaxLength = 4
        Me.提供会社取引態様.Name = "提供会社取引態様"
        Me.提供会社取引態様.Size = New System.Drawing.Size(52, 21)
        Me.提供会社取引態様.TabIndex = 0
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(12, 80)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(58, 16)
        Me.Label77.TabIndex = 77
        Me.Label77.Text = "取引状況"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.販売時期_日)
        Me.GroupBox5.Controls.Add(Me.販売時期_月)
        Me.GroupBox5.Controls.Add(Me.販売時期_年)
        Me.GroupBox5.Controls.Add(Me.Label155)
        Me.GroupBox5.Controls.Add(Me.Label156)
        Me.GroupBox5.Controls.Add(Me.but販売時期)
        Me.GroupBox5.Controls.Add(Me.販売時期)
        Me.GroupBox5.Controls.Add(Me.販売時期条件)
        Me.GroupBox5.Controls.Add(Me.Label170)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(432, 88)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "販売時期"
        '
        '販売時期_日
        '
        Me.販売時期_日.Enabled = False
        Me.販売時期_日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.販売時期_日.Location = New System.Drawing.Point(300, 56)
        Me.販売時期_日.MaxLength = 2
        Me.販売時期_日.Name = "販売時期_日"
        Me.販売時期_日.ReadOnly = True
        Me.販売時期_日.Size = New System.Drawing.Size(20, 20)
        Me.販売時期_日.TabIndex = 5
        Me.販売時期_日.TabStop = False
        Me.販売時期_日.Tag = ""
        Me.販売時期_日.Text = ""
        Me.販売時期_日.Visible = False
        '
        '販売時期_月
        '
        Me.販売時期_月.Enabled = False
        Me.販売時期_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.販売時期_月.Location = New System.Drawing.Point(280, 56)
        Me.販売時期_月.MaxLength = 2
        Me.販売時期_月.Name = "販売時期_月"
        Me.販売時期_月.ReadOnly = True
        Me.販売時期_月.Size = New System.Drawing.Size(20, 20)
        Me.販売時期_月.TabIndex = 4
        Me.販売時期_月.TabStop = False
        Me.販売時期_月.Tag = ""
        Me.販売時期_月.Text = ""
        Me.販売時期_月.Visible = False
        '
        '販売時期_年
        '
        Me.販売時期_年.Enabled = False
        Me.販売時期_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.販売時期_年.Location = New System.Drawing.Point(244, 56)
        Me.販売時期_年.MaxLength = 4
        Me.販売時期_年.Name = "販売時期_年"
        Me.販売時期_年.ReadOnly = True
        Me.販売時期_年.Size = New System.Drawing.Size(36, 20)
        Me.販売時期_年.TabIndex = 3
        Me.販売時期_年.TabStop = False
        Me.販売時期_年.Tag = ""
        Me.販売時期_年.Text = ""
        Me.販売時期_年.Visible = False
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(340, 36)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(72, 16)
        Me.Label155.TabIndex = 123
        Me.Label155.Text = "yyyy/mm/dd"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(180, 36)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(58, 16)
        Me.Label156.TabIndex = 122
        Me.Label156.Text = "販売時期"
        '
        'but販売時期
        '
        Me.but販売時期.Location = New System.Drawing.Point(320, 32)
        Me.but販売時期.Name = "but販売時期"
        Me.but販売時期.Size = New System.Drawing.Size(20, 20)
        Me.but販売時期.TabIndex = 2
        Me.but販売時期.Text = "▼"
        '
        '販売時期
        '
        Me.販売時期.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.販売時期.Location = New System.Drawing.Point(240, 32)
        Me.販売時期.MaxLength = 10
        Me.販売時期.Name = "販売時期"
        Me.販売時期.Size = New System.Drawing.Size(80, 20)
        Me.販売時期.TabIndex = 1
        Me.販売時期.Tag = "×"
        Me.販売時期.Text = ""
        '
        '販売時期条件
        '
        Me.販売時期条件.Location = New System.Drawing.Point(56, 32)
        Me.販売時期条件.MaxLength = 12
        Me.販売時期条件.Name = "販売時期条件"
        Me.販売時期条件.Size = New System.Drawing.Size(116, 21)
        Me.販売時期条件.TabIndex = 0
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(20, 36)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(32, 16)
        Me.Label170.TabIndex = 61
        Me.Label170.Text = "条件"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.部屋の階)
        Me.GroupBox4.Controls.Add(Me.Label166)
        Me.GroupBox4.Controls.Add(Me.専用庭)
        Me.GroupBox4.Controls.Add(Me.Label151)
        Me.GroupBox4.Controls.Add(Me.Label152)
        Me.GroupBox4.Controls.Add(Me.ルーフバルコニー面積)
        Me.GroupBox4.Controls.Add(Me.Label147)
        Me.GroupBox4.Controls.Add(Me.Label148)
        Me.GroupBox4.Controls.Add(Me.バルコニー面積)
        Me.GroupBox4.Controls.Add(Me.Label149)
        Me.GroupBox4.Controls.Add(Me.Label150)
        Me.GroupBox4.Controls.Add(Me.共有持分_分母)
        Me.GroupBox4.Controls.Add(Me.共有持分_分子)
        Me.GroupBox4.Controls.Add(Me.Label146)
        Me.GroupBox4.Controls.Add(Me.専有面積_坪)
        Me.GroupBox4.Controls.Add(Me.Label141)
        Me.GroupBox4.Controls.Add(Me.Label142)
        Me.GroupBox4.Controls.Add(Me.専有面積_ｍ2)
        Me.GroupBox4.Controls.Add(Me.Label143)
        Me.GroupBox4.Controls.Add(Me.Label144)
        Me.GroupBox4.Controls.Add(Me.専有面積基準)
        Me.GroupBox4.Controls.Add(Me.Label140)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 232)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(424, 212)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        '部屋の階
        '
        Me.部屋の階.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.部屋の階.Location = New System.Drawing.Point(104, 28)
        Me.部屋の階.MaxLength = 3
        Me.部屋の階.Name = "部屋の階"
        Me.部屋の階.Size = New System.Drawing.Size(52, 20)
        Me.部屋の階.TabIndex = 0
        Me.部屋の階.Tag = ",#"
        Me.部屋の階.Text = ""
        Me.部屋の階.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(44, 32)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(58, 16)
        Me.Label166.TabIndex = 132
        Me.Label166.Text = "部屋の階"
        '
        '専用庭
        '
        Me.専用庭.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専用庭.Location = New System.Drawing.Point(104, 172)
        Me.専用庭.MaxLength = 9
        Me.専用庭.Name = "専用庭"
        Me.専用庭.Size = New System.Drawing.Size(68, 20)
        Me.専用庭.TabIndex = 8
        Me.専用庭.Tag = ",#.##"
        Me.専用庭.Text = ""
        Me.専用庭.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(172, 176)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(18, 16)
        Me.Label151.TabIndex = 130
        Me.Label151.Text = "㎡"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(56, 176)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(45, 16)
        Me.Label152.TabIndex = 128
        Me.Label152.Text = "専用庭"
        '
        'ルーフバルコニー面積
        '
        Me.ルーフバルコニー面積.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ルーフバルコニー面積.Location = New System.Drawing.Point(320, 144)
        Me.ルーフバルコニー面積.MaxLength = 9
        Me.ルーフバルコニー面積.Name = "ルーフバルコニー面積"
        Me.ルーフバルコニー面積.Size = New System.Drawing.Size(68, 20)
        Me.ルーフバルコニー面積.TabIndex = 7
        Me.ルーフバルコニー面積.Tag = ",#.##"
        Me.ルーフバルコニー面積.Text = ""
        Me.ルーフバルコニー面積.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(392, 148)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(18, 16)
        Me.Label147.TabIndex = 127
        Me.Label147.Text = "㎡"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(208, 148)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(112, 16)
        Me.Label148.TabIndex = 125
        Me.Label148.Text = "ルーフバルコニー"
        '
        'バルコニー面積
        '
        Me.バルコニー面積.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.バルコニー面積.Location = New System.Drawing.Point(104, 144)
        Me.バルコニー面積.MaxLength = 9
        Me.バルコニー面積.Name = "バルコニー面積"
        Me.バルコニー面積.Size = New System.Drawing.Size(68, 20)
        Me.バルコニー面積.TabIndex = 6
        Me.バルコニー面積.Tag = ",#.##"
        Me.バルコニー面積.Text = ""
        Me.バルコニー面積.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(172, 148)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(18, 16)
        Me.Label149.TabIndex = 123
        Me.Label149.Text = "㎡"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(28, 148)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(72, 16)
        Me.Label150.TabIndex = 124
        Me.Label150.Text = "バルコニー"
        '
        '共有持分_分母
        '
        Me.共有持分_分母.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.共有持分_分母.Location = New System.Drawing.Point(164, 112)
        Me.共有持分_分母.MaxLength = 5
        Me.共有持分_分母.Name = "共有持分_分母"
        Me.共有持分_分母.Size = New System.Drawing.Size(40, 20)
        Me.共有持分_分母.TabIndex = 5
        Me.共有持分_分母.Tag = ",#"
        Me.共有持分_分母.Text = ""
        Me.共有持分_分母.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '共有持分_分子
        '
        Me.共有持分_分子.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.共有持分_分子.Location = New System.Drawing.Point(104, 112)
        Me.共有持分_分子.MaxLength = 5
        Me.共有持分_分子.Name = "共有持分_分子"
        Me.共有持分_分子.Size = New System.Drawing.Size(40, 20)
        Me.共有持分_分子.TabIndex = 4
        Me.共有持分_分子.Tag = ",#"
        Me.共有持分_分子.Text = ""
        Me.共有持分_分子.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(144, 116)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(18, 16)
        Me.Label146.TabIndex = 120
        Me.Label146.Text = "／"
        '
        '専有面積・坪
        '
        Me.専有面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専有面積_坪.Location = New System.Drawing.Point(184, 84)
        Me.専有面積_坪.MaxLength = 9
        Me.専有面積_坪.Name = "専有面積・坪"
        Me.専有面積_坪.Size = New System.Drawing.Size(52, 20)
        Me.専有面積_坪.TabIndex = 3
        Me.専有面積_坪.Tag = ",#.##"
        Me.専有面積_坪.Text = ""
        Me.専有面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(240, 88)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(18, 16)
        Me.Label141.TabIndex = 117
        Me.Label141.Text = "坪"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(40, 116)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(58, 16)
        Me.Label142.TabIndex = 118
        Me.Label142.Text = "共有持分"
        '
        '専有面積・ｍ2
        '
        Me.専有面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専有面積_ｍ2.Location = New System.Drawing.Point(104, 84)
        Me.専有面積_ｍ2.MaxLength = 9
        Me.専有面積_ｍ2.Name = "専有面積・ｍ2"
        Me.専有面積_ｍ2.Size = New System.Drawing.Size(52, 20)
        Me.専有面積_ｍ2.TabIndex = 2
        Me.専有面積_ｍ2.Tag = ",#.##"
        Me.専有面積_ｍ2.Text = ""
        Me.専有面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(160, 88)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(18, 16)
        Me.Label143.TabIndex = 114
        Me.Label143.Text = "㎡"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(40, 88)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(58, 16)
        Me.Label144.TabIndex = 115
        Me.Label144.Text = "専有面積"
        '
        '専有面積基準
        '
        Me.専有面積基準.Location = New System.Drawing.Point(104, 56)
        Me.専有面積基準.MaxLength = 4
        Me.専有面積基準.Name = "専有面積基準"
        Me.専有面積基準.Size = New System.Drawing.Size(56, 21)
        Me.専有面積基準.TabIndex = 1
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(16, 60)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(85, 16)
        Me.Label140.TabIndex = 111
        Me.Label140.Text = "専有面積基準"
        '
        'butUpdate
        '
        Me.butUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.butUpdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(680, 616)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(88, 40)
        Me.butUpdate.TabIndex = 5
        Me.butUpdate.Text = "更新"
        '
        'butClosed
        '
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClosed.Location = New System.Drawing.Point(792, 616)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(75, 40)
        Me.butClosed.TabIndex = 6
        Me.butClosed.Text = "戻る"
        '
        'butCopy
        '
        Me.butCopy.BackColor = System.Drawing.Color.Silver
        Me.butCopy.Location = New System.Drawing.Point(120, 616)
        Me.butCopy.Name = "butCopy"
        Me.butCopy.Size = New System.Drawing.Size(148, 40)
        Me.butCopy.TabIndex = 4
        Me.butCopy.Text = "区画情報の複写"
        '
        'butDelete
        '
        Me.butDelete.BackColor = System.Drawing.Color.Silver
        Me.butDelete.Location = New System.Drawing.Point(28, 616)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(75, 40)
        Me.butDelete.TabIndex = 3
        Me.butDelete.Text = "削除"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(20, 488)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(708, 20)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(20, 488)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(708, 20)
        Me.Label6.TabIndex = 166
        Me.Label6.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'frmBaibaiHeya
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(904, 663)
        Me.Controls.Add(Me.tabIchiran)
        Me.Controls.Add(Me.butCopy)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.butClosed)
        Me.Controls.Add(Me.枝番)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.物件コード)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBaibaiHeya"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売買区画更新"
        Me.tabIchiran.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
