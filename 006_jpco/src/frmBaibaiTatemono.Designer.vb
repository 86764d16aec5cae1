Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    '
    'フォーム デザイナを使用して変更できます。  
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.物件コード = New System.Windows.Forms.TextBox
        Me.tabIchiran = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label36 = New System.Windows.Forms.Label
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
        Me.Label37 = New System.Windows.Forms.Label
        Me.所在地_都道府県 = New System.Windows.Forms.ComboBox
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
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label173 = New System.Windows.Forms.Label
        Me.設備その他 = New System.Windows.Forms.TextBox
        Me.駐車可能台数 = New System.Windows.Forms.TextBox
        Me.Label172 = New System.Windows.Forms.Label
        Me.駐車場タイプ = New System.Windows.Forms.ComboBox
        Me.Label170 = New System.Windows.Forms.Label
        Me.駐車場状況 = New System.Windows.Forms.ComboBox
        Me.Label171 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label168 = New System.Windows.Forms.Label
        Me.管理組合 = New System.Windows.Forms.TextBox
        Me.Label169 = New System.Windows.Forms.Label
        Me.管理会社 = New System.Windows.Forms.TextBox
        Me.Label162 = New System.Windows.Forms.Label
        Me.分譲会社 = New System.Windows.Forms.TextBox
        Me.Label161 = New System.Windows.Forms.Label
        Me.施工会社 = New System.Windows.Forms.TextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.外装年月_月 = New System.Windows.Forms.TextBox
        Me.外装年月_年 = New System.Windows.Forms.TextBox
        Me.Label157 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.but外装年月 = New System.Windows.Forms.Button
        Me.外装年月 = New System.Windows.Forms.TextBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.増改築年月_月 = New System.Windows.Forms.TextBox
        Me.増改築年月_年 = New System.Windows.Forms.TextBox
        Me.Label160 = New System.Windows.Forms.Label
        Me.but増改築年月 = New System.Windows.Forms.Button
        Me.増改築年月 = New System.Windows.Forms.TextBox
        Me.完成予定日_日 = New System.Windows.Forms.TextBox
        Me.完成予定日_月 = New System.Windows.Forms.TextBox
        Me.完成予定日_年 = New System.Windows.Forms.TextBox
        Me.Label155 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.but完成予定日 = New System.Windows.Forms.Button
        Me.完成予定日 = New System.Windows.Forms.TextBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.築年_月 = New System.Windows.Forms.TextBox
        Me.築年_年 = New System.Windows.Forms.TextBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.but築年 = New System.Windows.Forms.Button
        Me.築年 = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.その他_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.建物面積２階_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.建物面積１階_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.建築延床面積_坪 = New System.Windows.Forms.TextBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.建築延床面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.建築面積_坪 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.建築面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.建築面積_公簿_現況 = New System.Windows.Forms.ComboBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.エレベーター有無 = New System.Windows.Forms.ComboBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.建築階数_地下 = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label135 = New System.Windows.Forms.Label
        Me.建築階数 = New System.Windows.Forms.TextBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.建物構造 = New System.Windows.Forms.ComboBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.建物区分 = New System.Windows.Forms.ComboBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label167 = New System.Windows.Forms.Label
        Me.販売戸数 = New System.Windows.Forms.TextBox
        Me.Label164 = New System.Windows.Forms.Label
        Me.現行利回り = New System.Windows.Forms.TextBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.総戸数 = New System.Windows.Forms.TextBox
        Me.Label166 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.借地料 = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.特記事項 = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.計画道路 = New System.Windows.Forms.TextBox
        Me.国土法 = New System.Windows.Forms.ComboBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.区画整理 = New System.Windows.Forms.ComboBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.容積率 = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.建ぺい率 = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.その他法令上の制限 = New System.Windows.Forms.TextBox
        Me.用途地域 = New System.Windows.Forms.ComboBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.都市計画 = New System.Windows.Forms.ComboBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.土地現況 = New System.Windows.Forms.ComboBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.私道面積_坪 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.私道面積基準 = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.私道内外 = New System.Windows.Forms.ComboBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.私道面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.私道有無 = New System.Windows.Forms.ComboBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.接道舗装２ = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.接道高低２ = New System.Windows.Forms.ComboBox
        Me.接道位置指定２ = New System.Windows.Forms.ComboBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.接道高低２_ｍ = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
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
        Me.接道舗装１ = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.接道高低１ = New System.Windows.Forms.ComboBox
        Me.接道位置指定１ = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.接道高低１_ｍ = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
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
        Me.土地面積基準 = New System.Windows.Forms.ComboBox
        Me.防火地域 = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.高度地区 = New System.Windows.Forms.ComboBox
        Me.地勢 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.地目 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.地勢_傾斜地 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.butAllDisp = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.枝番 = New System.Windows.Forms.TextBox
        Me.butNew = New System.Windows.Forms.Button
        Me.DataGrid = New System.Windows.Forms.DataGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.物件種類 = New System.Windows.Forms.ComboBox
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
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.tabIchiran.Controls.Add(Me.TabPage2)
        Me.tabIchiran.Controls.Add(Me.TabPage4)
        Me.tabIchiran.Location = New System.Drawing.Point(20, 72)
        Me.tabIchiran.Name = "tabIchiran"
        Me.tabIchiran.SelectedIndex = 0
        Me.tabIchiran.Size = New System.Drawing.Size(872, 536)
        Me.tabIchiran.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(864, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本情報"
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(12, 456)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(708, 20)
        Me.Label36.TabIndex = 166
        Me.Label36.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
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
        Me.GroupBox2.Size = New System.Drawing.Size(720, 256)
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
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.所在地_都道府県)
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
        Me.GroupBox1.Size = New System.Drawing.Size(424, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "所在地"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(24, 124)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(356, 16)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "※郵便番号なしで住所ボタンを押すと新規検索します。"
        '
        '所在地_都道府県
        '
        Me.所在地_都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.所在地_都道府県.Location = New System.Drawing.Point(84, 56)
        Me.所在地_都道府県.MaxLength = 8
        Me.所在地_都道府県.Name = "所在地_都道府県"
        Me.所在地_都道府県.Size = New System.Drawing.Size(88, 21)
        Me.所在地_都道府県.TabIndex = 2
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
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(864, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "建物情報"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(16, 484)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(708, 20)
        Me.Label35.TabIndex = 166
        Me.Label35.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label173)
        Me.GroupBox18.Controls.Add(Me.設備その他)
        Me.GroupBox18.Controls.Add(Me.駐車可能台数)
        Me.GroupBox18.Controls.Add(Me.Label172)
        Me.GroupBox18.Controls.Add(Me.駐車場タイプ)
        Me.GroupBox18.Controls.Add(Me.Label170)
        Me.GroupBox18.Controls.Add(Me.駐車場状況)
        Me.GroupBox18.Controls.Add(Me.Label171)
        Me.GroupBox18.Location = New System.Drawing.Point(512, 320)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(340, 160)
        Me.GroupBox18.TabIndex = 2
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "設備"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(32, 116)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(58, 16)
        Me.Label173.TabIndex = 135
        Me.Label173.Text = "設備詳細"
        '
        '設備その他
        '
        Me.設備その他.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.設備その他.Location = New System.Drawing.Point(96, 112)
        Me.設備その他.MaxLength = 50
        Me.設備その他.Multiline = True
        Me.設備その他.Name = "設備その他"
        Me.設備その他.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.設備その他.Size = New System.Drawing.Size(236, 32)
        Me.設備その他.TabIndex = 5
        Me.設備その他.Tag = ""
        Me.設備その他.Text = ""
        '
        '駐車可能台数
        '
        Me.駐車可能台数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駐車可能台数.Location = New System.Drawing.Point(280, 24)
        Me.駐車可能台数.MaxLength = 5
        Me.駐車可能台数.Name = "駐車可能台数"
        Me.駐車可能台数.Size = New System.Drawing.Size(52, 20)
        Me.駐車可能台数.TabIndex = 1
        Me.駐車可能台数.Tag = ",0"
        Me.駐車可能台数.Text = ""
        Me.駐車可能台数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(192, 28)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(85, 16)
        Me.Label172.TabIndex = 130
        Me.Label172.Text = "駐車可能台数"
        '
        '駐車場タイプ
        '
        Me.駐車場タイプ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.駐車場タイプ.Location = New System.Drawing.Point(96, 48)
        Me.駐車場タイプ.MaxLength = 12
        Me.駐車場タイプ.Name = "駐車場タイプ"
        Me.駐車場タイプ.Size = New System.Drawing.Size(116, 21)
        Me.駐車場タイプ.TabIndex = 2
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(8, 52)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(85, 16)
        Me.Label170.TabIndex = 59
        Me.Label170.Text = "駐車場タイプ"
        '
        '駐車場状況
        '
        Me.駐車場状況.Location = New System.Drawing.Point(96, 24)
        Me.駐車場状況.MaxLength = 4
        Me.駐車場状況.Name = "駐車場状況"
        Me.駐車場状況.Size = New System.Drawing.Size(72, 21)
        Me.駐車場状況.TabIndex = 0
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(20, 28)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(72, 16)
        Me.Label171.TabIndex = 57
        Me.Label171.Text = "駐車場状況"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label168)
        Me.GroupBox16.Controls.Add(Me.管理組合)
        Me.GroupBox16.Controls.Add(Me.Label169)
        Me.GroupBox16.Controls.Add(Me.管理会社)
        Me.GroupBox16.Controls.Add(Me.Label162)
        Me.GroupBox16.Controls.Add(Me.分譲会社)
        Me.GroupBox16.Controls.Add(Me.Label161)
        Me.GroupBox16.Controls.Add(Me.施工会社)
        Me.GroupBox16.Location = New System.Drawing.Point(512, 28)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(340, 140)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(32, 108)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(58, 16)
        Me.Label168.TabIndex = 127
        Me.Label168.Text = "管理組合"
        '
        '管理組合
        '
        Me.管理組合.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.管理組合.Location = New System.Drawing.Point(96, 104)
        Me.管理組合.MaxLength = 50
        Me.管理組合.Name = "管理組合"
        Me.管理組合.Size = New System.Drawing.Size(236, 20)
        Me.管理組合.TabIndex = 4
        Me.管理組合.Tag = ""
        Me.管理組合.Text = ""
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(32, 88)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(58, 16)
        Me.Label169.TabIndex = 125
        Me.Label169.Text = "管理会社"
        '
        '管理会社
        '
        Me.管理会社.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.管理会社.Location = New System.Drawing.Point(96, 84)
        Me.管理会社.MaxLength = 50
        Me.管理会社.Name = "管理会社"
        Me.管理会社.Size = New System.Drawing.Size(236, 20)
        Me.管理会社.TabIndex = 3
        Me.管理会社.Tag = ""
        Me.管理会社.Text = ""
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(32, 48)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(58, 16)
        Me.Label162.TabIndex = 75
        Me.Label162.Text = "分譲会社"
        '
        '分譲会社
        '
        Me.分譲会社.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.分譲会社.Location = New System.Drawing.Point(96, 44)
        Me.分譲会社.MaxLength = 50
        Me.分譲会社.Name = "分譲会社"
        Me.分譲会社.Size = New System.Drawing.Size(236, 20)
        Me.分譲会社.TabIndex = 1
        Me.分譲会社.Tag = ""
        Me.分譲会社.Text = ""
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(32, 28)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(58, 16)
        Me.Label161.TabIndex = 73
        Me.Label161.Text = "施工会社"
        '
        '施工会社
        '
        Me.施工会社.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.施工会社.Location = New System.Drawing.Point(96, 24)
        Me.施工会社.MaxLength = 50
        Me.施工会社.Name = "施工会社"
        Me.施工会社.Size = New System.Drawing.Size(236, 20)
        Me.施工会社.TabIndex = 0
        Me.施工会社.Tag = ""
        Me.施工会社.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.外装年月_月)
        Me.GroupBox12.Controls.Add(Me.外装年月_年)
        Me.GroupBox12.Controls.Add(Me.Label157)
        Me.GroupBox12.Controls.Add(Me.Label158)
        Me.GroupBox12.Controls.Add(Me.but外装年月)
        Me.GroupBox12.Controls.Add(Me.外装年月)
        Me.GroupBox12.Controls.Add(Me.Label159)
        Me.GroupBox12.Controls.Add(Me.増改築年月_月)
        Me.GroupBox12.Controls.Add(Me.増改築年月_年)
        Me.GroupBox12.Controls.Add(Me.Label160)
        Me.GroupBox12.Controls.Add(Me.but増改築年月)
        Me.GroupBox12.Controls.Add(Me.増改築年月)
        Me.GroupBox12.Controls.Add(Me.完成予定日_日)
        Me.GroupBox12.Controls.Add(Me.完成予定日_月)
        Me.GroupBox12.Controls.Add(Me.完成予定日_年)
        Me.GroupBox12.Controls.Add(Me.Label155)
        Me.GroupBox12.Controls.Add(Me.Label156)
        Me.GroupBox12.Controls.Add(Me.but完成予定日)
        Me.GroupBox12.Controls.Add(Me.完成予定日)
        Me.GroupBox12.Controls.Add(Me.Label154)
        Me.GroupBox12.Controls.Add(Me.築年_月)
        Me.GroupBox12.Controls.Add(Me.築年_年)
        Me.GroupBox12.Controls.Add(Me.Label153)
        Me.GroupBox12.Controls.Add(Me.but築年)
        Me.GroupBox12.Controls.Add(Me.築年)
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.エレベーター有無)
        Me.GroupBox12.Controls.Add(Me.Label139)
        Me.GroupBox12.Controls.Add(Me.Label138)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.建物構造)
        Me.GroupBox12.Controls.Add(Me.Label133)
        Me.GroupBox12.Controls.Add(Me.建物区分)
        Me.GroupBox12.Controls.Add(Me.Label132)
        Me.GroupBox12.Controls.Add(Me.GroupBox17)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(492, 452)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "建物"
        '
        '外装年月_月
        '
        Me.外装年月_月.Enabled = False
        Me.外装年月_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.外装年月_月.Location = New System.Drawing.Point(424, 116)
        Me.外装年月_月.MaxLength = 2
        Me.外装年月_月.Name = "外装年月_月"
        Me.外装年月_月.ReadOnly = True
        Me.外装年月_月.Size = New System.Drawing.Size(20, 20)
        Me.外装年月_月.TabIndex = 12
        Me.外装年月_月.TabStop = False
        Me.外装年月_月.Tag = ""
        Me.外装年月_月.Text = ""
        Me.外装年月_月.Visible = False
        '
        '外装年月_年
        '
        Me.外装年月_年.Enabled = False
        Me.外装年月_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.外装年月_年.Location = New System.Drawing.Point(388, 116)
        Me.外装年月_年.MaxLength = 4
        Me.外装年月_年.Name = "外装年月_年"
        Me.外装年月_年.ReadOnly = True
        Me.外装年月_年.Size = New System.Drawing.Size(36, 20)
        Me.外装年月_年.TabIndex = 11
        Me.外装年月_年.TabStop = False
        Me.外装年月_年.Tag = ""
        Me.外装年月_年.Text = ""
        Me.外装年月_年.Visible = False
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(408, 176)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(52, 16)
        Me.Label157.TabIndex = 129
        Me.Label157.Text = "yyyy/mm"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(244, 176)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(58, 16)
        Me.Label158.TabIndex = 128
        Me.Label158.Text = "外装年月"
        '
        'but外装年月
        '
        Me.but外装年月.Location = New System.Drawing.Point(388, 172)
        Me.but外装年月.Name = "but外装年月"
        Me.but外装年月.Size = New System.Drawing.Size(20, 20)
        Me.but外装年月.TabIndex = 20
        Me.but外装年月.Text = "▼"
        '
        '外装年月
        '
        Me.外装年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.外装年月.Location = New System.Drawing.Point(308, 172)
        Me.外装年月.MaxLength = 10
        Me.外装年月.Name = "外装年月"
        Me.外装年月.Size = New System.Drawing.Size(80, 20)
        Me.外装年月.TabIndex = 19
        Me.外装年月.Tag = "×"
        Me.外装年月.Text = ""
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(180, 176)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(52, 16)
        Me.Label159.TabIndex = 125
        Me.Label159.Text = "yyyy/mm"
        '
        '増改築年月_月
        '
        Me.増改築年月_月.Enabled = False
        Me.増改築年月_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.増改築年月_月.Location = New System.Drawing.Point(360, 116)
        Me.増改築年月_月.MaxLength = 2
        Me.増改築年月_月.Name = "増改築年月_月"
        Me.増改築年月_月.ReadOnly = True
        Me.増改築年月_月.Size = New System.Drawing.Size(20, 20)
        Me.増改築年月_月.TabIndex = 10
        Me.増改築年月_月.TabStop = False
        Me.増改築年月_月.Tag = ""
        Me.増改築年月_月.Text = ""
        Me.増改築年月_月.Visible = False
        '
        '増改築年月_年
        '
        Me.増改築年月_年.Enabled = False
        Me.増改築年月_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.増改築年月_年.Location = New System.Drawing.Point(324, 116)
        Me.増改築年月_年.MaxLength = 4
        Me.増改築年月_年.Name = "増改築年月_年"
        Me.増改築年月_年.ReadOnly = True
        Me.増改築年月_年.Size = New System.Drawing.Size(36, 20)
        Me.増改築年月_年.TabIndex = 9
        Me.増改築年月_年.TabStop = False
        Me.増改築年月_年.Tag = ""
        Me.増改築年月_年.Text = ""
        Me.増改築年月_年.Visible = False
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(4, 176)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(72, 16)
        Me.Label160.TabIndex = 122
        Me.Label160.Text = "増改築年月"
        '
        'but増改築年月
        '
        Me.but増改築年月.Location = New System.Drawing.Point(160, 172)
        Me.but増改築年月.Name = "but増改築年月"
        Me.but増改築年月.Size = New System.Drawing.Size(20, 20)
        Me.but増改築年月.TabIndex = 18
        Me.but増改築年月.Text = "▼"
        '
        '増改築年月
        '
        Me.増改築年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.増改築年月.Location = New System.Drawing.Point(80, 172)
        Me.増改築年月.MaxLength = 7
        Me.増改築年月.Name = "増改築年月"
        Me.増改築年月.Size = New System.Drawing.Size(80, 20)
        Me.増改築年月.TabIndex = 17
        Me.増改築年月.Tag = "×"
        Me.増改築年月.Text = ""
        '
        '完成予定日_日
        '
        Me.完成予定日_日.Enabled = False
        Me.完成予定日_日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.完成予定日_日.Location = New System.Drawing.Point(296, 116)
        Me.完成予定日_日.MaxLength = 2
        Me.完成予定日_日.Name = "完成予定日_日"
        Me.完成予定日_日.ReadOnly = True
        Me.完成予定日_日.Size = New System.Drawing.Size(20, 20)
        Me.完成予定日_日.TabIndex = 8
        Me.完成予定日_日.TabStop = False
        Me.完成予定日_日.Tag = ""
        Me.完成予定日_日.Text = ""
        Me.完成予定日_日.Visible = False
        '
        '完成予定日_月
        '
        Me.完成予定日_月.Enabled = False
        Me.完成予定日_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.完成予定日_月.Location = New System.Drawing.Point(276, 116)
        Me.完成予定日_月.MaxLength = 2
        Me.完成予定日_月.Name = "完成予定日_月"
        Me.完成予定日_月.ReadOnly = True
        Me.完成予定日_月.Size = New System.Drawing.Size(20, 20)
        Me.完成予定日_月.TabIndex = 7
        Me.完成予定日_月.TabStop = False
        Me.完成予定日_月.Tag = ""
        Me.完成予定日_月.Text = ""
        Me.完成予定日_月.Visible = False
        '
        '完成予定日_年
        '
        Me.完成予定日_年.Enabled = False
        Me.完成予定日_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.完成予定日_年.Location = New System.Drawing.Point(240, 116)
        Me.完成予定日_年.MaxLength = 4
        Me.完成予定日_年.Name = "完成予定日_年"
        Me.完成予定日_年.ReadOnly = True
        Me.完成予定日_年.Size = New System.Drawing.Size(36, 20)
        Me.完成予定日_年.TabIndex = 6
        Me.完成予定日_年.TabStop = False
        Me.完成予定日_年.Tag = ""
        Me.完成予定日_年.Text = ""
        Me.完成予定日_年.Visible = False
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(408, 152)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(72, 16)
        Me.Label155.TabIndex = 116
        Me.Label155.Text = "yyyy/mm/dd"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(236, 152)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(72, 16)
        Me.Label156.TabIndex = 115
        Me.Label156.Text = "完成予定日"
        '
        'but完成予定日
        '
        Me.but完成予定日.Location = New System.Drawing.Point(388, 148)
        Me.but完成予定日.Name = "but完成予定日"
        Me.but完成予定日.Size = New System.Drawing.Size(20, 20)
        Me.but完成予定日.TabIndex = 16
        Me.but完成予定日.Text = "▼"
        '
        '完成予定日
        '
        Me.完成予定日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.完成予定日.Location = New System.Drawing.Point(308, 148)
        Me.完成予定日.MaxLength = 10
        Me.完成予定日.Name = "完成予定日"
        Me.完成予定日.Size = New System.Drawing.Size(80, 20)
        Me.完成予定日.TabIndex = 15
        Me.完成予定日.Tag = "×"
        Me.完成予定日.Text = ""
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(180, 152)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(52, 16)
        Me.Label154.TabIndex = 112
        Me.Label154.Text = "yyyy/mm"
        '
        '築年_月
        '
        Me.築年_月.Enabled = False
        Me.築年_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年_月.Location = New System.Drawing.Point(212, 116)
        Me.築年_月.MaxLength = 2
        Me.築年_月.Name = "築年_月"
        Me.築年_月.ReadOnly = True
        Me.築年_月.Size = New System.Drawing.Size(20, 20)
        Me.築年_月.TabIndex = 5
        Me.築年_月.TabStop = False
        Me.築年_月.Tag = ""
        Me.築年_月.Text = ""
        Me.築年_月.Visible = False
        '
        '築年_年
        '
        Me.築年_年.Enabled = False
        Me.築年_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年_年.Location = New System.Drawing.Point(176, 116)
        Me.築年_年.MaxLength = 4
        Me.築年_年.Name = "築年_年"
        Me.築年_年.ReadOnly = True
        Me.築年_年.Size = New System.Drawing.Size(36, 20)
        Me.築年_年.TabIndex = 4
        Me.築年_年.TabStop = False
        Me.築年_年.Tag = ""
        Me.築年_年.Text = ""
        Me.築年_年.Visible = False
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(44, 152)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(32, 16)
        Me.Label153.TabIndex = 105
        Me.Label153.Text = "築年"
        '
        'but築年
        '
        Me.but築年.Location = New System.Drawing.Point(160, 148)
        Me.but築年.Name = "but築年"
        Me.but築年.Size = New System.Drawing.Size(20, 20)
        Me.but築年.TabIndex = 14
        Me.but築年.Text = "▼"
        '
        '築年
        '
        Me.築年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.築年.Location = New System.Drawing.Point(80, 148)
        Me.築年.MaxLength = 7
        Me.築年.Name = "築年"
        Me.築年.Size = New System.Drawing.Size(80, 20)
        Me.築年.TabIndex = 13
        Me.築年.Tag = "×"
        Me.築年.Text = ""
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Controls.Add(Me.建築延床面積_坪)
        Me.GroupBox14.Controls.Add(Me.Label145)
        Me.GroupBox14.Controls.Add(Me.建築延床面積_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label146)
        Me.GroupBox14.Controls.Add(Me.建築面積_坪)
        Me.GroupBox14.Controls.Add(Me.Label141)
        Me.GroupBox14.Controls.Add(Me.Label142)
        Me.GroupBox14.Controls.Add(Me.建築面積_ｍ2)
        Me.GroupBox14.Controls.Add(Me.Label143)
        Me.GroupBox14.Controls.Add(Me.Label144)
        Me.GroupBox14.Controls.Add(Me.建築面積_公簿_現況)
        Me.GroupBox14.Controls.Add(Me.Label140)
        Me.GroupBox14.Location = New System.Drawing.Point(16, 308)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(456, 132)
        Me.GroupBox14.TabIndex = 22
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "面積"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.その他_ｍ2)
        Me.GroupBox15.Controls.Add(Me.Label151)
        Me.GroupBox15.Controls.Add(Me.Label152)
        Me.GroupBox15.Controls.Add(Me.建物面積２階_ｍ2)
        Me.GroupBox15.Controls.Add(Me.Label147)
        Me.GroupBox15.Controls.Add(Me.Label148)
        Me.GroupBox15.Controls.Add(Me.建物面積１階_ｍ2)
        Me.GroupBox15.Controls.Add(Me.Label149)
        Me.GroupBox15.Controls.Add(Me.Label150)
        Me.GroupBox15.Location = New System.Drawing.Point(296, 20)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(148, 100)
        Me.GroupBox15.TabIndex = 5
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "床面積"
        '
        'その他_ｍ2
        '
        Me.その他_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.その他_ｍ2.Location = New System.Drawing.Point(52, 72)
        Me.その他_ｍ2.MaxLength = 8
        Me.その他_ｍ2.Name = "その他_ｍ2"
        Me.その他_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.その他_ｍ2.TabIndex = 2
        Me.その他_ｍ2.Tag = ",#.##"
        Me.その他_ｍ2.Text = ""
        Me.その他_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(116, 76)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(18, 16)
        Me.Label151.TabIndex = 117
        Me.Label151.Text = "㎡"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(8, 72)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(45, 16)
        Me.Label152.TabIndex = 115
        Me.Label152.Text = "その他"
        '
        '建物面積２階_ｍ2
        '
        Me.建物面積２階_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積２階_ｍ2.Location = New System.Drawing.Point(52, 48)
        Me.建物面積２階_ｍ2.MaxLength = 8
        Me.建物面積２階_ｍ2.Name = "建物面積２階_ｍ2"
        Me.建物面積２階_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建物面積２階_ｍ2.TabIndex = 1
        Me.建物面積２階_ｍ2.Tag = ",#.##"
        Me.建物面積２階_ｍ2.Text = ""
        Me.建物面積２階_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(116, 52)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(18, 16)
        Me.Label147.TabIndex = 114
        Me.Label147.Text = "㎡"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(16, 48)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(32, 16)
        Me.Label148.TabIndex = 112
        Me.Label148.Text = "２階"
        '
        '建物面積１階_ｍ2
        '
        Me.建物面積１階_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物面積１階_ｍ2.Location = New System.Drawing.Point(52, 24)
        Me.建物面積１階_ｍ2.MaxLength = 8
        Me.建物面積１階_ｍ2.Name = "建物面積１階_ｍ2"
        Me.建物面積１階_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建物面積１階_ｍ2.TabIndex = 0
        Me.建物面積１階_ｍ2.Tag = ",#.##"
        Me.建物面積１階_ｍ2.Text = ""
        Me.建物面積１階_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(116, 28)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(18, 16)
        Me.Label149.TabIndex = 110
        Me.Label149.Text = "㎡"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(16, 28)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(32, 16)
        Me.Label150.TabIndex = 111
        Me.Label150.Text = "１階"
        '
        '建築延床面積_坪
        '
        Me.建築延床面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築延床面積_坪.Location = New System.Drawing.Point(196, 92)
        Me.建築延床面積_坪.MaxLength = 8
        Me.建築延床面積_坪.Name = "建築延床面積・坪"
        Me.建築延床面積_坪.Size = New System.Drawing.Size(64, 20)
        Me.建築延床面積_坪.TabIndex = 4
        Me.建築延床面積_坪.Tag = ",#.##"
        Me.建築延床面積_坪.Text = ""
        Me.建築延床面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(260, 96)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(18, 16)
        Me.Label145.TabIndex = 110
        Me.Label145.Text = "坪"
        '
        '建築延床面積_ｍ2
        '
        Me.建築延床面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築延床面積_ｍ2.Location = New System.Drawing.Point(104, 92)
        Me.建築延床面積_ｍ2.MaxLength = 8
        Me.建築延床面積_ｍ2.Name = "建築延床面積・ｍ2"
        Me.建築延床面積_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建築延床面積_ｍ2.TabIndex = 3
        Me.建築延床面積_ｍ2.Tag = ",#.##"
        Me.建築延床面積_ｍ2.Text = ""
        Me.建築延床面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(168, 96)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(18, 16)
        Me.Label146.TabIndex = 108
        Me.Label146.Text = "㎡"
        '
        '建築面積_坪
        '
        Me.建築面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築面積_坪.Location = New System.Drawing.Point(196, 68)
        Me.建築面積_坪.MaxLength = 8
        Me.建築面積_坪.Name = "建築面積・坪"
        Me.建築面積_坪.Size = New System.Drawing.Size(64, 20)
        Me.建築面積_坪.TabIndex = 2
        Me.建築面積_坪.Tag = ",#.##"
        Me.建築面積_坪.Text = ""
        Me.建築面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(260, 72)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(18, 16)
        Me.Label141.TabIndex = 105
        Me.Label141.Text = "坪"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(12, 96)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(85, 16)
        Me.Label142.TabIndex = 106
        Me.Label142.Text = "建築延床面積"
        '
        '建築面積_ｍ2
        '
        Me.建築面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築面積_ｍ2.Location = New System.Drawing.Point(104, 68)
        Me.建築面積_ｍ2.MaxLength = 8
        Me.建築面積_ｍ2.Name = "建築面積・ｍ2"
        Me.建築面積_ｍ2.Size = New System.Drawing.Size(64, 20)
        Me.建築面積_ｍ2.TabIndex = 1
        Me.建築面積_ｍ2.Tag = ",#.##"
        Me.建築面積_ｍ2.Text = ""
        Me.建築面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(168, 72)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(18, 16)
        Me.Label143.TabIndex = 102
        Me.Label143.Text = "㎡"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(40, 72)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(58, 16)
        Me.Label144.TabIndex = 103
        Me.Label144.Text = "建築面積"
        '
        '建築面積_公簿_現況
        '
        Me.建築面積_公簿_現況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.建築面積_公簿_現況.Location = New System.Drawing.Point(104, 40)
        Me.建築面積_公簿_現況.MaxLength = 4
        Me.建築面積_公簿_現況.Name = "建築面積_公簿・現況"
        Me.建築面積_公簿_現況.Size = New System.Drawing.Size(56, 21)
        Me.建築面積_公簿_現況.TabIndex = 0
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(24, 44)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(72, 16)
        Me.Label140.TabIndex = 99
        Me.Label140.Text = "公簿・現況"
        '
        'エレベーター有無
        '
        Me.エレベーター有無.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.エレベーター有無.Location = New System.Drawing.Point(128, 116)
        Me.エレベーター有無.MaxLength = 2
        Me.エレベーター有無.Name = "エレベーター有無"
        Me.エレベーター有無.Size = New System.Drawing.Size(44, 21)
        Me.エレベーター有無.TabIndex = 3
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(16, 120)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(112, 16)
        Me.Label139.TabIndex = 97
        Me.Label139.Text = "エレベーター有無"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(44, 80)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(32, 16)
        Me.Label138.TabIndex = 96
        Me.Label138.Text = "階層"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.建築階数_地下)
        Me.GroupBox13.Controls.Add(Me.Label134)
        Me.GroupBox13.Controls.Add(Me.Label135)
        Me.GroupBox13.Controls.Add(Me.建築階数)
        Me.GroupBox13.Controls.Add(Me.Label136)
        Me.GroupBox13.Controls.Add(Me.Label137)
        Me.GroupBox13.Location = New System.Drawing.Point(80, 60)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(244, 44)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        '
        '建築階数_地下
        '
        Me.建築階数_地下.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築階数_地下.Location = New System.Drawing.Point(168, 16)
        Me.建築階数_地下.MaxLength = 2
        Me.建築階数_地下.Name = "建築階数_地下"
        Me.建築階数_地下.Size = New System.Drawing.Size(52, 20)
        Me.建築階数_地下.TabIndex = 1
        Me.建築階数_地下.Tag = ",#"
        Me.建築階数_地下.Text = ""
        Me.建築階数_地下.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(220, 20)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(18, 16)
        Me.Label134.TabIndex = 99
        Me.Label134.Text = "階"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(136, 20)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(32, 16)
        Me.Label135.TabIndex = 100
        Me.Label135.Text = "地下"
        '
        '建築階数
        '
        Me.建築階数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建築階数.Location = New System.Drawing.Point(44, 16)
        Me.建築階数.MaxLength = 3
        Me.建築階数.Name = "建築階数"
        Me.建築階数.Size = New System.Drawing.Size(52, 20)
        Me.建築階数.TabIndex = 0
        Me.建築階数.Tag = ",#"
        Me.建築階数.Text = ""
        Me.建築階数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(96, 20)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(18, 16)
        Me.Label136.TabIndex = 97
        Me.Label136.Text = "階"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(8, 20)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(32, 16)
        Me.Label137.TabIndex = 95
        Me.Label137.Text = "地上"
        '
        '建物構造
        '
        Me.建物構造.Location = New System.Drawing.Point(300, 28)
        Me.建物構造.MaxLength = 22
        Me.建物構造.Name = "建物構造"
        Me.建物構造.Size = New System.Drawing.Size(184, 21)
        Me.建物構造.TabIndex = 1
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(240, 32)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(58, 16)
        Me.Label133.TabIndex = 55
        Me.Label133.Text = "建物構造"
        '
        '建物区分
        '
        Me.建物区分.Location = New System.Drawing.Point(80, 28)
        Me.建物区分.MaxLength = 18
        Me.建物区分.Name = "建物区分"
        Me.建物区分.Size = New System.Drawing.Size(152, 21)
        Me.建物区分.TabIndex = 0
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(20, 32)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(58, 16)
        Me.Label132.TabIndex = 53
        Me.Label132.Text = "建物区分"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label167)
        Me.GroupBox17.Controls.Add(Me.販売戸数)
        Me.GroupBox17.Controls.Add(Me.Label164)
        Me.GroupBox17.Controls.Add(Me.現行利回り)
        Me.GroupBox17.Controls.Add(Me.Label165)
        Me.GroupBox17.Controls.Add(Me.総戸数)
        Me.GroupBox17.Controls.Add(Me.Label166)
        Me.GroupBox17.Location = New System.Drawing.Point(12, 228)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(456, 56)
        Me.GroupBox17.TabIndex = 21
        Me.GroupBox17.TabStop = False
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(432, 24)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(18, 16)
        Me.Label167.TabIndex = 130
        Me.Label167.Text = "％"
        '
        '販売戸数
        '
        Me.販売戸数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.販売戸数.Location = New System.Drawing.Point(228, 20)
        Me.販売戸数.MaxLength = 3
        Me.販売戸数.Name = "販売戸数"
        Me.販売戸数.Size = New System.Drawing.Size(52, 20)
        Me.販売戸数.TabIndex = 1
        Me.販売戸数.Tag = ",#"
        Me.販売戸数.Text = ""
        Me.販売戸数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(168, 24)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(58, 16)
        Me.Label164.TabIndex = 128
        Me.Label164.Text = "販売戸数"
        '
        '現行利回り
        '
        Me.現行利回り.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.現行利回り.Location = New System.Drawing.Point(380, 20)
        Me.現行利回り.MaxLength = 6
        Me.現行利回り.Name = "現行利回り"
        Me.現行利回り.Size = New System.Drawing.Size(52, 20)
        Me.現行利回り.TabIndex = 2
        Me.現行利回り.Tag = ",#.##"
        Me.現行利回り.Text = ""
        Me.現行利回り.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(308, 24)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(72, 16)
        Me.Label165.TabIndex = 126
        Me.Label165.Text = "現行利回り"
        '
        '総戸数
        '
        Me.総戸数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.総戸数.Location = New System.Drawing.Point(100, 20)
        Me.総戸数.MaxLength = 3
        Me.総戸数.Name = "総戸数"
        Me.総戸数.Size = New System.Drawing.Size(52, 20)
        Me.総戸数.TabIndex = 0
        Me.総戸数.Tag = ",#"
        Me.総戸数.Text = ""
        Me.総戸数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(52, 24)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(45, 16)
        Me.Label166.TabIndex = 125
        Me.Label166.Text = "総戸数"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(864, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "土地情報"
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(16, 484)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(708, 20)
        Me.Label34.TabIndex = 166
        Me.Label34.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.Label127)
        Me.GroupBox4.Controls.Add(Me.その他法令上の制限)
        Me.GroupBox4.Controls.Add(Me.用途地域)
        Me.GroupBox4.Controls.Add(Me.Label122)
        Me.GroupBox4.Controls.Add(Me.都市計画)
        Me.GroupBox4.Controls.Add(Me.Label121)
        Me.GroupBox4.Controls.Add(Me.土地現況)
        Me.GroupBox4.Controls.Add(Me.Label109)
        Me.GroupBox4.Controls.Add(Me.GroupBox10)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.土地面積基準)
        Me.GroupBox4.Controls.Add(Me.防火地域)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.高度地区)
        Me.GroupBox4.Controls.Add(Me.地勢)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.地目)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.地勢_傾斜地)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(824, 464)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "土地等"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.借地料)
        Me.GroupBox3.Controls.Add(Me.Label117)
        Me.GroupBox3.Controls.Add(Me.Label118)
        Me.GroupBox3.Controls.Add(Me.Label131)
        Me.GroupBox3.Controls.Add(Me.特記事項)
        Me.GroupBox3.Controls.Add(Me.Label130)
        Me.GroupBox3.Controls.Add(Me.計画道路)
        Me.GroupBox3.Controls.Add(Me.国土法)
        Me.GroupBox3.Controls.Add(Me.Label128)
        Me.GroupBox3.Controls.Add(Me.区画整理)
        Me.GroupBox3.Controls.Add(Me.Label129)
        Me.GroupBox3.Controls.Add(Me.容積率)
        Me.GroupBox3.Controls.Add(Me.Label125)
        Me.GroupBox3.Controls.Add(Me.Label126)
        Me.GroupBox3.Controls.Add(Me.建ぺい率)
        Me.GroupBox3.Controls.Add(Me.Label123)
        Me.GroupBox3.Controls.Add(Me.Label124)
        Me.GroupBox3.Location = New System.Drawing.Point(548, 124)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(264, 236)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        '借地料
        '
        Me.借地料.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.借地料.Location = New System.Drawing.Point(88, 200)
        Me.借地料.MaxLength = 11
        Me.借地料.Name = "借地料"
        Me.借地料.Size = New System.Drawing.Size(104, 20)
        Me.借地料.TabIndex = 6
        Me.借地料.Tag = ",#,###"
        Me.借地料.Text = ""
        Me.借地料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(190, 208)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(18, 16)
        Me.Label117.TabIndex = 138
        Me.Label117.Text = "円"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(40, 204)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(45, 16)
        Me.Label118.TabIndex = 139
        Me.Label118.Text = "借地料"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(26, 164)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(58, 16)
        Me.Label131.TabIndex = 136
        Me.Label131.Text = "特記事項"
        '
        '特記事項
        '
        Me.特記事項.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.特記事項.Location = New System.Drawing.Point(86, 160)
        Me.特記事項.MaxLength = 100
        Me.特記事項.Multiline = True
        Me.特記事項.Name = "特記事項"
        Me.特記事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.特記事項.Size = New System.Drawing.Size(168, 32)
        Me.特記事項.TabIndex = 5
        Me.特記事項.Tag = ""
        Me.特記事項.Text = ""
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(26, 108)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(58, 16)
        Me.Label130.TabIndex = 135
        Me.Label130.Text = "計画道路"
        '
        '計画道路
        '
        Me.計画道路.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.計画道路.Location = New System.Drawing.Point(86, 104)
        Me.計画道路.MaxLength = 50
        Me.計画道路.Name = "計画道路"
        Me.計画道路.Size = New System.Drawing.Size(168, 20)
        Me.計画道路.TabIndex = 3
        Me.計画道路.Tag = ""
        Me.計画道路.Text = ""
        '
        '国土法
        '
        Me.国土法.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.国土法.Location = New System.Drawing.Point(86, 132)
        Me.国土法.MaxLength = 6
        Me.国土法.Name = "国土法"
        Me.国土法.Size = New System.Drawing.Size(100, 21)
        Me.国土法.TabIndex = 4
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(34, 136)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(45, 16)
        Me.Label128.TabIndex = 134
        Me.Label128.Text = "国土法"
        '
        '区画整理
        '
        Me.区画整理.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.区画整理.Location = New System.Drawing.Point(86, 76)
        Me.区画整理.MaxLength = 16
        Me.区画整理.Name = "区画整理"
        Me.区画整理.Size = New System.Drawing.Size(168, 21)
        Me.区画整理.TabIndex = 2
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(26, 80)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(58, 16)
        Me.Label129.TabIndex = 133
        Me.Label129.Text = "区画整理"
        '
        '容積率
        '
        Me.容積率.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.容積率.Location = New System.Drawing.Point(86, 52)
        Me.容積率.MaxLength = 3
        Me.容積率.Name = "容積率"
        Me.容積率.Size = New System.Drawing.Size(52, 20)
        Me.容積率.TabIndex = 1
        Me.容積率.Tag = ",#.##"
        Me.容積率.Text = ""
        Me.容積率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(142, 56)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(18, 16)
        Me.Label125.TabIndex = 131
        Me.Label125.Text = "％"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(34, 56)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(45, 16)
        Me.Label126.TabIndex = 132
        Me.Label126.Text = "容積率"
        '
        '建ぺい率
        '
        Me.建ぺい率.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建ぺい率.Location = New System.Drawing.Point(86, 28)
        Me.建ぺい率.MaxLength = 3
        Me.建ぺい率.Name = "建ぺい率"
        Me.建ぺい率.Size = New System.Drawing.Size(52, 20)
        Me.建ぺい率.TabIndex = 0
        Me.建ぺい率.Tag = ",#.##"
        Me.建ぺい率.Text = ""
        Me.建ぺい率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(142, 32)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(18, 16)
        Me.Label123.TabIndex = 129
        Me.Label123.Text = "％"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(22, 32)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(58, 16)
        Me.Label124.TabIndex = 130
        Me.Label124.Text = "建ぺい率"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(348, 72)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(125, 16)
        Me.Label127.TabIndex = 111
        Me.Label127.Text = "その他法令上の制限"
        '
        'その他法令上の制限
        '
        Me.その他法令上の制限.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.その他法令上の制限.Location = New System.Drawing.Point(476, 68)
        Me.その他法令上の制限.MaxLength = 32
        Me.その他法令上の制限.Multiline = True
        Me.その他法令上の制限.Name = "その他法令上の制限"
        Me.その他法令上の制限.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.その他法令上の制限.Size = New System.Drawing.Size(340, 32)
        Me.その他法令上の制限.TabIndex = 9
        Me.その他法令上の制限.Tag = ""
        Me.その他法令上の制限.Text = ""
        '
        '用途地域
        '
        Me.用途地域.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.用途地域.Location = New System.Drawing.Point(476, 44)
        Me.用途地域.MaxLength = 24
        Me.用途地域.Name = "用途地域"
        Me.用途地域.Size = New System.Drawing.Size(204, 21)
        Me.用途地域.TabIndex = 6
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(412, 48)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(58, 16)
        Me.Label122.TabIndex = 102
        Me.Label122.Text = "用途地域"
        '
        '都市計画
        '
        Me.都市計画.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.都市計画.Location = New System.Drawing.Point(668, 20)
        Me.都市計画.MaxLength = 14
        Me.都市計画.Name = "都市計画"
        Me.都市計画.Size = New System.Drawing.Size(148, 21)
        Me.都市計画.TabIndex = 3
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(604, 24)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(58, 16)
        Me.Label121.TabIndex = 100
        Me.Label121.Text = "都市計画"
        '
        '土地現況
        '
        Me.土地現況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.土地現況.Location = New System.Drawing.Point(476, 20)
        Me.土地現況.MaxLength = 8
        Me.土地現況.Name = "土地現況"
        Me.土地現況.Size = New System.Drawing.Size(100, 21)
        Me.土地現況.TabIndex = 2
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(412, 24)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(58, 16)
        Me.Label109.TabIndex = 93
        Me.Label109.Text = "土地現況"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.私道面積_坪)
        Me.GroupBox10.Controls.Add(Me.Label100)
        Me.GroupBox10.Controls.Add(Me.私道面積基準)
        Me.GroupBox10.Controls.Add(Me.Label103)
        Me.GroupBox10.Controls.Add(Me.私道内外)
        Me.GroupBox10.Controls.Add(Me.Label102)
        Me.GroupBox10.Controls.Add(Me.私道面積_ｍ2)
        Me.GroupBox10.Controls.Add(Me.Label97)
        Me.GroupBox10.Controls.Add(Me.Label98)
        Me.GroupBox10.Controls.Add(Me.私道有無)
        Me.GroupBox10.Controls.Add(Me.Label101)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(240, 132)
        Me.GroupBox10.TabIndex = 10
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "私道"
        '
        '私道面積_坪
        '
        Me.私道面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.私道面積_坪.Location = New System.Drawing.Point(148, 96)
        Me.私道面積_坪.MaxLength = 6
        Me.私道面積_坪.Name = "私道面積・坪"
        Me.私道面積_坪.Size = New System.Drawing.Size(60, 20)
        Me.私道面積_坪.TabIndex = 4
        Me.私道面積_坪.Tag = ",#.##"
        Me.私道面積_坪.Text = ""
        Me.私道面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(208, 100)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(18, 16)
        Me.Label100.TabIndex = 85
        Me.Label100.Text = "坪"
        '
        '私道面積基準
        '
        Me.私道面積基準.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.私道面積基準.Location = New System.Drawing.Point(64, 72)
        Me.私道面積基準.MaxLength = 4
        Me.私道面積基準.Name = "私道面積基準"
        Me.私道面積基準.Size = New System.Drawing.Size(60, 21)
        Me.私道面積基準.TabIndex = 2
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(4, 76)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(58, 16)
        Me.Label103.TabIndex = 82
        Me.Label103.Text = "面積基準"
        '
        '私道内外
        '
        Me.私道内外.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.私道内外.Location = New System.Drawing.Point(64, 48)
        Me.私道内外.MaxLength = 2
        Me.私道内外.Name = "私道内外"
        Me.私道内外.Size = New System.Drawing.Size(52, 21)
        Me.私道内外.TabIndex = 1
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(28, 52)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(32, 16)
        Me.Label102.TabIndex = 80
        Me.Label102.Text = "内外"
        '
        '私道面積_ｍ2
        '
        Me.私道面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.私道面積_ｍ2.Location = New System.Drawing.Point(64, 96)
        Me.私道面積_ｍ2.MaxLength = 6
        Me.私道面積_ｍ2.Name = "私道面積・ｍ2"
        Me.私道面積_ｍ2.Size = New System.Drawing.Size(60, 20)
        Me.私道面積_ｍ2.TabIndex = 3
        Me.私道面積_ｍ2.Tag = ",#.##"
        Me.私道面積_ｍ2.Text = ""
        Me.私道面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(124, 100)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(18, 16)
        Me.Label97.TabIndex = 78
        Me.Label97.Text = "㎡"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(32, 100)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(32, 16)
        Me.Label98.TabIndex = 79
        Me.Label98.Text = "面積"
        '
        '私道有無
        '
        Me.私道有無.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.私道有無.Location = New System.Drawing.Point(64, 24)
        Me.私道有無.MaxLength = 2
        Me.私道有無.Name = "私道有無"
        Me.私道有無.Size = New System.Drawing.Size(52, 21)
        Me.私道有無.TabIndex = 0
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(28, 28)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(32, 16)
        Me.Label101.TabIndex = 69
        Me.Label101.Text = "有無"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.接道舗装２)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.接道高低２)
        Me.GroupBox7.Controls.Add(Me.接道位置指定２)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.接道高低２_ｍ)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.Label73)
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
        Me.GroupBox7.Location = New System.Drawing.Point(264, 276)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(272, 132)
        Me.GroupBox7.TabIndex = 12
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "接道内容２"
        '
        '接道舗装２
        '
        Me.接道舗装２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道舗装２.Location = New System.Drawing.Point(172, 68)
        Me.接道舗装２.MaxLength = 4
        Me.接道舗装２.Name = "接道舗装２"
        Me.接道舗装２.Size = New System.Drawing.Size(52, 21)
        Me.接道舗装２.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(136, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 16)
        Me.Label49.TabIndex = 77
        Me.Label49.Text = "舗装"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, 72)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(58, 16)
        Me.Label70.TabIndex = 76
        Me.Label70.Text = "位置指定"
        '
        '接道高低２
        '
        Me.接道高低２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道高低２.Location = New System.Drawing.Point(68, 92)
        Me.接道高低２.MaxLength = 4
        Me.接道高低２.Name = "接道高低２"
        Me.接道高低２.Size = New System.Drawing.Size(52, 21)
        Me.接道高低２.TabIndex = 6
        '
        '接道位置指定２
        '
        Me.接道位置指定２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道位置指定２.Location = New System.Drawing.Point(68, 68)
        Me.接道位置指定２.MaxLength = 2
        Me.接道位置指定２.Name = "接道位置指定２"
        Me.接道位置指定２.Size = New System.Drawing.Size(52, 21)
        Me.接道位置指定２.TabIndex = 4
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(32, 96)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 16)
        Me.Label71.TabIndex = 73
        Me.Label71.Text = "高低"
        '
        '接道高低２_ｍ
        '
        Me.接道高低２_ｍ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道高低２_ｍ.Location = New System.Drawing.Point(172, 92)
        Me.接道高低２_ｍ.MaxLength = 6
        Me.接道高低２_ｍ.Name = "接道高低２・ｍ"
        Me.接道高低２_ｍ.Size = New System.Drawing.Size(52, 20)
        Me.接道高低２_ｍ.TabIndex = 7
        Me.接道高低２_ｍ.Tag = ",#.##"
        Me.接道高低２_ｍ.Text = ""
        Me.接道高低２_ｍ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(228, 96)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(18, 16)
        Me.Label72.TabIndex = 71
        Me.Label72.Text = "ｍ"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(136, 96)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(32, 16)
        Me.Label73.TabIndex = 72
        Me.Label73.Text = "高低"
        '
        '接道接面幅２
        '
        Me.接道接面幅２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道接面幅２.Location = New System.Drawing.Point(172, 44)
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
        Me.Label74.Location = New System.Drawing.Point(228, 48)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(18, 16)
        Me.Label74.TabIndex = 68
        Me.Label74.Text = "ｍ"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(124, 48)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(45, 16)
        Me.Label75.TabIndex = 69
        Me.Label75.Text = "接面幅"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(32, 24)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(32, 16)
        Me.Label76.TabIndex = 66
        Me.Label76.Text = "種別"
        '
        '接道方向２
        '
        Me.接道方向２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道方向２.Location = New System.Drawing.Point(68, 44)
        Me.接道方向２.MaxLength = 4
        Me.接道方向２.Name = "接道方向２"
        Me.接道方向２.Size = New System.Drawing.Size(52, 21)
        Me.接道方向２.TabIndex = 2
        '
        '接道種別２
        '
        Me.接道種別２.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道種別２.Location = New System.Drawing.Point(68, 20)
        Me.接道種別２.MaxLength = 4
        Me.接道種別２.Name = "接道種別２"
        Me.接道種別２.Size = New System.Drawing.Size(52, 21)
        Me.接道種別２.TabIndex = 0
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(32, 48)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(32, 16)
        Me.Label77.TabIndex = 63
        Me.Label77.Text = "方向"
        '
        '接道幅員２
        '
        Me.接道幅員２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道幅員２.Location = New System.Drawing.Point(172, 20)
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
        Me.Label78.Location = New System.Drawing.Point(228, 24)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 16)
        Me.Label78.TabIndex = 60
        Me.Label78.Text = "ｍ"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(132, 24)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(32, 16)
        Me.Label79.TabIndex = 62
        Me.Label79.Text = "幅員"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.接道舗装１)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.接道高低１)
        Me.GroupBox5.Controls.Add(Me.接道位置指定１)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.接道高低１_ｍ)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.Label56)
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
        Me.GroupBox5.Location = New System.Drawing.Point(260, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 132)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "接道内容１"
        '
        '接道舗装１
        '
        Me.接道舗装１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道舗装１.Location = New System.Drawing.Point(172, 68)
        Me.接道舗装１.MaxLength = 4
        Me.接道舗装１.Name = "接道舗装１"
        Me.接道舗装１.Size = New System.Drawing.Size(52, 21)
        Me.接道舗装１.TabIndex = 5
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(136, 72)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(32, 16)
        Me.Label57.TabIndex = 77
        Me.Label57.Text = "舗装"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 72)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(58, 16)
        Me.Label53.TabIndex = 76
        Me.Label53.Text = "位置指定"
        '
        '接道高低１
        '
        Me.接道高低１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道高低１.Location = New System.Drawing.Point(68, 92)
        Me.接道高低１.MaxLength = 4
        Me.接道高低１.Name = "接道高低１"
        Me.接道高低１.Size = New System.Drawing.Size(52, 21)
        Me.接道高低１.TabIndex = 6
        '
        '接道位置指定１
        '
        Me.接道位置指定１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道位置指定１.Location = New System.Drawing.Point(68, 68)
        Me.接道位置指定１.MaxLength = 2
        Me.接道位置指定１.Name = "接道位置指定１"
        Me.接道位置指定１.Size = New System.Drawing.Size(52, 21)
        Me.接道位置指定１.TabIndex = 4
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(32, 96)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(32, 16)
        Me.Label54.TabIndex = 73
        Me.Label54.Text = "高低"
        '
        '接道高低１_ｍ
        '
        Me.接道高低１_ｍ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道高低１_ｍ.Location = New System.Drawing.Point(172, 92)
        Me.接道高低１_ｍ.MaxLength = 6
        Me.接道高低１_ｍ.Name = "接道高低１・ｍ"
        Me.接道高低１_ｍ.Size = New System.Drawing.Size(52, 20)
        Me.接道高低１_ｍ.TabIndex = 7
        Me.接道高低１_ｍ.Tag = ",#.##"
        Me.接道高低１_ｍ.Text = ""
        Me.接道高低１_ｍ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(228, 96)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(18, 16)
        Me.Label55.TabIndex = 71
        Me.Label55.Text = "ｍ"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(136, 96)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(32, 16)
        Me.Label56.TabIndex = 72
        Me.Label56.Text = "高低"
        '
        '接道接面幅１
        '
        Me.接道接面幅１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道接面幅１.Location = New System.Drawing.Point(172, 44)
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
        Me.Label51.Location = New System.Drawing.Point(228, 48)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(18, 16)
        Me.Label51.TabIndex = 68
        Me.Label51.Text = "ｍ"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(124, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(45, 16)
        Me.Label52.TabIndex = 69
        Me.Label52.Text = "接面幅"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(32, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(32, 16)
        Me.Label50.TabIndex = 66
        Me.Label50.Text = "種別"
        '
        '接道方向１
        '
        Me.接道方向１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道方向１.Location = New System.Drawing.Point(68, 44)
        Me.接道方向１.MaxLength = 4
        Me.接道方向１.Name = "接道方向１"
        Me.接道方向１.Size = New System.Drawing.Size(52, 21)
        Me.接道方向１.TabIndex = 2
        '
        '接道種別１
        '
        Me.接道種別１.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.接道種別１.Location = New System.Drawing.Point(68, 20)
        Me.接道種別１.MaxLength = 4
        Me.接道種別１.Name = "接道種別１"
        Me.接道種別１.Size = New System.Drawing.Size(52, 21)
        Me.接道種別１.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(32, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 16)
        Me.Label48.TabIndex = 63
        Me.Label48.Text = "方向"
        '
        '接道幅員１
        '
        Me.接道幅員１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.接道幅員１.Location = New System.Drawing.Point(172, 20)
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
        Me.Label44.Location = New System.Drawing.Point(228, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 16)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "ｍ"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(132, 24)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 16)
        Me.Label45.TabIndex = 62
        Me.Label45.Text = "幅員"
        '
        '土地面積基準
        '
        Me.土地面積基準.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.土地面積基準.Location = New System.Drawing.Point(264, 68)
        Me.土地面積基準.MaxLength = 4
        Me.土地面積基準.Name = "土地面積基準"
        Me.土地面積基準.Size = New System.Drawing.Size(72, 21)
        Me.土地面積基準.TabIndex = 8
        '
        '防火地域
        '
        Me.防火地域.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.防火地域.Location = New System.Drawing.Point(96, 68)
        Me.防火地域.MaxLength = 6
        Me.防火地域.Name = "防火地域"
        Me.防火地域.Size = New System.Drawing.Size(72, 21)
        Me.防火地域.TabIndex = 7
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(176, 72)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 16)
        Me.Label46.TabIndex = 56
        Me.Label46.Text = "土地面積基準"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(32, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(58, 16)
        Me.Label47.TabIndex = 55
        Me.Label47.Text = "防火地域"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(320, 48)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 16)
        Me.Label43.TabIndex = 54
        Me.Label43.Text = "種"
        '
        '高度地区
        '
        Me.高度地区.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.高度地区.Location = New System.Drawing.Point(264, 44)
        Me.高度地区.MaxLength = 2
        Me.高度地区.Name = "高度地区"
        Me.高度地区.Size = New System.Drawing.Size(52, 21)
        Me.高度地区.TabIndex = 5
        '
        '地勢
        '
        Me.地勢.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.地勢.Location = New System.Drawing.Point(264, 20)
        Me.地勢.MaxLength = 12
        Me.地勢.Name = "地勢"
        Me.地勢.Size = New System.Drawing.Size(121, 21)
        Me.地勢.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(152, 48)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(18, 16)
        Me.Label38.TabIndex = 51
        Me.Label38.Text = "％"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(184, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(78, 16)
        Me.Label39.TabIndex = 50
        Me.Label39.Text = "高度地区 第"
        '
        '地目
        '
        Me.地目.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.地目.Location = New System.Drawing.Point(96, 20)
        Me.地目.MaxLength = 6
        Me.地目.Name = "地目"
        Me.地目.Size = New System.Drawing.Size(72, 21)
        Me.地目.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(16, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 16)
        Me.Label40.TabIndex = 48
        Me.Label40.Text = "地勢_傾斜地"
        '
        '地勢_傾斜地
        '
        Me.地勢_傾斜地.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.地勢_傾斜地.Location = New System.Drawing.Point(96, 44)
        Me.地勢_傾斜地.MaxLength = 6
        Me.地勢_傾斜地.Name = "地勢_傾斜地"
        Me.地勢_傾斜地.Size = New System.Drawing.Size(52, 20)
        Me.地勢_傾斜地.TabIndex = 4
        Me.地勢_傾斜地.Tag = ",#.##"
        Me.地勢_傾斜地.Text = ""
        Me.地勢_傾斜地.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(228, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 16)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "地勢"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(64, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 16)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "地目"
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
        Me.DataGrid.Tag = "売買_部屋"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(276, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "物件種類"
        '
        '物件種類
        '
        Me.物件種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.物件種類.Location = New System.Drawing.Point(336, 16)
        Me.物件種類.MaxLength = 12
        Me.物件種類.Name = "物件種類"
        Me.物件種類.Size = New System.Drawing.Size(121, 21)
        Me.物件種類.TabIndex = 1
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
        Me.butDelete.Location = New System.Drawing.Point(20, 616)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(75, 28)
        Me.butDelete.TabIndex = 5
        Me.butDelete.Text = "削除"
        '
        'butCopy
        '
        Me.butCopy.BackColor = System.Drawing.Color.Silver
        Me.butCopy.Location = New System.Drawing.Point(108, 616)
        Me.butCopy.Name = "butCopy"
        Me.butCopy.Size = New System.Drawing.Size(124, 28)
        Me.butCopy.TabIndex = 6
        Me.butCopy.Text = "建物情報の複写"
        '
        'butHeya
        '
        Me.butHeya.BackColor = System.Drawing.Color.Silver
        Me.butHeya.Location = New System.Drawing.Point(268, 616)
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
        Me.Label33.TabIndex = 147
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
        Me.Label58.Location = New System.Drawing.Point(12, 480)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(533, 19)
        Me.Label58.TabIndex = 174
        Me.Label58.Text = "※郵便番号なしで住所ボタンを押すと所在地を新規検索します。"
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(208, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 12)
        Me.Label59.TabIndex = 208
        Me.Label59.Text = "※"
        '
        'frmBaibaiTatemono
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
        Me.Controls.Add(Me.物件種類)
        Me.Controls.Add(Me.tabIchiran)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBaibaiTatemono"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売買建物更新"
        Me.tabIchiran.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
