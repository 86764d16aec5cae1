Partial Class frmChintaiHeya
    Inherits jp.co.act.form.ComDataAdd

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.物件コード = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.枝番 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabIchiran = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.担当者 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.現況 = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.間取内訳 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.部屋の階 = New System.Windows.Forms.TextBox
        Me.Label166 = New System.Windows.Forms.Label
        Me.間取 = New System.Windows.Forms.ComboBox
        Me.間取部屋数 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label164 = New System.Windows.Forms.Label
        Me.部屋番号 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.その他費用１_名目 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.共益費 = New System.Windows.Forms.TextBox
        Me.賃料 = New System.Windows.Forms.TextBox
        Me.火災保険料期間_年 = New System.Windows.Forms.TextBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.仲介料_単位 = New System.Windows.Forms.ComboBox
        Me.仲介料 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.更新料_単位 = New System.Windows.Forms.ComboBox
        Me.更新料 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.償却金_単位 = New System.Windows.Forms.ComboBox
        Me.敷引_単位 = New System.Windows.Forms.ComboBox
        Me.償却金 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.敷引 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.敷金_単位 = New System.Windows.Forms.ComboBox
        Me.保証金_単位 = New System.Windows.Forms.ComboBox
        Me.敷金 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.保証金 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.礼金_単位 = New System.Windows.Forms.ComboBox
        Me.権利金_単位 = New System.Windows.Forms.ComboBox
        Me.礼金 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.権利金 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.管理費 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.加入保険 = New System.Windows.Forms.TextBox
        Me.駐車場料金 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.火災保険料 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.but物件公開日 = New System.Windows.Forms.Button
        Me.Label116 = New System.Windows.Forms.Label
        Me.物件公開日 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.設備備考 = New System.Windows.Forms.TextBox
        Me.Label173 = New System.Windows.Forms.Label
        Me.設備詳細 = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.契約期間_月 = New System.Windows.Forms.TextBox
        Me.契約期間_年 = New System.Windows.Forms.TextBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.契約期間 = New System.Windows.Forms.TextBox
        Me.引渡時期_旬 = New System.Windows.Forms.ComboBox
        Me.引渡時期 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.but引渡時期 = New System.Windows.Forms.Button
        Me.引渡条件 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.引渡時期_月 = New System.Windows.Forms.TextBox
        Me.引渡時期_年 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.セールスポイント５ = New System.Windows.Forms.TextBox
        Me.セールスポイント４ = New System.Windows.Forms.TextBox
        Me.セールスポイント３ = New System.Windows.Forms.TextBox
        Me.セールスポイント２ = New System.Windows.Forms.TextBox
        Me.セールスポイント１ = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.手数料分配割合_客付 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.手数料分配割合_元付 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.手数料負担割合_借主 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.手数料負担割合_貸主 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.提供会社手数料 = New System.Windows.Forms.ComboBox
        Me.提供会社取引態様 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.取引態様 = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.借地権種類 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.テラス面積 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.坪単価 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.専用庭 = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.ベランダ面積 = New System.Windows.Forms.TextBox
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.バルコニー面積 = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.建物専有面積_坪 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.建物専有面積_ｍ2 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.butUpdate = New System.Windows.Forms.Button
        Me.butClosed = New System.Windows.Forms.Button
        Me.butCopy = New System.Windows.Forms.Button
        Me.butDelete = New System.Windows.Forms.Button
        Me.tabIchiran.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '物件コード
        Me.物件コード.Enabled = False
        Me.物件コード.Location = New System.Drawing.Point(88, 20)
        Me.物件コード.MaxLength = 10
        Me.物件コード.Name = "物件コード"
        Me.物件コード.ReadOnly = True
        Me.物件コード.TabIndex = 0
        Me.物件コード.TabStop = False
        Me.物件コード.Tag = "Key"
        Me.物件コード.Text = ""
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "物件コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '枝番
        Me.枝番.Enabled = False
        Me.枝番.Location = New System.Drawing.Point(88, 44)
        Me.枝番.MaxLength = 10
        Me.枝番.Name = "枝番"
        Me.枝番.ReadOnly = True
        Me.枝番.TabIndex = 1
        Me.枝番.TabStop = False
        Me.枝番.Tag = "Key"
        Me.枝番.Text = ""
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "枝番"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tabIchiran
        Me.tabIchiran.Controls.Add(Me.TabPage1)
        Me.tabIchiran.Controls.Add(Me.TabPage2)
        Me.tabIchiran.Location = New System.Drawing.Point(28, 76)
        Me.tabIchiran.Name = "tabIchiran"
        Me.tabIchiran.SelectedIndex = 0
        Me.tabIchiran.Size = New System.Drawing.Size(844, 536)
        Me.tabIchiran.TabIndex = 2
        'TabPage1
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.but物件公開日)
        Me.TabPage1.Controls.Add(Me.Label116)
        Me.TabPage1.Controls.Add(Me.物件公開日)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(836, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "区画情報１"
        'Label17
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(20, 488)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(708, 20)
        Me.Label17.TabIndex = 166
        Me.Label17.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.担当者)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.現況)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Controls.Add(Me.間取内訳)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.部屋の階)
        Me.GroupBox9.Controls.Add(Me.Label166)
        Me.GroupBox9.Controls.Add(Me.間取)
        Me.GroupBox9.Controls.Add(Me.間取部屋数)
        Me.GroupBox9.Controls.Add(Me.Label98)
        Me.GroupBox9.Controls.Add(Me.Label164)
        Me.GroupBox9.Controls.Add(Me.部屋番号)
        Me.GroupBox9.Location = New System.Drawing.Point(24, 308)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(796, 88)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        '担当者
        Me.担当者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.担当者.Location = New System.Drawing.Point(608, 48)
        Me.担当者.MaxLength = 30
        Me.担当者.Name = "担当者"
        Me.担当者.Size = New System.Drawing.Size(172, 20)
        Me.担当者.TabIndex = 7
        Me.担当者.Tag = ""
        Me.担当者.Text = ""
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(560, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 16)
        Me.Label24.TabIndex = 193
        Me.Label24.Text = "担当者"
        '現況
        Me.現況.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.現況.Location = New System.Drawing.Point(608, 20)
        Me.現況.MaxLength = 8
        Me.現況.Name = "現況"
        Me.現況.Size = New System.Drawing.Size(80, 21)
        Me.現況.TabIndex = 3
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(576, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 16)
        Me.Label46.TabIndex = 191
        Me.Label46.Text = "現況"
        '間取内訳
        Me.間取内訳.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.間取内訳.Location = New System.Drawing.Point(228, 48)
        Me.間取内訳.MaxLength = 255
        Me.間取内訳.Multiline = True
        Me.間取内訳.Name = "間取内訳"
        Me.間取内訳.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.間取内訳.Size = New System.Drawing.Size(308, 32)
        Me.間取内訳.TabIndex = 6
        Me.間取内訳.Tag = ""
        Me.間取内訳.Text = ""
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(168, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 16)
        Me.Label42.TabIndex = 189
        Me.Label42.Text = "間取内訳"
        '部屋の階
        Me.部屋の階.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.部屋の階.Location = New System.Drawing.Point(280, 20)
        Me.部屋の階.MaxLength = 3
        Me.部屋の階.Name = "部屋の階"
        Me.部屋の階.Size = New System.Drawing.Size(52, 20)
        Me.部屋の階.TabIndex = 1
        Me.部屋の階.Tag = ",#"
        Me.部屋の階.Text = ""
        Me.部屋の階.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label166
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(220, 24)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(58, 16)
        Me.Label166.TabIndex = 187
        Me.Label166.Text = "部屋の階"
        '間取
        Me.間取.Location = New System.Drawing.Point(108, 48)
        Me.間取.MaxLength = 8
        Me.間取.Name = "間取"
        Me.間取.Size = New System.Drawing.Size(52, 21)
        Me.間取.TabIndex = 5
        '間取部屋数
        Me.間取部屋数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.間取部屋数.Location = New System.Drawing.Point(76, 48)
        Me.間取部屋数.MaxLength = 3
        Me.間取部屋数.Name = "間取部屋数"
        Me.間取部屋数.Size = New System.Drawing.Size(32, 20)
        Me.間取部屋数.TabIndex = 4
        Me.間取部屋数.Tag = ",0"
        Me.間取部屋数.Text = ""
        Me.間取部屋数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label98
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(44, 52)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(32, 16)
        Me.Label98.TabIndex = 177
        Me.Label98.Text = "間取"
        'Label164
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(16, 24)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(58, 16)
        Me.Label164.TabIndex = 165
        Me.Label164.Text = "部屋番号"
        '部屋番号
        Me.部屋番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.部屋番号.Location = New System.Drawing.Point(76, 20)
        Me.部屋番号.MaxLength = 32
        Me.部屋番号.Name = "部屋番号"
        Me.部屋番号.Size = New System.Drawing.Size(132, 20)
        Me.部屋番号.TabIndex = 0
        Me.部屋番号.Tag = ""
        Me.部屋番号.Text = ""
        Me.部屋番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(196, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 16)
        Me.Label29.TabIndex = 124
        Me.Label29.Text = "yyyy/mm/dd"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.その他費用１_名目)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 400)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(796, 68)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "その他費用"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(28, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 181
        Me.Label12.Text = "名目１"
        'その他費用１_名目
        Me.その他費用１_名目.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.その他費用１_名目.Location = New System.Drawing.Point(76, 20)
        Me.その他費用１_名目.MaxLength = 50
        Me.その他費用１_名目.Multiline = True
        Me.その他費用１_名目.Name = "その他費用１_名目"
        Me.その他費用１_名目.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.その他費用１_名目.Size = New System.Drawing.Size(328, 32)
        Me.その他費用１_名目.TabIndex = 0
        Me.その他費用１_名目.Tag = ""
        Me.その他費用１_名目.Text = ""
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.共益費)
        Me.GroupBox2.Controls.Add(Me.賃料)
        Me.GroupBox2.Controls.Add(Me.火災保険料期間_年)
        Me.GroupBox2.Controls.Add(Me.Label119)
        Me.GroupBox2.Controls.Add(Me.Label120)
        Me.GroupBox2.Controls.Add(Me.仲介料_単位)
        Me.GroupBox2.Controls.Add(Me.仲介料)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.更新料_単位)
        Me.GroupBox2.Controls.Add(Me.更新料)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.償却金_単位)
        Me.GroupBox2.Controls.Add(Me.敷引_単位)
        Me.GroupBox2.Controls.Add(Me.償却金)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.敷引)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.敷金_単位)
        Me.GroupBox2.Controls.Add(Me.保証金_単位)
        Me.GroupBox2.Controls.Add(Me.敷金)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.保証金)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.礼金_単位)
        Me.GroupBox2.Controls.Add(Me.権利金_単位)
        Me.GroupBox2.Controls.Add(Me.礼金)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.権利金)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.管理費)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label90)
        Me.GroupBox2.Controls.Add(Me.加入保険)
        Me.GroupBox2.Controls.Add(Me.駐車場料金)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label117)
        Me.GroupBox2.Controls.Add(Me.Label118)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.火災保険料)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(796, 264)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "費用"
        '共益費
        Me.共益費.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.共益費.Location = New System.Drawing.Point(112, 52)
        Me.共益費.MaxLength = 9
        Me.共益費.Name = "共益費"
        Me.共益費.Size = New System.Drawing.Size(104, 20)
        Me.共益費.TabIndex = 2
        Me.共益費.Tag = ",#,###"
        Me.共益費.Text = ""
        Me.共益費.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '賃料
        Me.賃料.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.賃料.Location = New System.Drawing.Point(112, 20)
        Me.賃料.MaxLength = 9
        Me.賃料.Name = "賃料"
        Me.賃料.Size = New System.Drawing.Size(104, 23)
        Me.賃料.TabIndex = 0
        Me.賃料.Tag = ",#,###"
        Me.賃料.Text = ""
        Me.賃料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '火災保険料期間_年
        Me.火災保険料期間_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.火災保険料期間_年.Location = New System.Drawing.Point(112, 208)
        Me.火災保険料期間_年.MaxLength = 4
        Me.火災保険料期間_年.Name = "火災保険料期間_年"
        Me.火災保険料期間_年.Size = New System.Drawing.Size(40, 20)
        Me.火災保険料期間_年.TabIndex = 39
        Me.火災保険料期間_年.Tag = ",#"
        Me.火災保険料期間_年.Text = ""
        Me.火災保険料期間_年.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label119
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(156, 212)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(18, 16)
        Me.Label119.TabIndex = 236
        Me.Label119.Text = "年"
        'Label120
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(12, 212)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(99, 16)
        Me.Label120.TabIndex = 237
        Me.Label120.Text = "火災保険料期間"
        '仲介料_単位
        Me.仲介料_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.仲介料_単位.Location = New System.Drawing.Point(584, 124)
        Me.仲介料_単位.MaxLength = 4
        Me.仲介料_単位.Name = "仲介料_単位"
        Me.仲介料_単位.Size = New System.Drawing.Size(52, 21)
        Me.仲介料_単位.TabIndex = 27
        '仲介料
        Me.仲介料.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.仲介料.Location = New System.Drawing.Point(476, 124)
        Me.仲介料.MaxLength = 12
        Me.仲介料.Name = "仲介料"
        Me.仲介料.Size = New System.Drawing.Size(104, 20)
        Me.仲介料.TabIndex = 26
        Me.仲介料.Tag = ",0.0"
        Me.仲介料.Text = ""
        Me.仲介料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(428, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 16)
        Me.Label7.TabIndex = 232
        Me.Label7.Text = "仲介料"
        '更新料_単位
        Me.更新料_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.更新料_単位.Location = New System.Drawing.Point(220, 124)
        Me.更新料_単位.MaxLength = 4
        Me.更新料_単位.Name = "更新料_単位"
        Me.更新料_単位.Size = New System.Drawing.Size(52, 21)
        Me.更新料_単位.TabIndex = 23
        '更新料
        Me.更新料.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.更新料.Location = New System.Drawing.Point(112, 124)
        Me.更新料.MaxLength = 12
        Me.更新料.Name = "更新料"
        Me.更新料.Size = New System.Drawing.Size(104, 20)
        Me.更新料.TabIndex = 22
        Me.更新料.Tag = ",0.0"
        Me.更新料.Text = ""
        Me.更新料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(64, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 16)
        Me.Label5.TabIndex = 227
        Me.Label5.Text = "更新料"
        '償却金_単位
        Me.償却金_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.償却金_単位.Location = New System.Drawing.Point(584, 148)
        Me.償却金_単位.MaxLength = 4
        Me.償却金_単位.Name = "償却金_単位"
        Me.償却金_単位.Size = New System.Drawing.Size(52, 21)
        Me.償却金_単位.TabIndex = 33
        '敷引_単位
        Me.敷引_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.敷引_単位.Location = New System.Drawing.Point(220, 148)
        Me.敷引_単位.MaxLength = 4
        Me.敷引_単位.Name = "敷引_単位"
        Me.敷引_単位.Size = New System.Drawing.Size(52, 21)
        Me.敷引_単位.TabIndex = 31
        '償却金
        Me.償却金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.償却金.Location = New System.Drawing.Point(476, 148)
        Me.償却金.MaxLength = 12
        Me.償却金.Name = "償却金"
        Me.償却金.Size = New System.Drawing.Size(104, 20)
        Me.償却金.TabIndex = 32
        Me.償却金.Tag = ",0.0"
        Me.償却金.Text = ""
        Me.償却金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(428, 152)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 16)
        Me.Label34.TabIndex = 220
        Me.Label34.Text = "償却金"
        '敷引
        Me.敷引.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.敷引.Location = New System.Drawing.Point(112, 148)
        Me.敷引.MaxLength = 12
        Me.敷引.Name = "敷引"
        Me.敷引.Size = New System.Drawing.Size(104, 20)
        Me.敷引.TabIndex = 30
        Me.敷引.Tag = ",0.0"
        Me.敷引.Text = ""
        Me.敷引.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(76, 152)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(32, 16)
        Me.Label35.TabIndex = 217
        Me.Label35.Text = "敷引"
        '敷金_単位
        Me.敷金_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.敷金_単位.Location = New System.Drawing.Point(584, 100)
        Me.敷金_単位.MaxLength = 4
        Me.敷金_単位.Name = "敷金_単位"
        Me.敷金_単位.Size = New System.Drawing.Size(52, 21)
        Me.敷金_単位.TabIndex = 20
        '保証金_単位
        Me.保証金_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.保証金_単位.Location = New System.Drawing.Point(220, 100)
        Me.保証金_単位.MaxLength = 4
        Me.保証金_単位.Name = "保証金_単位"
        Me.保証金_単位.Size = New System.Drawing.Size(52, 21)
        Me.保証金_単位.TabIndex = 17
        '敷金
        Me.敷金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.敷金.Location = New System.Drawing.Point(476, 100)
        Me.敷金.MaxLength = 12
        Me.敷金.Name = "敷金"
        Me.敷金.Size = New System.Drawing.Size(104, 20)
        Me.敷金.TabIndex = 19
        Me.敷金.Tag = ",0.0"
        Me.敷金.Text = ""
        Me.敷金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(440, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "敷金"
        '保証金
        Me.保証金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.保証金.Location = New System.Drawing.Point(112, 100)
        Me.保証金.MaxLength = 12
        Me.保証金.Name = "保証金"
        Me.保証金.Size = New System.Drawing.Size(104, 20)
        Me.保証金.TabIndex = 16
        Me.保証金.Tag = ",0.0"
        Me.保証金.Text = ""
        Me.保証金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(64, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 16)
        Me.Label33.TabIndex = 207
        Me.Label33.Text = "保証金"
        '礼金_単位
        Me.礼金_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.礼金_単位.Location = New System.Drawing.Point(584, 76)
        Me.礼金_単位.MaxLength = 4
        Me.礼金_単位.Name = "礼金_単位"
        Me.礼金_単位.Size = New System.Drawing.Size(52, 21)
        Me.礼金_単位.TabIndex = 13
        '権利金_単位
        Me.権利金_単位.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.権利金_単位.Location = New System.Drawing.Point(220, 76)
        Me.権利金_単位.MaxLength = 4
        Me.権利金_単位.Name = "権利金_単位"
        Me.権利金_単位.Size = New System.Drawing.Size(52, 21)
        Me.権利金_単位.TabIndex = 9
        '礼金
        Me.礼金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.礼金.Location = New System.Drawing.Point(476, 76)
        Me.礼金.MaxLength = 12
        Me.礼金.Name = "礼金"
        Me.礼金.Size = New System.Drawing.Size(104, 20)
        Me.礼金.TabIndex = 12
        Me.礼金.Tag = ",0.0"
        Me.礼金.Text = ""
        Me.礼金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(440, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "礼金"
        '権利金
        Me.権利金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.権利金.Location = New System.Drawing.Point(112, 76)
        Me.権利金.MaxLength = 12
        Me.権利金.Name = "権利金"
        Me.権利金.Size = New System.Drawing.Size(104, 20)
        Me.権利金.TabIndex = 8
        Me.権利金.Tag = ",0.0"
        Me.権利金.Text = ""
        Me.権利金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(64, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 16)
        Me.Label32.TabIndex = 195
        Me.Label32.Text = "権利金"
        '管理費
        Me.管理費.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.管理費.Location = New System.Drawing.Point(476, 52)
        Me.管理費.MaxLength = 9
        Me.管理費.Name = "管理費"
        Me.管理費.Size = New System.Drawing.Size(104, 20)
        Me.管理費.TabIndex = 5
        Me.管理費.Tag = ",#,###"
        Me.管理費.Text = ""
        Me.管理費.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(428, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 16)
        Me.Label30.TabIndex = 190
        Me.Label30.Text = "管理費"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(580, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 16)
        Me.Label31.TabIndex = 191
        Me.Label31.Text = "円"
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(52, 236)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(58, 16)
        Me.Label90.TabIndex = 179
        Me.Label90.Text = "加入保険"
        '加入保険
        Me.加入保険.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.加入保険.Location = New System.Drawing.Point(112, 232)
        Me.加入保険.MaxLength = 50
        Me.加入保険.Name = "加入保険"
        Me.加入保険.Size = New System.Drawing.Size(268, 20)
        Me.加入保険.TabIndex = 37
        Me.加入保険.Tag = ""
        Me.加入保険.Text = ""
        '駐車場料金
        Me.駐車場料金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.駐車場料金.Location = New System.Drawing.Point(112, 172)
        Me.駐車場料金.MaxLength = 9
        Me.駐車場料金.Name = "駐車場料金"
        Me.駐車場料金.Size = New System.Drawing.Size(104, 20)
        Me.駐車場料金.TabIndex = 35
        Me.駐車場料金.Tag = ",#,###"
        Me.駐車場料金.Text = ""
        Me.駐車場料金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(216, 176)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 16)
        Me.Label20.TabIndex = 147
        Me.Label20.Text = "円"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(36, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 148
        Me.Label21.Text = "駐車場料金"
        'Label117
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label117.Location = New System.Drawing.Point(216, 24)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(22, 19)
        Me.Label117.TabIndex = 119
        Me.Label117.Text = "円"
        'Label118
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label118.Location = New System.Drawing.Point(72, 24)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(39, 19)
        Me.Label118.TabIndex = 120
        Me.Label118.Text = "賃料"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(64, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "共益費"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(216, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 16)
        Me.Label6.TabIndex = 127
        Me.Label6.Text = "円"
        '火災保険料
        Me.火災保険料.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.火災保険料.Location = New System.Drawing.Point(256, 208)
        Me.火災保険料.MaxLength = 11
        Me.火災保険料.Name = "火災保険料"
        Me.火災保険料.Size = New System.Drawing.Size(104, 20)
        Me.火災保険料.TabIndex = 40
        Me.火災保険料.Tag = ",#,###"
        Me.火災保険料.Text = ""
        Me.火災保険料.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(360, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 16)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "円"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(184, 212)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "火災保険料"
        'but物件公開日
        Me.but物件公開日.Location = New System.Drawing.Point(176, 8)
        Me.but物件公開日.Name = "but物件公開日"
        Me.but物件公開日.Size = New System.Drawing.Size(20, 20)
        Me.but物件公開日.TabIndex = 1
        Me.but物件公開日.Text = "▼"
        'Label116
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(28, 12)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(72, 16)
        Me.Label116.TabIndex = 91
        Me.Label116.Text = "物件公開日"
        '物件公開日
        Me.物件公開日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.物件公開日.Location = New System.Drawing.Point(100, 8)
        Me.物件公開日.MaxLength = 10
        Me.物件公開日.Name = "物件公開日"
        Me.物件公開日.Size = New System.Drawing.Size(76, 20)
        Me.物件公開日.TabIndex = 0
        Me.物件公開日.Tag = ""
        Me.物件公開日.Text = ""
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(836, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "区画情報２"
        'Label18
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(20, 488)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(708, 20)
        Me.Label18.TabIndex = 166
        Me.Label18.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.設備備考)
        Me.GroupBox5.Controls.Add(Me.Label173)
        Me.GroupBox5.Controls.Add(Me.設備詳細)
        Me.GroupBox5.Location = New System.Drawing.Point(332, 92)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(480, 88)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "設備"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 16)
        Me.Label15.TabIndex = 166
        Me.Label15.Text = "設備備考"
        '設備備考
        Me.設備備考.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.設備備考.Location = New System.Drawing.Point(116, 48)
        Me.設備備考.MaxLength = 50
        Me.設備備考.Multiline = True
        Me.設備備考.Name = "設備備考"
        Me.設備備考.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.設備備考.Size = New System.Drawing.Size(352, 32)
        Me.設備備考.TabIndex = 2
        Me.設備備考.Tag = ""
        Me.設備備考.Text = ""
        'Label173
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(52, 16)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(58, 16)
        Me.Label173.TabIndex = 162
        Me.Label173.Text = "設備詳細"
        '設備詳細
        Me.設備詳細.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.設備詳細.Location = New System.Drawing.Point(116, 12)
        Me.設備詳細.MaxLength = 50
        Me.設備詳細.Multiline = True
        Me.設備詳細.Name = "設備詳細"
        Me.設備詳細.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.設備詳細.Size = New System.Drawing.Size(352, 32)
        Me.設備詳細.TabIndex = 1
        Me.設備詳細.Tag = ""
        Me.設備詳細.Text = ""
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.契約期間_月)
        Me.GroupBox8.Controls.Add(Me.契約期間_年)
        Me.GroupBox8.Controls.Add(Me.Label156)
        Me.GroupBox8.Controls.Add(Me.契約期間)
        Me.GroupBox8.Controls.Add(Me.引渡時期_旬)
        Me.GroupBox8.Controls.Add(Me.引渡時期)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.but引渡時期)
        Me.GroupBox8.Controls.Add(Me.引渡条件)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.引渡時期_月)
        Me.GroupBox8.Controls.Add(Me.引渡時期_年)
        Me.GroupBox8.Location = New System.Drawing.Point(20, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(452, 76)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(360, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "ヶ月"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(304, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 16)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "年"
        '契約期間_月
        Me.契約期間_月.BackColor = System.Drawing.SystemColors.Window
        Me.契約期間_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.契約期間_月.Location = New System.Drawing.Point(324, 44)
        Me.契約期間_月.MaxLength = 2
        Me.契約期間_月.Name = "契約期間_月"
        Me.契約期間_月.Size = New System.Drawing.Size(32, 20)
        Me.契約期間_月.TabIndex = 5
        Me.契約期間_月.Tag = ",#"
        Me.契約期間_月.Text = ""
        '契約期間_年
        Me.契約期間_年.BackColor = System.Drawing.SystemColors.Window
        Me.契約期間_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.契約期間_年.Location = New System.Drawing.Point(256, 44)
        Me.契約期間_年.MaxLength = 4
        Me.契約期間_年.Name = "契約期間_年"
        Me.契約期間_年.Size = New System.Drawing.Size(44, 20)
        Me.契約期間_年.TabIndex = 4
        Me.契約期間_年.Tag = ",#"
        Me.契約期間_年.Text = ""
        'Label156
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(196, 48)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(58, 16)
        Me.Label156.TabIndex = 129
        Me.Label156.Text = "契約期間"
        '契約期間
        Me.契約期間.Enabled = False
        Me.契約期間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.契約期間.Location = New System.Drawing.Point(408, 44)
        Me.契約期間.MaxLength = 7
        Me.契約期間.Name = "契約期間"
        Me.契約期間.Size = New System.Drawing.Size(32, 20)
        Me.契約期間.TabIndex = 8
        Me.契約期間.Tag = "×"
        Me.契約期間.Text = ""
        Me.契約期間.Visible = False
        '引渡時期_旬
        Me.引渡時期_旬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.引渡時期_旬.Location = New System.Drawing.Point(392, 20)
        Me.引渡時期_旬.MaxLength = 4
        Me.引渡時期_旬.Name = "引渡時期_旬"
        Me.引渡時期_旬.Size = New System.Drawing.Size(52, 21)
        Me.引渡時期_旬.TabIndex = 3
        '引渡時期
        Me.引渡時期.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡時期.Location = New System.Drawing.Point(256, 20)
        Me.引渡時期.MaxLength = 7
        Me.引渡時期.Name = "引渡時期"
        Me.引渡時期.Size = New System.Drawing.Size(56, 20)
        Me.引渡時期.TabIndex = 1
        Me.引渡時期.Tag = "×"
        Me.引渡時期.Text = ""
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(332, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 16)
        Me.Label25.TabIndex = 123
        Me.Label25.Text = "yyyy/mm"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(196, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 16)
        Me.Label26.TabIndex = 122
        Me.Label26.Text = "引渡時期"
        'but引渡時期
        Me.but引渡時期.Location = New System.Drawing.Point(312, 20)
        Me.but引渡時期.Name = "but引渡時期"
        Me.but引渡時期.Size = New System.Drawing.Size(20, 20)
        Me.but引渡時期.TabIndex = 2
        Me.but引渡時期.Text = "▼"
        '引渡条件
        Me.引渡条件.Location = New System.Drawing.Point(76, 20)
        Me.引渡条件.MaxLength = 10
        Me.引渡条件.Name = "引渡条件"
        Me.引渡条件.Size = New System.Drawing.Size(116, 21)
        Me.引渡条件.TabIndex = 0
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(58, 16)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "引渡条件"
        '引渡時期_月
        Me.引渡時期_月.Enabled = False
        Me.引渡時期_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡時期_月.Location = New System.Drawing.Point(88, 44)
        Me.引渡時期_月.MaxLength = 2
        Me.引渡時期_月.Name = "引渡時期_月"
        Me.引渡時期_月.ReadOnly = True
        Me.引渡時期_月.Size = New System.Drawing.Size(20, 20)
        Me.引渡時期_月.TabIndex = 5
        Me.引渡時期_月.TabStop = False
        Me.引渡時期_月.Tag = ""
        Me.引渡時期_月.Text = ""
        Me.引渡時期_月.Visible = False
        '引渡時期_年
        Me.引渡時期_年.Enabled = False
        Me.引渡時期_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.引渡時期_年.Location = New System.Drawing.Point(52, 44)
        Me.引渡時期_年.MaxLength = 4
        Me.引渡時期_年.Name = "引渡時期_年"
        Me.引渡時期_年.ReadOnly = True
        Me.引渡時期_年.Size = New System.Drawing.Size(36, 20)
        Me.引渡時期_年.TabIndex = 4
        Me.引渡時期_年.TabStop = False
        Me.引渡時期_年.Tag = ""
        Me.引渡時期_年.Text = ""
        Me.引渡時期_年.Visible = False
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.セールスポイント５)
        Me.GroupBox1.Controls.Add(Me.セールスポイント４)
        Me.GroupBox1.Controls.Add(Me.セールスポイント３)
        Me.GroupBox1.Controls.Add(Me.セールスポイント２)
        Me.GroupBox1.Controls.Add(Me.セールスポイント１)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 336)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(792, 148)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "セールスポイント"
        'セールスポイント５
        Me.セールスポイント５.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント５.Location = New System.Drawing.Point(36, 116)
        Me.セールスポイント５.MaxLength = 100
        Me.セールスポイント５.Name = "セールスポイント５"
        Me.セールスポイント５.Size = New System.Drawing.Size(744, 20)
        Me.セールスポイント５.TabIndex = 4
        Me.セールスポイント５.Tag = ""
        Me.セールスポイント５.Text = ""
        'セールスポイント４
        Me.セールスポイント４.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント４.Location = New System.Drawing.Point(36, 92)
        Me.セールスポイント４.MaxLength = 100
        Me.セールスポイント４.Name = "セールスポイント４"
        Me.セールスポイント４.Size = New System.Drawing.Size(744, 20)
        Me.セールスポイント４.TabIndex = 3
        Me.セールスポイント４.Tag = ""
        Me.セールスポイント４.Text = ""
        'セールスポイント３
        Me.セールスポイント３.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント３.Location = New System.Drawing.Point(36, 68)
        Me.セールスポイント３.MaxLength = 100
        Me.セールスポイント３.Name = "セールスポイント３"
        Me.セールスポイント３.Size = New System.Drawing.Size(744, 20)
        Me.セールスポイント３.TabIndex = 2
        Me.セールスポイント３.Tag = ""
        Me.セールスポイント３.Text = ""
        'セールスポイント２
        Me.セールスポイント２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント２.Location = New System.Drawing.Point(36, 44)
        Me.セールスポイント２.MaxLength = 100
        Me.セールスポイント２.Name = "セールスポイント２"
        Me.セールスポイント２.Size = New System.Drawing.Size(744, 20)
        Me.セールスポイント２.TabIndex = 1
        Me.セールスポイント２.Tag = ""
        Me.セールスポイント２.Text = ""
        'セールスポイント１
        Me.セールスポイント１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.セールスポイント１.Location = New System.Drawing.Point(36, 20)
        Me.セールスポイント１.MaxLength = 100
        Me.セールスポイント１.Name = "セールスポイント１"
        Me.セールスポイント１.Size = New System.Drawing.Size(744, 20)
        Me.セールスポイント１.TabIndex = 0
        Me.セールスポイント１.Tag = ""
        Me.セールスポイント１.Text = ""
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.手数料分配割合_客付)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.手数料分配割合_元付)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.手数料負担割合_借主)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.手数料負担割合_貸主)
        Me.GroupBox7.Location = New System.Drawing.Point(332, 188)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(480, 136)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "手数料割合"
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(16, 100)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(99, 16)
        Me.Label49.TabIndex = 79
        Me.Label49.Text = "分配割合・客付"
        '手数料分配割合_客付
        Me.手数料分配割合_客付.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.手数料分配割合_客付.Location = New System.Drawing.Point(116, 100)
        Me.手数料分配割合_客付.MaxLength = 50
        Me.手数料分配割合_客付.Name = "手数料分配割合_客付"
        Me.手数料分配割合_客付.Size = New System.Drawing.Size(52, 20)
        Me.手数料分配割合_客付.TabIndex = 3
        Me.手数料分配割合_客付.Tag = ""
        Me.手数料分配割合_客付.Text = ""
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(16, 80)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(99, 16)
        Me.Label48.TabIndex = 77
        Me.Label48.Text = "分配割合・元付"
        '手数料分配割合_元付
        Me.手数料分配割合_元付.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.手数料分配割合_元付.Location = New System.Drawing.Point(116, 76)
        Me.手数料分配割合_元付.MaxLength = 50
        Me.手数料分配割合_元付.Name = "手数料分配割合_元付"
        Me.手数料分配割合_元付.Size = New System.Drawing.Size(52, 20)
        Me.手数料分配割合_元付.TabIndex = 2
        Me.手数料分配割合_元付.Tag = ""
        Me.手数料分配割合_元付.Text = ""
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(16, 44)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(99, 16)
        Me.Label47.TabIndex = 75
        Me.Label47.Text = "負担割合・借主"
        '手数料負担割合_借主
        Me.手数料負担割合_借主.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.手数料負担割合_借主.Location = New System.Drawing.Point(116, 44)
        Me.手数料負担割合_借主.MaxLength = 50
        Me.手数料負担割合_借主.Name = "手数料負担割合_借主"
        Me.手数料負担割合_借主.Size = New System.Drawing.Size(52, 20)
        Me.手数料負担割合_借主.TabIndex = 1
        Me.手数料負担割合_借主.Tag = ""
        Me.手数料負担割合_借主.Text = ""
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 16)
        Me.Label28.TabIndex = 73
        Me.Label28.Text = "負担割合・貸主"
        '手数料負担割合_貸主
        Me.手数料負担割合_貸主.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.手数料負担割合_貸主.Location = New System.Drawing.Point(116, 20)
        Me.手数料負担割合_貸主.MaxLength = 50
        Me.手数料負担割合_貸主.Name = "手数料負担割合_貸主"
        Me.手数料負担割合_貸主.Size = New System.Drawing.Size(52, 20)
        Me.手数料負担割合_貸主.TabIndex = 0
        Me.手数料負担割合_貸主.Tag = ""
        Me.手数料負担割合_貸主.Text = ""
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Controls.Add(Me.提供会社手数料)
        Me.GroupBox6.Controls.Add(Me.提供会社取引態様)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.取引態様)
        Me.GroupBox6.Location = New System.Drawing.Point(484, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(328, 76)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(12, 48)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(112, 16)
        Me.Label70.TabIndex = 82
        Me.Label70.Text = "提供会社取引態様"
        'Label76
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(28, 24)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(99, 16)
        Me.Label76.TabIndex = 80
        Me.Label76.Text = "提供会社手数料"
        '提供会社手数料
        Me.提供会社手数料.Location = New System.Drawing.Point(128, 20)
        Me.提供会社手数料.MaxLength = 10
        Me.提供会社手数料.Name = "提供会社手数料"
        Me.提供会社手数料.Size = New System.Drawing.Size(112, 21)
        Me.提供会社手数料.TabIndex = 0
        '提供会社取引態様
        Me.提供会社取引態様.Location = New System.Drawing.Point(128, 44)
        Me.提供会社取引態様.MaxLength = 4
        Me.提供会社取引態様.Name = "提供会社取引態様"
        Me.提供会社取引態様.Size = New System.Drawing.Size(52, 21)
        Me.提供会社取引態様.TabIndex = 1
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(204, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 16)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "取引態様"
        '取引態様
        Me.取引態様.Location = New System.Drawing.Point(264, 44)
        Me.取引態様.MaxLength = 4
        Me.取引態様.Name = "取引態様"
        Me.取引態様.Size = New System.Drawing.Size(52, 21)
        Me.取引態様.TabIndex = 2
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.借地権種類)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.テラス面積)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.坪単価)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.専用庭)
        Me.GroupBox4.Controls.Add(Me.Label151)
        Me.GroupBox4.Controls.Add(Me.Label152)
        Me.GroupBox4.Controls.Add(Me.ベランダ面積)
        Me.GroupBox4.Controls.Add(Me.Label147)
        Me.GroupBox4.Controls.Add(Me.Label148)
        Me.GroupBox4.Controls.Add(Me.バルコニー面積)
        Me.GroupBox4.Controls.Add(Me.Label149)
        Me.GroupBox4.Controls.Add(Me.Label150)
        Me.GroupBox4.Controls.Add(Me.建物専有面積_坪)
        Me.GroupBox4.Controls.Add(Me.Label141)
        Me.GroupBox4.Controls.Add(Me.建物専有面積_ｍ2)
        Me.GroupBox4.Controls.Add(Me.Label143)
        Me.GroupBox4.Controls.Add(Me.Label144)
        Me.GroupBox4.Location = New System.Drawing.Point(20, 92)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(292, 232)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '借地権種類
        Me.借地権種類.Location = New System.Drawing.Point(88, 24)
        Me.借地権種類.MaxLength = 20
        Me.借地権種類.Name = "借地権種類"
        Me.借地権種類.Size = New System.Drawing.Size(166, 21)
        Me.借地権種類.TabIndex = 0
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 198
        Me.Label14.Text = "借地権種類"
        'テラス面積
        Me.テラス面積.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.テラス面積.Location = New System.Drawing.Point(88, 176)
        Me.テラス面積.MaxLength = 7
        Me.テラス面積.Name = "テラス面積"
        Me.テラス面積.Size = New System.Drawing.Size(68, 20)
        Me.テラス面積.TabIndex = 6
        Me.テラス面積.Tag = ",#.##"
        Me.テラス面積.Text = ""
        Me.テラス面積.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(156, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(18, 16)
        Me.Label44.TabIndex = 196
        Me.Label44.Text = "㎡"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(40, 180)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 16)
        Me.Label45.TabIndex = 195
        Me.Label45.Text = "テラス"
        '坪単価
        Me.坪単価.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.坪単価.Location = New System.Drawing.Point(88, 96)
        Me.坪単価.MaxLength = 7
        Me.坪単価.Name = "坪単価"
        Me.坪単価.Size = New System.Drawing.Size(68, 20)
        Me.坪単価.TabIndex = 3
        Me.坪単価.Tag = ",#,###"
        Me.坪単価.Text = ""
        Me.坪単価.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(156, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 16)
        Me.Label16.TabIndex = 192
        Me.Label16.Text = "万円／坪"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(40, 100)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 16)
        Me.Label43.TabIndex = 193
        Me.Label43.Text = "坪単価"
        '専用庭
        Me.専用庭.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専用庭.Location = New System.Drawing.Point(88, 200)
        Me.専用庭.MaxLength = 9
        Me.専用庭.Name = "専用庭"
        Me.専用庭.Size = New System.Drawing.Size(68, 20)
        Me.専用庭.TabIndex = 7
        Me.専用庭.Tag = ",#.##"
        Me.専用庭.Text = ""
        Me.専用庭.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label151
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(156, 204)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(18, 16)
        Me.Label151.TabIndex = 130
        Me.Label151.Text = "㎡"
        'Label152
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(40, 204)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(45, 16)
        Me.Label152.TabIndex = 128
        Me.Label152.Text = "専用庭"
        'ベランダ面積
        Me.ベランダ面積.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ベランダ面積.Location = New System.Drawing.Point(88, 152)
        Me.ベランダ面積.MaxLength = 7
        Me.ベランダ面積.Name = "ベランダ面積"
        Me.ベランダ面積.Size = New System.Drawing.Size(68, 20)
        Me.ベランダ面積.TabIndex = 5
        Me.ベランダ面積.Tag = ",#.##"
        Me.ベランダ面積.Text = ""
        Me.ベランダ面積.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label147
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(156, 156)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(18, 16)
        Me.Label147.TabIndex = 127
        Me.Label147.Text = "㎡"
        'Label148
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(28, 156)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(58, 16)
        Me.Label148.TabIndex = 125
        Me.Label148.Text = "ベランダ"
        'バルコニー面積
        Me.バルコニー面積.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.バルコニー面積.Location = New System.Drawing.Point(88, 128)
        Me.バルコニー面積.MaxLength = 7
        Me.バルコニー面積.Name = "バルコニー面積"
        Me.バルコニー面積.Size = New System.Drawing.Size(68, 20)
        Me.バルコニー面積.TabIndex = 4
        Me.バルコニー面積.Tag = ",#.##"
        Me.バルコニー面積.Text = ""
        Me.バルコニー面積.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label149
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(156, 132)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(18, 16)
        Me.Label149.TabIndex = 123
        Me.Label149.Text = "㎡"
        'Label150
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(16, 132)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(72, 16)
        Me.Label150.TabIndex = 124
        Me.Label150.Text = "バルコニー"
        '建物専有面積_坪
        Me.建物専有面積_坪.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物専有面積_坪.Location = New System.Drawing.Point(180, 68)
        Me.建物専有面積_坪.MaxLength = 9
        Me.建物専有面積_坪.Name = "建物専有面積・坪"
        Me.建物専有面積_坪.Size = New System.Drawing.Size(68, 20)
        Me.建物専有面積_坪.TabIndex = 2
        Me.建物専有面積_坪.Tag = ",#.##"
        Me.建物専有面積_坪.Text = ""
        Me.建物専有面積_坪.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label141
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(248, 72)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(18, 16)
        Me.Label141.TabIndex = 117
        Me.Label141.Text = "坪"
        '建物専有面積_ｍ2
        Me.建物専有面積_ｍ2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物専有面積_ｍ2.Location = New System.Drawing.Point(88, 68)
        Me.建物専有面積_ｍ2.MaxLength = 9
        Me.建物専有面積_ｍ2.Name = "建物専有面積・ｍ2"
        Me.建物専有面積_ｍ2.Size = New System.Drawing.Size(68, 20)
        Me.建物専有面積_ｍ2.TabIndex = 1
        Me.建物専有面積_ｍ2.Tag = ",#.##"
        Me.建物専有面積_ｍ2.Text = ""
        Me.建物専有面積_ｍ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label143
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(156, 72)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(18, 16)
        Me.Label143.TabIndex = 114
        Me.Label143.Text = "㎡"
        'Label144
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(28, 72)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(58, 16)
        Me.Label144.TabIndex = 115
        Me.Label144.Text = "専有面積"
        'butUpdate
        Me.butUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.butUpdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(684, 616)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(88, 40)
        Me.butUpdate.TabIndex = 5
        Me.butUpdate.Text = "更新"
        'butClosed
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClosed.Location = New System.Drawing.Point(796, 616)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(75, 40)
        Me.butClosed.TabIndex = 6
        Me.butClosed.Text = "戻る"
        'butCopy
        Me.butCopy.BackColor = System.Drawing.Color.Silver
        Me.butCopy.Location = New System.Drawing.Point(168, 620)
        Me.butCopy.Name = "butCopy"
        Me.butCopy.Size = New System.Drawing.Size(148, 32)
        Me.butCopy.TabIndex = 4
        Me.butCopy.Text = "区画情報の複写"
        'butDelete
        Me.butDelete.BackColor = System.Drawing.Color.Silver
        Me.butDelete.Location = New System.Drawing.Point(28, 620)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(75, 32)
        Me.butDelete.TabIndex = 3
        Me.butDelete.Text = "削除"
        'frmChintaiHeya
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(904, 659)
        Me.Controls.Add(Me.butCopy)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.butClosed)
        Me.Controls.Add(Me.tabIchiran)
        Me.Controls.Add(Me.枝番)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.物件コード)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmChintaiHeya"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "賃貸区画更新"
        Me.tabIchiran.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
