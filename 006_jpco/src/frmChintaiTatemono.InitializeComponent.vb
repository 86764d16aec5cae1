Option Strict Off
Option Explicit On 

Partial Public Class frmChintaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region " Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.物件コード = New System.Windows.Forms.TextBox
        Me.tabIchiran = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.階建_地下 = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.階建 = New System.Windows.Forms.TextBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.築年_月 = New System.Windows.Forms.TextBox
        Me.築年_年 = New System.Windows.Forms.TextBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.but築年 = New System.Windows.Forms.Button
        Me.築年 = New System.Windows.Forms.TextBox
        Me.建物構造 = New System.Windows.Forms.ComboBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.物件種目 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.最寄駅２ = New System.Windows.Forms.TextBox
        Me.最寄駅１ = New System.Windows.Forms.TextBox
        Me.沿線都道府県２ = New System.Windows.Forms.TextBox
        Me.沿線都道府県１ = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.備考 = New System.Windows.Forms.TextBox
        Me.but沿線クリア２ = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.距離２ = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.車２ = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.停歩２ = New System.Windows.Forms.TextBox
        Me.バス停２ = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.バス２ = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.徒歩２ = New System.Windows.Forms.TextBox
        Me.but沿線２ = New System.Windows.Forms.Button
        Me.駅２ = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.沿線２ = New System.Windows.Forms.TextBox
        Me.but沿線クリア１ = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.距離１ = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.車１ = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.停歩１ = New System.Windows.Forms.TextBox
        Me.バス停１ = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.バス１ = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.徒歩１ = New System.Windows.Forms.TextBox
        Me.but沿線１ = New System.Windows.Forms.Button
        Me.駅１ = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.沿線１ = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.都道府県 = New System.Windows.Forms.ComboBox
        Me.所在地２ = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.所在地１ = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.butAddr = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.郵便番号 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.接道接面幅２ = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.接道方向２ = New System.Windows.Forms.ComboBox
        Me.接道種別２ = New System.Windows.Forms.ComboBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.接道幅員２ = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.接道接面幅１ = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.接道方向１ = New System.Windows.Forms.ComboBox
        Me.接道種別１ = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.接道幅員１ = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.駐車台数 = New System.Windows.Forms.TextBox
        Me.Label172 = New System.Windows.Forms.Label
        Me.駐車場タイプ = New System.Windows.Forms.ComboBox
        Me.Label170 = New System.Windows.Forms.Label
        Me.駐車場状況 = New System.Windows.Forms.ComboBox
        Me.Label171 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.用途地域 = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.物件名称 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.その他法令上の制限 = New System.Windows.Forms.TextBox
        Me.都市計画 = New System.Windows.Forms.ComboBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.管理形態 = New System.Windows.Forms.ComboBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.借家権種類 = New System.Windows.Forms.ComboBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.最適用途 = New System.Windows.Forms.TextBox
        Me.地目 = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.土地面積_坪 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.土地面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.私道面積_坪 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.私道面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.建物面積２_坪 = New System.Windows.Forms.TextBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.建物面積１_坪 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.建物面積２_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.建物面積１_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.容積率 = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.建ぺい率 = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.butAllDisp = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.枝番 = New System.Windows.Forms.TextBox
        Me.butNew = New System.Windows.Forms.Button
        Me.DataGrid = New System.Windows.Forms.DataGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.物件種別 = New System.Windows.Forms.ComboBox
        Me.butClosed = New System.Windows.Forms.Button
        Me.butUpdate = New System.Windows.Forms.Button
        Me.物件登録日 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.物件更新日 = New System.Windows.Forms.TextBox
        Me.Label176 = New System.Windows.Forms.Label
        Me.butDelete = New System.Windows.Forms.Button
        Me.butCopy = New System.Windows.Forms.Button
        Me.butHeya = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.物件番号 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.tabIchiran.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "物件コード"
        '
        '物件コード
        '
        Me.物件コード.Enabled = False
        Me.物件コード.Location = New System.Drawing.Point(84, 16)
        Me.物件コード.MaxLength = 10
        Me.物件コード.Name = "物件コード"
        Me.物件コード.ReadOnly = True
        Me.物件コード.TabIndex = 0
        Me.物件コード.TabStop = False
        Me.物件コード.Tag = "Key"
        Me.物件コード.Text = ""
        '
        'tabIchiran
        '
        Me.tabIchiran.Controls.Add(Me.TabPage1)
        Me.tabIchiran.Controls.Add(Me.TabPage3)
        Me.tabIchiran.Controls.Add(Me.TabPage4)
        Me.tabIchiran.Location = New System.Drawing.Point(20, 72)
        Me.tabIchiran.Name = "tabIchiran"
        Me.tabIchiran.SelectedIndex = 0
        Me.tabIchiran.Size = New System.Drawing.Size(872, 536)
        Me.tabIchiran.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(864, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本情報"
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(12, 464)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(708, 20)
        Me.Label34.TabIndex = 166
        Me.Label34.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.階建_地下)
        Me.GroupBox13.Controls.Add(Me.Label134)
        Me.GroupBox13.Controls.Add(Me.Label135)
        Me.GroupBox13.Controls.Add(Me.階建)
        Me.GroupBox13.Controls.Add(Me.Label136)
        Me.GroupBox13.Controls.Add(Me.Label137)
        Me.GroupBox13.Controls.Add(Me.築年_月)
        Me.GroupBox13.Controls.Add(Me.築年_年)
        Me.GroupBox13.Controls.Add(Me.Label154)
        Me.GroupBox13.Controls.Add(Me.Label153)
        Me.GroupBox13.Controls.Add(Me.but築年)
        Me.GroupBox13.Controls.Add(Me.築年)
        Me.GroupBox13.Controls.Add(Me.建物構造)
        Me.GroupBox13.Controls.Add(Me.Label133)
        Me.GroupBox13.Controls.Add(Me.Label122)
        Me.GroupBox13.Controls.Add(Me.物件種目)
        Me.GroupBox13.Location = New System.Drawing.Point(416, 24)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(320, 152)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        '階建_地下
        '
        Me.階建_地下.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.階建_地下.Location = New System.Drawing.Point(204, 88)
        Me.階建_地下.MaxLength = 2
        Me.階建_地下.Name = "階建_地下"
        Me.階建_地下.Size = New System.Drawing.Size(52, 20)
        Me.階建_地下.TabIndex = 3
        Me.階建_地下.Tag = ",#"
        Me.階建_地下.Text = ""
        Me.階建_地下.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(256, 92)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(18, 16)
        Me.Label134.TabIndex = 99
        Me.Label134.Text = "階"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(172, 92)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(32, 16)
        Me.Label135.TabIndex = 100
        Me.Label135.Text = "地下"
        '
        '階建
        '
        Me.階建.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.階建.Location = New System.Drawing.Point(80, 88)
        Me.階建.MaxLength = 3
        Me.階建.Name = "階建"
        Me.階建.Size = New System.Drawing.Size(52, 20)
        Me.階建.TabIndex = 2
        Me.階建.Tag = ",#"
        Me.階建.Text = ""
        Me.階建.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(132, 92)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(18, 16)
        Me.Label136.TabIndex = 97
        Me.Label136.Text = "階"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(44, 92)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(32, 16)
        Me.Label137.TabIndex = 95
        Me.Label137.Text = "地上"
        '
        '築年_月
        '
        Me.築年_月.Enabled = False
        Me.築年_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年_月.Location = New System.Drawing.Point(276, 112)
        Me.築年_月.MaxLength = 2
        Me.築年_月.Name = "築年_月"
        Me.築年_月.ReadOnly = True
        Me.築年_月.Size = New System.Drawing.Size(20, 20)
        Me.築年_月.TabIndex = 7
        Me.築年_月.TabStop = False
        Me.築年_月.Tag = ""
        Me.築年_月.Text = ""
        Me.築年_月.Visible = False
        '
        '築年_年
        '
        Me.築年_年.Enabled = False
        Me.築年_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年_年.Location = New System.Drawing.Point(240, 112)
        Me.築年_年.MaxLength = 4
        Me.築年_年.Name = "築年_年"
        Me.築年_年.ReadOnly = True
        Me.築年_年.Size = New System.Drawing.Size(36, 20)
        Me.築年_年.TabIndex = 6
        Me.築年_年.TabStop = False
        Me.築年_年.Tag = ""
        Me.築年_年.Text = ""
        Me.築年_年.Visible = False
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(180, 120)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(52, 16)
        Me.Label154.TabIndex = 112
        Me.Label154.Text = "yyyy/mm"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(44, 120)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(32, 16)
        Me.Label153.TabIndex = 105
        Me.Label153.Text = "築年"
        '
        'but築年
        '
        Me.but築年.Location = New System.Drawing.Point(160, 116)
        Me.but築年.Name = "but築年"
        Me.but築年.Size = New System.Drawing.Size(20, 20)
        Me.but築年.TabIndex = 5
        Me.but築年.Text = "▼"
        '
        '築年
        '
        Me.築年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年.Location = New System.Drawing.Point(80, 116)
        Me.築年.MaxLength = 7
        Me.築年.Name = "築年"
        Me.築年.Size = New System.Drawing.Size(80, 20)
        Me.築年.TabIndex = 4
        Me.築年.Tag = "×"
        Me.築年.Text = ""
        '
        '建物構造
        '
        Me.建物構造.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.建物構造.Location = New System.Drawing.Point(76, 52)
        Me.建物構造.MaxLength = 22
        Me.建物構造.Name = "建物構造"
        Me.建物構造.Size = New System.Drawing.Size(204, 21)
        Me.建物構造.TabIndex = 1
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(16, 56)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(58, 16)
        Me.Label133.TabIndex = 55
        Me.Label133.Text = "建物構造"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(16, 28)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(58, 16)
        Me.Label122.TabIndex = 104
        Me.Label122.Text = "物件種目"
        '
        '物件種目
        '
        Me.物件種目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.物件種目.Location = New System.Drawing.Point(76, 24)
        Me.物件種目.MaxLength = 22
        Me.物件種目.Name = "物件種目"
        Me.物件種目.Size = New System.Drawing.Size(204, 21)
        Me.物件種目.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.最寄駅２)
        Me.GroupBox2.Controls.Add(Me.最寄駅１)
        Me.GroupBox2.Controls.Add(Me.沿線都道府県２)
        Me.GroupBox2.Controls.Add(Me.沿線都道府県１)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.備考)
        Me.GroupBox2.Controls.Add(Me.but沿線クリア２)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.距離２)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.車２)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.停歩２)
        Me.GroupBox2.Controls.Add(Me.バス停２)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.バス２)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.徒歩２)
        Me.GroupBox2.Controls.Add(Me.but沿線２)
        Me.GroupBox2.Controls.Add(Me.駅２)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.沿線２)
        Me.GroupBox2.Controls.Add(Me.but沿線クリア１)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.距離１)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.車１)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.停歩１)
        Me.GroupBox2.Controls.Add(Me.バス停１)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.バス１)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.徒歩１)
        Me.GroupBox2.Controls.Add(Me.but沿線１)
        Me.GroupBox2.Controls.Add(Me.駅１)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.沿線１)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(720, 264)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "交通"
        '
        '最寄駅２
        '
        Me.最寄駅２.Location = New System.Drawing.Point(28, 136)
        Me.最寄駅２.MaxLength = 60
        Me.最寄駅２.Name = "最寄駅２"
        Me.最寄駅２.Size = New System.Drawing.Size(228, 20)
        Me.最寄駅２.TabIndex = 15
        Me.最寄駅２.Text = ""
        '
        '最寄駅１
        '
        Me.最寄駅１.Location = New System.Drawing.Point(28, 52)
        Me.最寄駅１.MaxLength = 60
        Me.最寄駅１.Name = "最寄駅１"
        Me.最寄駅１.Size = New System.Drawing.Size(228, 20)
        Me.最寄駅１.TabIndex = 3
        Me.最寄駅１.Text = ""
        '
        '沿線都道府県２
        '
        Me.沿線都道府県２.Enabled = False
        Me.沿線都道府県２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.沿線都道府県２.Location = New System.Drawing.Point(76, 112)
        Me.沿線都道府県２.MaxLength = 2
        Me.沿線都道府県２.Name = "沿線都道府県２"
        Me.沿線都道府県２.ReadOnly = True
        Me.沿線都道府県２.Size = New System.Drawing.Size(56, 20)
        Me.沿線都道府県２.TabIndex = 12
        Me.沿線都道府県２.TabStop = False
        Me.沿線都道府県２.Tag = ""
        Me.沿線都道府県２.Text = ""
        Me.沿線都道府県２.Visible = False
        '
        '沿線都道府県１
        '
        Me.沿線都道府県１.Enabled = False
        Me.沿線都道府県１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.沿線都道府県１.Location = New System.Drawing.Point(76, 28)
        Me.沿線都道府県１.MaxLength = 2
        Me.沿線都道府県１.Name = "沿線都道府県１"
        Me.沿線都道府県１.ReadOnly = True
        Me.沿線都道府県１.Size = New System.Drawing.Size(56, 20)
        Me.沿線都道府県１.TabIndex = 0
        Me.沿線都道府県１.TabStop = False
        Me.沿線都道府県１.Tag = ""
        Me.沿線都道府県１.Text = ""
        Me.沿線都道府県１.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(28, 192)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 16)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "備考"
        '
        '備考
        '
        Me.備考.Location = New System.Drawing.Point(28, 208)
        Me.備考.MaxLength = 50
        Me.備考.Multiline = True
        Me.備考.Name = "備考"
        Me.備考.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.備考.Size = New System.Drawing.Size(288, 32)
        Me.備考.TabIndex = 24
        Me.備考.Text = ""
        '
        'but沿線クリア２
        '
        Me.but沿線クリア２.BackColor = System.Drawing.Color.Silver
        Me.but沿線クリア２.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.but沿線クリア２.Location = New System.Drawing.Point(584, 136)
        Me.but沿線クリア２.Name = "but沿線クリア２"
        Me.but沿線クリア２.Size = New System.Drawing.Size(56, 20)
        Me.but沿線クリア２.TabIndex = 23
        Me.but沿線クリア２.Text = "クリア"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(504, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 16)
        Me.Label19.TabIndex = 68
        Me.Label19.Text = "バス停"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(540, 140)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 16)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "km"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(504, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "距離"
        '
        '距離２
        '
        Me.距離２.Location = New System.Drawing.Point(500, 136)
        Me.距離２.MaxLength = 3
        Me.距離２.Name = "距離２"
        Me.距離２.Size = New System.Drawing.Size(40, 20)
        Me.距離２.TabIndex = 19
        Me.距離２.Tag = ",#.#"
        Me.距離２.Text = ""
        Me.距離２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(472, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 16)
        Me.Label22.TabIndex = 64
        Me.Label22.Text = "分"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(436, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(18, 16)
        Me.Label23.TabIndex = 63
        Me.Label23.Text = "車"
        '
        '車２
        '
        Me.車２.Location = New System.Drawing.Point(432, 136)
        Me.車２.MaxLength = 3
        Me.車２.Name = "車２"
        Me.車２.Size = New System.Drawing.Size(40, 20)
        Me.車２.TabIndex = 18
        Me.車２.Tag = ",#"
        Me.車２.Text = ""
        Me.車２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(472, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 16)
        Me.Label24.TabIndex = 61
        Me.Label24.Text = "分"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(436, 160)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 16)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "停歩"
        '
        '停歩２
        '
        Me.停歩２.Location = New System.Drawing.Point(432, 176)
        Me.停歩２.MaxLength = 3
        Me.停歩２.Name = "停歩２"
        Me.停歩２.Size = New System.Drawing.Size(40, 20)
        Me.停歩２.TabIndex = 21
        Me.停歩２.Tag = ",#"
        Me.停歩２.Text = ""
        Me.停歩２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'バス停２
        '
        Me.バス停２.Location = New System.Drawing.Point(500, 176)
        Me.バス停２.MaxLength = 50
        Me.バス停２.Name = "バス停２"
        Me.バス停２.Size = New System.Drawing.Size(196, 20)
        Me.バス停２.TabIndex = 22
        Me.バス停２.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(404, 180)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 16)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "分"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(368, 160)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 16)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "バス"
        '
        'バス２
        '
        Me.バス２.Location = New System.Drawing.Point(364, 176)
        Me.バス２.MaxLength = 3
        Me.バス２.Name = "バス２"
        Me.バス２.Size = New System.Drawing.Size(40, 20)
        Me.バス２.TabIndex = 20
        Me.バス２.Tag = ",#"
        Me.バス２.Text = ""
        Me.バス２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(404, 140)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 16)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "分"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(368, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 53
        Me.Label29.Text = "徒歩"
        '
        '徒歩２
        '
        Me.徒歩２.Location = New System.Drawing.Point(364, 136)
        Me.徒歩２.MaxLength = 3
        Me.徒歩２.Name = "徒歩２"
        Me.徒歩２.Size = New System.Drawing.Size(40, 20)
        Me.徒歩２.TabIndex = 17
        Me.徒歩２.Tag = ",#"
        Me.徒歩２.Text = ""
        Me.徒歩２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but沿線２
        '
        Me.but沿線２.BackColor = System.Drawing.Color.Silver
        Me.but沿線２.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.but沿線２.Location = New System.Drawing.Point(256, 136)
        Me.but沿線２.Name = "but沿線２"
        Me.but沿線２.Size = New System.Drawing.Size(56, 20)
        Me.but沿線２.TabIndex = 16
        Me.but沿線２.Text = "指定"
        '
        '駅２
        '
        Me.駅２.Enabled = False
        Me.駅２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駅２.Location = New System.Drawing.Point(196, 112)
        Me.駅２.MaxLength = 20
        Me.駅２.Name = "駅２"
        Me.駅２.ReadOnly = True
        Me.駅２.Size = New System.Drawing.Size(56, 20)
        Me.駅２.TabIndex = 14
        Me.駅２.TabStop = False
        Me.駅２.Tag = ""
        Me.駅２.Text = ""
        Me.駅２.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(24, 116)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 16)
        Me.Label31.TabIndex = 47
        Me.Label31.Text = "最寄駅"
        '
        '沿線２
        '
        Me.沿線２.Enabled = False
        Me.沿線２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.沿線２.Location = New System.Drawing.Point(136, 112)
        Me.沿線２.MaxLength = 32
        Me.沿線２.Name = "沿線２"
        Me.沿線２.ReadOnly = True
        Me.沿線２.Size = New System.Drawing.Size(56, 20)
        Me.沿線２.TabIndex = 13
        Me.沿線２.TabStop = False
        Me.沿線２.Tag = ""
        Me.沿線２.Text = ""
        Me.沿線２.Visible = False
        '
        'but沿線クリア１
        '
        Me.but沿線クリア１.BackColor = System.Drawing.Color.Silver
        Me.but沿線クリア１.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.but沿線クリア１.Location = New System.Drawing.Point(584, 52)
        Me.but沿線クリア１.Name = "but沿線クリア１"
        Me.but沿線クリア１.Size = New System.Drawing.Size(56, 20)
        Me.but沿線クリア１.TabIndex = 11
        Me.but沿線クリア１.Text = "クリア"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(504, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 16)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "バス停"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(540, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 16)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "km"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(504, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 16)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "距離"
        '
        '距離１
        '
        Me.距離１.Location = New System.Drawing.Point(500, 52)
        Me.距離１.MaxLength = 3
        Me.距離１.Name = "距離１"
        Me.距離１.Size = New System.Drawing.Size(40, 20)
        Me.距離１.TabIndex = 7
        Me.距離１.Tag = ",#.#"
        Me.距離１.Text = ""
        Me.距離１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(472, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 16)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "分"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(436, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 16)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "車"
        '
        '車１
        '
        Me.車１.Location = New System.Drawing.Point(432, 52)
        Me.車１.MaxLength = 3
        Me.車１.Name = "車１"
        Me.車１.Size = New System.Drawing.Size(40, 20)
        Me.車１.TabIndex = 6
        Me.車１.Tag = ",#"
        Me.車１.Text = ""
        Me.車１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(472, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 16)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "分"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(436, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "停歩"
        '
        '停歩１
        '
        Me.停歩１.Location = New System.Drawing.Point(432, 92)
        Me.停歩１.MaxLength = 3
        Me.停歩１.Name = "停歩１"
        Me.停歩１.Size = New System.Drawing.Size(40, 20)
        Me.停歩１.TabIndex = 9
        Me.停歩１.Tag = ",#"
        Me.停歩１.Text = ""
        Me.停歩１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'バス停１
        '
        Me.バス停１.Location = New System.Drawing.Point(500, 92)
        Me.バス停１.MaxLength = 50
        Me.バス停１.Name = "バス停１"
        Me.バス停１.Size = New System.Drawing.Size(196, 20)
        Me.バス停１.TabIndex = 10
        Me.バス停１.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(404, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 16)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "分"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(368, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 16)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "バス"
        '
        'バス１
        '
        Me.バス１.Location = New System.Drawing.Point(364, 92)
        Me.バス１.MaxLength = 3
        Me.バス１.Name = "バス１"
        Me.バス１.Size = New System.Drawing.Size(40, 20)
        Me.バス１.TabIndex = 8
        Me.バス１.Tag = ",#"
        Me.バス１.Text = ""
        Me.バス１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(404, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 16)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "分"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(368, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "徒歩"
        '
        '徒歩１
        '
        Me.徒歩１.Location = New System.Drawing.Point(364, 52)
        Me.徒歩１.MaxLength = 3
        Me.徒歩１.Name = "徒歩１"
        Me.徒歩１.Size = New System.Drawing.Size(40, 20)
        Me.徒歩１.TabIndex = 5
        Me.徒歩１.Tag = ",#"
        Me.徒歩１.Text = ""
        Me.徒歩１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'but沿線１
        '
        Me.but沿線１.BackColor = System.Drawing.Color.Silver
        Me.but沿線１.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.but沿線１.Location = New System.Drawing.Point(256, 52)
        Me.but沿線１.Name = "but沿線１"
        Me.but沿線１.Size = New System.Drawing.Size(56, 20)
        Me.but沿線１.TabIndex = 4
        Me.but沿線１.Text = "指定"
        '
        '駅１
        '
        Me.駅１.Enabled = False
        Me.駅１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駅１.Location = New System.Drawing.Point(196, 28)
        Me.駅１.MaxLength = 20
        Me.駅１.Name = "駅１"
        Me.駅１.ReadOnly = True
        Me.駅１.Size = New System.Drawing.Size(56, 20)
        Me.駅１.TabIndex = 2
        Me.駅１.TabStop = False
        Me.駅１.Tag = ""
        Me.駅１.Text = ""
        Me.駅１.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "最寄駅"
        '
        '沿線１
        '
        Me.沿線１.Enabled = False
        Me.沿線１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.沿線１.Location = New System.Drawing.Point(136, 28)
        Me.沿線１.MaxLength = 32
        Me.沿線１.Name = "沿線１"
        Me.沿線１.ReadOnly = True
        Me.沿線１.Size = New System.Drawing.Size(56, 20)
        Me.沿線１.TabIndex = 1
        Me.沿線１.TabStop = False
        Me.沿線１.Tag = ""
        Me.沿線１.Text = ""
        Me.沿線１.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label59)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.都道府県)
        Me.GroupBox1.Controls.Add(Me.所在地２)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.所在地１)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.butAddr)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.郵便番号)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "所在地"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(20, 124)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(356, 16)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "※郵便番号なしで住所ボタンを押すと新規検索します。"
        '
        '都道府県
        '
        Me.都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.都道府県.Location = New System.Drawing.Point(84, 56)
        Me.都道府県.MaxLength = 8
        Me.都道府県.Name = "都道府県"
        Me.都道府県.Size = New System.Drawing.Size(88, 21)
        Me.都道府県.TabIndex = 2
        '
        '所在地２
        '
        Me.所在地２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所在地２.Location = New System.Drawing.Point(84, 96)
        Me.所在地２.MaxLength = 255
        Me.所在地２.Name = "所在地２"
        Me.所在地２.Size = New System.Drawing.Size(288, 20)
        Me.所在地２.TabIndex = 4
        Me.所在地２.Tag = ""
        Me.所在地２.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "所在地２"
        '
        '所在地１
        '
        Me.所在地１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所在地１.Location = New System.Drawing.Point(84, 76)
        Me.所在地１.MaxLength = 255
        Me.所在地１.Name = "所在地１"
        Me.所在地１.Size = New System.Drawing.Size(288, 20)
        Me.所在地１.TabIndex = 3
        Me.所在地１.Tag = ""
        Me.所在地１.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "所在地１"
        '
        'butAddr
        '
        Me.butAddr.BackColor = System.Drawing.Color.Silver
        Me.butAddr.Location = New System.Drawing.Point(156, 36)
        Me.butAddr.Name = "butAddr"
        Me.butAddr.Size = New System.Drawing.Size(52, 20)
        Me.butAddr.TabIndex = 1
        Me.butAddr.Text = "住所"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "都道府県"
        '
        '郵便番号
        '
        Me.郵便番号.Location = New System.Drawing.Point(84, 36)
        Me.郵便番号.MaxLength = 8
        Me.郵便番号.Name = "郵便番号"
        Me.郵便番号.Size = New System.Drawing.Size(72, 20)
        Me.郵便番号.TabIndex = 0
        Me.郵便番号.Tag = ""
        Me.郵便番号.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "郵便番号"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(864, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "建物情報"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(20, 484)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(708, 20)
        Me.Label35.TabIndex = 166
        Me.Label35.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.接道接面幅２)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.接道方向２)
        Me.GroupBox7.Controls.Add(Me.接道種別２)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.接道幅員２)
        Me.GroupBox7.Controls.Add(Me.Label78)
        Me.GroupBox7.Controls.Add(Me.Label79)
        Me.GroupBox7.Location = New System.Drawing.Point(220, 256)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(176, 176)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "接道内容２"
        '
        '接道接面幅２
        '
        Me.接道接面幅２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道接面幅２.Location = New System.Drawing.Point(60, 124)
        Me.接道接面幅２.MaxLength = 6
        Me.接道接面幅２.Name = "接道接面幅２"
        Me.接道接面幅２.Size = New System.Drawing.Size(52, 20)
        Me.接道接面幅２.TabIndex = 3
        Me.接道接面幅２.Tag = ",#.##"
        Me.接道接面幅２.Text = ""
        Me.接道接面幅２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(116, 128)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(18, 16)
        Me.Label74.TabIndex = 68
        Me.Label74.Text = "ｍ"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(12, 128)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(45, 16)
        Me.Label75.TabIndex = 69
        Me.Label75.Text = "接面幅"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(24, 32)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(32, 16)
        Me.Label76.TabIndex = 66
        Me.Label76.Text = "種別"
        '
        '接道方向２
        '
        Me.接道方向２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道方向２.Location = New System.Drawing.Point(60, 92)
        Me.接道方向２.MaxLength = 4
        Me.接道方向２.Name = "接道方向２"
        Me.接道方向２.Size = New System.Drawing.Size(52, 21)
        Me.接道方向２.TabIndex = 2
        '
        '接道種別２
        '
        Me.接道種別２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道種別２.Location = New System.Drawing.Point(60, 28)
        Me.接道種別２.MaxLength = 4
        Me.接道種別２.Name = "接道種別２"
        Me.接道種別２.Size = New System.Drawing.Size(52, 21)
        Me.接道種別２.TabIndex = 0
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(24, 96)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(32, 16)
        Me.Label77.TabIndex = 63
        Me.Label77.Text = "方向"
        '
        '接道幅員２
        '
        Me.接道幅員２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道幅員２.Location = New System.Drawing.Point(60, 60)
        Me.接道幅員２.MaxLength = 6
        Me.接道幅員２.Name = "接道幅員２"
        Me.接道幅員２.Size = New System.Drawing.Size(52, 20)
        Me.接道幅員２.TabIndex = 1
        Me.接道幅員２.Tag = ",#.##"
        Me.接道幅員２.Text = ""
        Me.接道幅員２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(116, 64)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 16)
        Me.Label78.TabIndex = 60
        Me.Label78.Text = "ｍ"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(20, 64)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(32, 16)
        Me.Label79.TabIndex = 62
        Me.Label79.Text = "幅員"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.接道接面幅１)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.接道方向１)
        Me.GroupBox5.Controls.Add(Me.接道種別１)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.接道幅員１)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 256)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(176, 176)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "接道内容１"
        '
        '接道接面幅１
        '
        Me.接道接面幅１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道接面幅１.Location = New System.Drawing.Point(60, 124)
        Me.接道接面幅１.MaxLength = 6
        Me.接道接面幅１.Name = "接道接面幅１"
        Me.接道接面幅１.Size = New System.Drawing.Size(52, 20)
        Me.接道接面幅１.TabIndex = 3
        Me.接道接面幅１.Tag = ",#.##"
        Me.接道接面幅１.Text = ""
        Me.接道接面幅１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(116, 128)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(18, 16)
        Me.Label51.TabIndex = 68
        Me.Label51.Text = "ｍ"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(12, 128)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 16)
        Me.Label52.TabIndex = 69
        Me.Label52.Text = "接面幅"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(24, 32)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(32, 16)
        Me.Label50.TabIndex = 66
        Me.Label50.Text = "種別"
        '
        '接道方向１
        '
        Me.接道方向１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道方向１.Location = New System.Drawing.Point(60, 92)
        Me.接道方向１.MaxLength = 4
        Me.接道方向１.Name = "接道方向１"
        Me.接道方向１.Size = New System.Drawing.Size(52, 21)
        Me.接道方向１.TabIndex = 2
        '
        '接道種別１
        '
        Me.接道種別１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道種別１.Location = New System.Drawing.Point(60, 28)
        Me.接道種別１.MaxLength = 4
        Me.接道種別１.Name = "接道種別１"
        Me.接道種別１.Size = New System.Drawing.Size(52, 21)
        Me.接道種別１.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(24, 96)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 16)
        Me.Label48.TabIndex = 63
        Me.Label48.Text = "方向"
        '
        '接道幅員１
        '
        Me.接道幅員１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道幅員１.Location = New System.Drawing.Point(60, 60)
        Me.接道幅員１.MaxLength = 6
        Me.接道幅員１.Name = "接道幅員１"
        Me.接道幅員１.Size = New System.Drawing.Size(52, 20)
        Me.接道幅員１.TabIndex = 1
        Me.接道幅員１.Tag = ",#.##"
        Me.接道幅員１.Text = ""
        Me.接道幅員１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(116, 64)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 16)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "ｍ"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(20, 64)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 16)
        Me.Label45.TabIndex = 62
        Me.Label45.Text = "幅員"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.駐車台数)
        Me.GroupBox18.Controls.Add(Me.Label172)
        Me.GroupBox18.Controls.Add(Me.駐車場タイプ)
        Me.GroupBox18.Controls.Add(Me.Label170)
        Me.GroupBox18.Controls.Add(Me.駐車場状況)
        Me.GroupBox18.Controls.Add(Me.Label171)
        Me.GroupBox18.Location = New System.Drawing.Point(536, 28)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(284, 208)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "設備"
        '
        '駐車台数
        '
        Me.駐車台数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駐車台数.Location = New System.Drawing.Point(96, 84)
        Me.駐車台数.MaxLength = 5
        Me.駐車台数.Name = "駐車台数"
        Me.駐車台数.Size = New System.Drawing.Size(52, 20)
        Me.駐車台数.TabIndex = 2
        Me.駐車台数.Tag = ",#"
        Me.駐車台数.Text = ""
        Me.駐車台数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(36, 92)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(58, 16)
        Me.Label172.TabIndex = 130
        Me.Label172.Text = "駐車台数"
        '
        '駐車場タイプ
        '
        Me.駐車場タイプ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.駐車場タイプ.Location = New System.Drawing.Point(96, 56)
        Me.駐車場タイプ.MaxLength = 12
        Me.駐車場タイプ.Name = "駐車場タイプ"
        Me.駐車場タイプ.Size = New System.Drawing.Size(116, 21)
        Me.駐車場タイプ.TabIndex = 1
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(8, 60)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(85, 16)
        Me.Label170.TabIndex = 59
        Me.Label170.Text = "駐車場タイプ"
        '
        '駐車場状況
        '
        Me.駐車場状況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.駐車場状況.Location = New System.Drawing.Point(96, 28)
        Me.駐車場状況.MaxLength = 4
        Me.駐車場状況.Name = "駐車場状況"
        Me.駐車場状況.Size = New System.Drawing.Size(84, 21)
        Me.駐車場状況.TabIndex = 0
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(20, 32)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(72, 16)
        Me.Label171.TabIndex = 57
        Me.Label171.Text = "駐車場状況"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.用途地域)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.Label130)
        Me.GroupBox12.Controls.Add(Me.物件名称)
        Me.GroupBox12.Controls.Add(Me.Label127)
        Me.GroupBox12.Controls.Add(Me.その他法令上の制限)
        Me.GroupBox12.Controls.Add(Me.都市計画)
        Me.GroupBox12.Controls.Add(Me.Label121)
        Me.GroupBox12.Controls.Add(Me.管理形態)
        Me.GroupBox12.Controls.Add(Me.Label108)
        Me.GroupBox12.Controls.Add(Me.借家権種類)
        Me.GroupBox12.Controls.Add(Me.Label109)
        Me.GroupBox12.Controls.Add(Me.Label90)
        Me.GroupBox12.Controls.Add(Me.最適用途)
        Me.GroupBox12.Controls.Add(Me.地目)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Location = New System.Drawing.Point(16, 28)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(492, 208)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "建物"
        '
        '用途地域
        '
        Me.用途地域.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.用途地域.Location = New System.Drawing.Point(136, 140)
        Me.用途地域.MaxLength = 24
        Me.用途地域.Name = "用途地域"
        Me.用途地域.Size = New System.Drawing.Size(204, 21)
        Me.用途地域.TabIndex = 6
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(72, 144)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 16)
        Me.Label49.TabIndex = 145
        Me.Label49.Text = "用途地域"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(72, 32)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(58, 16)
        Me.Label130.TabIndex = 143
        Me.Label130.Text = "物件名称"
        '
        '物件名称
        '
        Me.物件名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件名称.Location = New System.Drawing.Point(136, 28)
        Me.物件名称.MaxLength = 100
        Me.物件名称.Name = "物件名称"
        Me.物件名称.Size = New System.Drawing.Size(340, 20)
        Me.物件名称.TabIndex = 0
        Me.物件名称.Tag = ""
        Me.物件名称.Text = ""
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(8, 172)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(125, 16)
        Me.Label127.TabIndex = 142
        Me.Label127.Text = "その他法令上の制限"
        '
        'その他法令上の制限
        '
        Me.その他法令上の制限.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.その他法令上の制限.Location = New System.Drawing.Point(136, 168)
        Me.その他法令上の制限.MaxLength = 50
        Me.その他法令上の制限.Multiline = True
        Me.その他法令上の制限.Name = "その他法令上の制限"
        Me.その他法令上の制限.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.その他法令上の制限.Size = New System.Drawing.Size(340, 32)
        Me.その他法令上の制限.TabIndex = 8
        Me.その他法令上の制限.Tag = ""
        Me.その他法令上の制限.Text = ""
        '
        '都市計画
        '
        Me.都市計画.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.都市計画.Location = New System.Drawing.Point(328, 112)
        Me.都市計画.MaxLength = 14
        Me.都市計画.Name = "都市計画"
        Me.都市計画.Size = New System.Drawing.Size(148, 21)
        Me.都市計画.TabIndex = 5
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(264, 116)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(58, 16)
        Me.Label121.TabIndex = 137
        Me.Label121.Text = "都市計画"
        '
        '管理形態
        '
        Me.管理形態.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.管理形態.Location = New System.Drawing.Point(328, 84)
        Me.管理形態.MaxLength = 4
        Me.管理形態.Name = "管理形態"
        Me.管理形態.Size = New System.Drawing.Size(60, 21)
        Me.管理形態.TabIndex = 3
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(264, 88)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(58, 16)
        Me.Label108.TabIndex = 133
        Me.Label108.Text = "管理形態"
        '
        '借家権種類
        '
        Me.借家権種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.借家権種類.Location = New System.Drawing.Point(136, 112)
        Me.借家権種類.MaxLength = 10
        Me.借家権種類.Name = "借家権種類"
        Me.借家権種類.Size = New System.Drawing.Size(100, 21)
        Me.借家権種類.TabIndex = 4
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(64, 116)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(72, 16)
        Me.Label109.TabIndex = 132
        Me.Label109.Text = "借家権種類"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(72, 60)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(58, 16)
        Me.Label90.TabIndex = 131
        Me.Label90.Text = "最適用途"
        '
        '最適用途
        '
        Me.最適用途.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.最適用途.Location = New System.Drawing.Point(136, 56)
        Me.最適用途.MaxLength = 50
        Me.最適用途.Name = "最適用途"
        Me.最適用途.Size = New System.Drawing.Size(340, 20)
        Me.最適用途.TabIndex = 1
        Me.最適用途.Tag = ""
        Me.最適用途.Text = ""
        '
        '地目
        '
        Me.地目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.地目.Location = New System.Drawing.Point(404, 140)
        Me.地目.MaxLength = 6
        Me.地目.Name = "地目"
        Me.地目.Size = New System.Drawing.Size(72, 21)
        Me.地目.TabIndex = 7
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(372, 144)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 16)
        Me.Label42.TabIndex = 127
        Me.Label42.Text = "地目"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.土地面積_坪)
        Me.GroupBox14.Controls.Add(Me.Label43)
        Me.GroupBox14.Controls.Add(Me.土地面積_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label46)
        Me.GroupBox14.Controls.Add(Me.Label47)
        Me.GroupBox14.Controls.Add(Me.私道面積_坪)
        Me.GroupBox14.Controls.Add(Me.Label100)
        Me.GroupBox14.Controls.Add(Me.私道面積_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label97)
        Me.GroupBox14.Controls.Add(Me.Label98)
        Me.GroupBox14.Controls.Add(Me.建物面積２_坪)
        Me.GroupBox14.Controls.Add(Me.Label145)
        Me.GroupBox14.Controls.Add(Me.建物面積１_坪)
        Me.GroupBox14.Controls.Add(Me.Label141)
        Me.GroupBox14.Controls.Add(Me.建物面積２_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label147)
        Me.GroupBox14.Controls.Add(Me.Label148)
        Me.GroupBox14.Controls.Add(Me.建物面積１_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label149)
        Me.GroupBox14.Controls.Add(Me.Label150)
        Me.GroupBox14.Controls.Add(Me.容積率)
        Me.GroupBox14.Controls.Add(Me.Label126)
        Me.GroupBox14.Controls.Add(Me.Label125)
        Me.GroupBox14.Controls.Add(Me.建ぺい率)
        Me.GroupBox14.Controls.Add(Me.Label123)
        Me.GroupBox14.Controls.Add(Me.Label124)
        Me.GroupBox14.Location = New System.Drawing.Point(444, 256)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(284, 200)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "面積"
        '
        '土地面積_坪
        '
        Me.土地面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.土地面積_坪.Location = New System.Drawing.Point(172, 28)
        Me.土地面積_坪.MaxLength = 6
        Me.土地面積_坪.Name = "土地面積・坪"
        Me.土地面積_坪.Size = New System.Drawing.Size(64, 20)
        Me.土地面積_坪.TabIndex = 1
        Me.土地面積_坪.Tag = ",#.##"
        Me.土地面積_坪.Text = ""
        Me.土地面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(236, 32)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 16)
        Me.Label43.TabIndex = 164
        Me.Label43.Text = "坪"
        '
        '土地面積_ｍ2
        '
        Me.土地面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.土地面積_ｍ2.Location = New System.Drawing.Point(84, 28)
        Me.土地面積_ｍ2.MaxLength = 6
        Me.土地面積_ｍ2.Name = "土地面積・ｍ2"
        Me.土地面積_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.土地面積_ｍ2.TabIndex = 0
        Me.土地面積_ｍ2.Tag = ",#.##"
        Me.土地面積_ｍ2.Text = ""
        Me.土地面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(148, 32)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(18, 16)
        Me.Label46.TabIndex = 162
        Me.Label46.Text = "㎡"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(48, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(32, 16)
        Me.Label47.TabIndex = 163
        Me.Label47.Text = "土地"
        '
        '私道面積_坪
        '
        Me.私道面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.私道面積_坪.Location = New System.Drawing.Point(172, 104)
        Me.私道面積_坪.MaxLength = 6
        Me.私道面積_坪.Name = "私道面積・坪"
        Me.私道面積_坪.Size = New System.Drawing.Size(64, 20)
        Me.私道面積_坪.TabIndex = 7
        Me.私道面積_坪.Tag = ",#.##"
        Me.私道面積_坪.Text = ""
        Me.私道面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(236, 108)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(18, 16)
        Me.Label100.TabIndex = 152
        Me.Label100.Text = "坪"
        '
        '私道面積_ｍ2
        '
        Me.私道面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.私道面積_ｍ2.Location = New System.Drawing.Point(84, 104)
        Me.私道面積_ｍ2.MaxLength = 6
        Me.私道面積_ｍ2.Name = "私道面積・ｍ2"
        Me.私道面積_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.私道面積_ｍ2.TabIndex = 6
        Me.私道面積_ｍ2.Tag = ",#.##"
        Me.私道面積_ｍ2.Text = ""
        Me.私道面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(148, 108)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(18, 16)
        Me.Label97.TabIndex = 150
        Me.Label97.Text = "㎡"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(48, 108)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(32, 16)
        Me.Label98.TabIndex = 151
        Me.Label98.Text = "私道"
        '
        '建物面積２_坪
        '
        Me.建物面積２_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積２_坪.Location = New System.Drawing.Point(172, 76)
        Me.建物面積２_坪.MaxLength = 8
        Me.建物面積２_坪.Name = "建物面積２・坪"
        Me.建物面積２_坪.Size = New System.Drawing.Size(64, 20)
        Me.建物面積２_坪.TabIndex = 5
        Me.建物面積２_坪.Tag = ",#.##"
        Me.建物面積２_坪.Text = ""
        Me.建物面積２_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(236, 80)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(18, 16)
        Me.Label145.TabIndex = 110
        Me.Label145.Text = "坪"
        '
        '建物面積１_坪
        '
        Me.建物面積１_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積１_坪.Location = New System.Drawing.Point(172, 56)
        Me.建物面積１_坪.MaxLength = 8
        Me.建物面積１_坪.Name = "建物面積１・坪"
        Me.建物面積１_坪.Size = New System.Drawing.Size(64, 20)
        Me.建物面積１_坪.TabIndex = 3
        Me.建物面積１_坪.Tag = ",#.##"
        Me.建物面積１_坪.Text = ""
        Me.建物面積１_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(236, 60)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(18, 16)
        Me.Label141.TabIndex = 105
        Me.Label141.Text = "坪"
        '
        '建物面積２_ｍ2
        '
        Me.建物面積２_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積２_ｍ2.Location = New System.Drawing.Point(84, 76)
        Me.建物面積２_ｍ2.MaxLength = 8
        Me.建物面積２_ｍ2.Name = "建物面積２・ｍ2"
        Me.建物面積２_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建物面積２_ｍ2.TabIndex = 4
        Me.建物面積２_ｍ2.Tag = ",#.##"
        Me.建物面積２_ｍ2.Text = ""
        Me.建物面積２_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(148, 80)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(18, 16)
        Me.Label147.TabIndex = 114
        Me.Label147.Text = "㎡"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(40, 80)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(45, 16)
        Me.Label148.TabIndex = 112
        Me.Label148.Text = "建物２"
        '
        '建物面積１_ｍ2
        '
        Me.建物面積１_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積１_ｍ2.Location = New System.Drawing.Point(84, 56)
        Me.建物面積１_ｍ2.MaxLength = 8
        Me.建物面積１_ｍ2.Name = "建物面積１・ｍ2"
        Me.建物面積１_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建物面積１_ｍ2.TabIndex = 2
        Me.建物面積１_ｍ2.Tag = ",#.##"
        Me.建物面積１_ｍ2.Text = ""
        Me.建物面積１_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(148, 60)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(18, 16)
        Me.Label149.TabIndex = 110
        Me.Label149.Text = "㎡"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(40, 60)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(45, 16)
        Me.Label150.TabIndex = 111
        Me.Label150.Text = "建物１"
        '
        '容積率
        '
        Me.容積率.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.容積率.Location = New System.Drawing.Point(84, 164)
        Me.容積率.MaxLength = 3
        Me.容積率.Name = "容積率"
        Me.容積率.Size = New System.Drawing.Size(64, 20)
        Me.容積率.TabIndex = 9
        Me.容積率.Tag = ",#.##"
        Me.容積率.Text = ""
        Me.容積率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(36, 168)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(45, 16)
        Me.Label126.TabIndex = 141
        Me.Label126.Text = "容積率"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(152, 168)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(18, 16)
        Me.Label125.TabIndex = 140
        Me.Label125.Text = "％"
        '
        '建ぺい率
        '
        Me.建ぺい率.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建ぺい率.Location = New System.Drawing.Point(84, 140)
        Me.建ぺい率.MaxLength = 3
        Me.建ぺい率.Name = "建ぺい率"
        Me.建ぺい率.Size = New System.Drawing.Size(64, 20)
        Me.建ぺい率.TabIndex = 8
        Me.建ぺい率.Tag = ",#.##"
        Me.建ぺい率.Text = ""
        Me.建ぺい率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(152, 144)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(18, 16)
        Me.Label123.TabIndex = 138
        Me.Label123.Text = "％"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(24, 144)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(58, 16)
        Me.Label124.TabIndex = 139
        Me.Label124.Text = "建ぺい率"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.butAllDisp)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.枝番)
        Me.TabPage4.Controls.Add(Me.butNew)
        Me.TabPage4.Controls.Add(Me.DataGrid)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(864, 510)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "区画情報"
        '
        'butAllDisp
        '
        Me.butAllDisp.BackColor = System.Drawing.Color.Silver
        Me.butAllDisp.Location = New System.Drawing.Point(236, 20)
        Me.butAllDisp.Name = "butAllDisp"
        Me.butAllDisp.TabIndex = 1
        Me.butAllDisp.Text = "全件表示"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(688, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 16)
        Me.Label30.TabIndex = 170
        Me.Label30.Text = "枝番"
        Me.Label30.Visible = False
        '
        '枝番
        '
        Me.枝番.Enabled = False
        Me.枝番.Location = New System.Drawing.Point(720, 20)
        Me.枝番.MaxLength = 10
        Me.枝番.Name = "枝番"
        Me.枝番.TabIndex = 2
        Me.枝番.TabStop = False
        Me.枝番.Tag = "×"
        Me.枝番.Text = ""
        Me.枝番.Visible = False
        '
        'butNew
        '
        Me.butNew.BackColor = System.Drawing.Color.Silver
        Me.butNew.Location = New System.Drawing.Point(32, 20)
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(176, 23)
        Me.butNew.TabIndex = 0
        Me.butNew.Text = "区画情報　新規登録"
        '
        'DataGrid
        '
        Me.DataGrid.DataMember = ""
        Me.DataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid.Location = New System.Drawing.Point(32, 52)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.Size = New System.Drawing.Size(796, 428)
        Me.DataGrid.TabIndex = 3
        Me.DataGrid.Tag = "賃貸_部屋"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(276, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "物件種別"
        '
        '物件種別
        '
        Me.物件種別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.物件種別.Location = New System.Drawing.Point(336, 16)
        Me.物件種別.MaxLength = 12
        Me.物件種別.Name = "物件種別"
        Me.物件種別.Size = New System.Drawing.Size(140, 21)
        Me.物件種別.TabIndex = 1
        '
        'butClosed
        '
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClosed.Location = New System.Drawing.Point(816, 616)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(75, 28)
        Me.butClosed.TabIndex = 9
        Me.butClosed.Text = "戻る"
        '
        'butUpdate
        '
        Me.butUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.butUpdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(700, 616)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(92, 28)
        Me.butUpdate.TabIndex = 8
        Me.butUpdate.Text = "更新"
        '
        '物件登録日
        '
        Me.物件登録日.Enabled = False
        Me.物件登録日.Location = New System.Drawing.Point(84, 40)
        Me.物件登録日.MaxLength = 10
        Me.物件登録日.Name = "物件登録日"
        Me.物件登録日.ReadOnly = True
        Me.物件登録日.Size = New System.Drawing.Size(140, 20)
        Me.物件登録日.TabIndex = 3
        Me.物件登録日.TabStop = False
        Me.物件登録日.Tag = "△"
        Me.物件登録日.Text = ""
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(12, 44)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(72, 16)
        Me.Label110.TabIndex = 27
        Me.Label110.Text = "物件登録日"
        '
        '物件更新日
        '
        Me.物件更新日.Enabled = False
        Me.物件更新日.Location = New System.Drawing.Point(336, 40)
        Me.物件更新日.MaxLength = 19
        Me.物件更新日.Name = "物件更新日"
        Me.物件更新日.ReadOnly = True
        Me.物件更新日.Size = New System.Drawing.Size(140, 20)
        Me.物件更新日.TabIndex = 4
        Me.物件更新日.TabStop = False
        Me.物件更新日.Tag = "△"
        Me.物件更新日.Text = ""
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(264, 44)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(72, 16)
        Me.Label176.TabIndex = 29
        Me.Label176.Text = "物件更新日"
        '
        'butDelete
        '
        Me.butDelete.BackColor = System.Drawing.Color.Silver
        Me.butDelete.Location = New System.Drawing.Point(36, 616)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(75, 28)
        Me.butDelete.TabIndex = 5
        Me.butDelete.Text = "削除"
        '
        'butCopy
        '
        Me.butCopy.BackColor = System.Drawing.Color.Silver
        Me.butCopy.Location = New System.Drawing.Point(176, 616)
        Me.butCopy.Name = "butCopy"
        Me.butCopy.Size = New System.Drawing.Size(124, 28)
        Me.butCopy.TabIndex = 6
        Me.butCopy.Text = "建物情報の複写"
        '
        'butHeya
        '
        Me.butHeya.BackColor = System.Drawing.Color.Silver
        Me.butHeya.Location = New System.Drawing.Point(364, 616)
        Me.butHeya.Name = "butHeya"
        Me.butHeya.Size = New System.Drawing.Size(108, 28)
        Me.butHeya.TabIndex = 7
        Me.butHeya.Text = "区画情報へ"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(500, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(58, 16)
        Me.Label33.TabIndex = 145
        Me.Label33.Text = "物件番号"
        '
        '物件番号
        '
        Me.物件番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件番号.Location = New System.Drawing.Point(560, 16)
        Me.物件番号.MaxLength = 50
        Me.物件番号.Name = "物件番号"
        Me.物件番号.Size = New System.Drawing.Size(284, 20)
        Me.物件番号.TabIndex = 2
        Me.物件番号.Tag = ""
        Me.物件番号.Text = ""
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(12, 484)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(533, 19)
        Me.Label58.TabIndex = 175
        Me.Label58.Text = "※郵便番号なしで住所ボタンを押すと所在地を新規検索します。"
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(208, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 12)
        Me.Label59.TabIndex = 209
        Me.Label59.Text = "※"
        '
        'frmChintaiTatemono
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(904, 649)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.物件番号)
        Me.Controls.Add(Me.物件更新日)
        Me.Controls.Add(Me.Label176)
        Me.Controls.Add(Me.物件登録日)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.物件コード)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.butHeya)
        Me.Controls.Add(Me.butCopy)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.butClosed)
        Me.Controls.Add(Me.物件種別)
        Me.Controls.Add(Me.tabIchiran)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmChintaiTatemono"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "賃貸建物更新"
        Me.tabIchiran.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
