<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMstJisya
    Inherits jp.co.act.form.ComDataAdd

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butUpdate = New System.Windows.Forms.Button()
        Me.butClosed = New System.Windows.Forms.Button()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.商号カナ = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.商号 = New System.Windows.Forms.TextBox()
        Me.所在地_都道府県 = New System.Windows.Forms.ComboBox()
        Me.所在地２ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.所在地１ = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.butAddr所在地 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.郵便番号 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.営業終了時間 = New System.Windows.Forms.TextBox()
        Me.営業開始時間 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.定休日 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.店舗名 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.店舗コード = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.資本金 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.設立年月日 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.but設立年月日 = New System.Windows.Forms.Button()
        Me.専任取引主任者 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.専任取引主任者番号 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.免許有効期限 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.but免許有効期限 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.免許登録日 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.but免許登録日 = New System.Windows.Forms.Button()
        Me.免許番号 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Ｅメールアドレス = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ホームページＵＲＬ = New System.Windows.Forms.TextBox()
        Me.代表者 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ＦＡＸ番号 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.電話番号2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.電話番号1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.建物名 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.宅建協会 = New System.Windows.Forms.TextBox()
        Me.宅建所在地_都道府県 = New System.Windows.Forms.ComboBox()
        Me.宅建所在地２ = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.宅建所在地１ = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.butAddr宅建協会 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.宅建_郵便番号 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.所属地方本部 = New System.Windows.Forms.TextBox()
        Me.本部所在地_都道府県 = New System.Windows.Forms.ComboBox()
        Me.本部所在地２ = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.本部所在地１ = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.butAddr本部 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.本部_郵便番号 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.弁済供託所 = New System.Windows.Forms.TextBox()
        Me.弁済所在地_都道府県 = New System.Windows.Forms.ComboBox()
        Me.弁済所在地２ = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.弁済所在地１ = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.burAddr弁済 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.弁済_郵便番号 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.変更年月日 = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.登録年月日 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.会員番号 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "会員番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butUpdate
        '
        Me.butUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.butUpdate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(804, 576)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(92, 32)
        Me.butUpdate.TabIndex = 7
        Me.butUpdate.Text = "更新"
        Me.butUpdate.UseVisualStyleBackColor = False
        '
        'butClosed
        '
        Me.butClosed.BackColor = System.Drawing.SystemColors.Control
        Me.butClosed.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butClosed.Location = New System.Drawing.Point(821, 616)
        Me.butClosed.Name = "butClosed"
        Me.butClosed.Size = New System.Drawing.Size(75, 32)
        Me.butClosed.TabIndex = 8
        Me.butClosed.Text = "戻る"
        Me.butClosed.UseVisualStyleBackColor = False
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(36, 48)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(63, 13)
        Me.Label127.TabIndex = 117
        Me.Label127.Text = "商号カナ"
        '
        '商号カナ
        '
        Me.商号カナ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.商号カナ.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.商号カナ.Location = New System.Drawing.Point(100, 44)
        Me.商号カナ.MaxLength = 60
        Me.商号カナ.Name = "商号カナ"
        Me.商号カナ.Size = New System.Drawing.Size(368, 20)
        Me.商号カナ.TabIndex = 1
        Me.商号カナ.Tag = ""
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(64, 28)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 13)
        Me.Label43.TabIndex = 116
        Me.Label43.Text = "商号"
        '
        '商号
        '
        Me.商号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.商号.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.商号.Location = New System.Drawing.Point(100, 24)
        Me.商号.MaxLength = 60
        Me.商号.Name = "商号"
        Me.商号.Size = New System.Drawing.Size(368, 20)
        Me.商号.TabIndex = 0
        Me.商号.Tag = ""
        '
        '所在地_都道府県
        '
        Me.所在地_都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.所在地_都道府県.Location = New System.Drawing.Point(100, 312)
        Me.所在地_都道府県.MaxLength = 8
        Me.所在地_都道府県.Name = "所在地_都道府県"
        Me.所在地_都道府県.Size = New System.Drawing.Size(88, 21)
        Me.所在地_都道府県.TabIndex = 17
        '
        '所在地２
        '
        Me.所在地２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所在地２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.所在地２.Location = New System.Drawing.Point(100, 352)
        Me.所在地２.MaxLength = 255
        Me.所在地２.Name = "所在地２"
        Me.所在地２.Size = New System.Drawing.Size(288, 20)
        Me.所在地２.TabIndex = 19
        Me.所在地２.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 356)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "所在地２"
        '
        '所在地１
        '
        Me.所在地１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所在地１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.所在地１.Location = New System.Drawing.Point(100, 332)
        Me.所在地１.MaxLength = 255
        Me.所在地１.Name = "所在地１"
        Me.所在地１.Size = New System.Drawing.Size(288, 20)
        Me.所在地１.TabIndex = 18
        Me.所在地１.Tag = ""
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(36, 336)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(63, 13)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "所在地１"
        '
        'butAddr所在地
        '
        Me.butAddr所在地.BackColor = System.Drawing.Color.Silver
        Me.butAddr所在地.Location = New System.Drawing.Point(172, 292)
        Me.butAddr所在地.Name = "butAddr所在地"
        Me.butAddr所在地.Size = New System.Drawing.Size(52, 20)
        Me.butAddr所在地.TabIndex = 16
        Me.butAddr所在地.Text = "住所"
        Me.butAddr所在地.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(36, 316)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 13)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "都道府県"
        '
        '郵便番号
        '
        Me.郵便番号.Location = New System.Drawing.Point(100, 292)
        Me.郵便番号.MaxLength = 8
        Me.郵便番号.Name = "郵便番号"
        Me.郵便番号.Size = New System.Drawing.Size(72, 20)
        Me.郵便番号.TabIndex = 15
        Me.郵便番号.Tag = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(36, 296)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "郵便番号"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.営業終了時間)
        Me.GroupBox9.Controls.Add(Me.営業開始時間)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.定休日)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.店舗名)
        Me.GroupBox9.Controls.Add(Me.Label40)
        Me.GroupBox9.Controls.Add(Me.店舗コード)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.資本金)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.設立年月日)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.but設立年月日)
        Me.GroupBox9.Controls.Add(Me.専任取引主任者)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.専任取引主任者番号)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label23)
        Me.GroupBox9.Controls.Add(Me.免許有効期限)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.but免許有効期限)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.免許登録日)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.but免許登録日)
        Me.GroupBox9.Controls.Add(Me.免許番号)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Controls.Add(Me.Ｅメールアドレス)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.ホームページＵＲＬ)
        Me.GroupBox9.Controls.Add(Me.代表者)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.ＦＡＸ番号)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.電話番号2)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.電話番号1)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.建物名)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.Label127)
        Me.GroupBox9.Controls.Add(Me.商号カナ)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Controls.Add(Me.商号)
        Me.GroupBox9.Controls.Add(Me.郵便番号)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.所在地_都道府県)
        Me.GroupBox9.Controls.Add(Me.所在地２)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.所在地１)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.butAddr所在地)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(480, 576)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "自社情報"
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(228, 296)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 12)
        Me.Label48.TabIndex = 207
        Me.Label48.Text = "※"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(216, 548)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(91, 13)
        Me.Label30.TabIndex = 205
        Me.Label30.Text = "24時制 HH:MM"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(144, 548)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(21, 13)
        Me.Label45.TabIndex = 204
        Me.Label45.Text = "～"
        '
        '営業終了時間
        '
        Me.営業終了時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.営業終了時間.Location = New System.Drawing.Point(164, 544)
        Me.営業終了時間.MaxLength = 5
        Me.営業終了時間.Name = "営業終了時間"
        Me.営業終了時間.Size = New System.Drawing.Size(44, 20)
        Me.営業終了時間.TabIndex = 28
        Me.営業終了時間.Tag = ""
        Me.営業終了時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '営業開始時間
        '
        Me.営業開始時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.営業開始時間.Location = New System.Drawing.Point(100, 544)
        Me.営業開始時間.MaxLength = 5
        Me.営業開始時間.Name = "営業開始時間"
        Me.営業開始時間.Size = New System.Drawing.Size(44, 20)
        Me.営業開始時間.TabIndex = 27
        Me.営業開始時間.Tag = ""
        Me.営業開始時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(36, 548)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 13)
        Me.Label44.TabIndex = 202
        Me.Label44.Text = "営業時間"
        '
        '定休日
        '
        Me.定休日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.定休日.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.定休日.Location = New System.Drawing.Point(100, 524)
        Me.定休日.MaxLength = 50
        Me.定休日.Name = "定休日"
        Me.定休日.Size = New System.Drawing.Size(184, 20)
        Me.定休日.TabIndex = 26
        Me.定休日.Tag = ""
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(48, 528)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(49, 13)
        Me.Label42.TabIndex = 200
        Me.Label42.Text = "定休日"
        '
        '店舗名
        '
        Me.店舗名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.店舗名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.店舗名.Location = New System.Drawing.Point(100, 216)
        Me.店舗名.MaxLength = 60
        Me.店舗名.Name = "店舗名"
        Me.店舗名.Size = New System.Drawing.Size(368, 20)
        Me.店舗名.TabIndex = 12
        Me.店舗名.Tag = ""
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(52, 220)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 13)
        Me.Label40.TabIndex = 198
        Me.Label40.Text = "店舗名"
        '
        '店舗コード
        '
        Me.店舗コード.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.店舗コード.Location = New System.Drawing.Point(100, 196)
        Me.店舗コード.MaxLength = 20
        Me.店舗コード.Name = "店舗コード"
        Me.店舗コード.Size = New System.Drawing.Size(148, 20)
        Me.店舗コード.TabIndex = 11
        Me.店舗コード.Tag = ""
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(24, 200)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 13)
        Me.Label41.TabIndex = 196
        Me.Label41.Text = "店舗コード"
        '
        '資本金
        '
        Me.資本金.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.資本金.Location = New System.Drawing.Point(100, 72)
        Me.資本金.MaxLength = 10
        Me.資本金.Name = "資本金"
        Me.資本金.Size = New System.Drawing.Size(88, 20)
        Me.資本金.TabIndex = 2
        Me.資本金.Tag = ",0.0"
        Me.資本金.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(48, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 193
        Me.Label29.Text = "資本金"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(188, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 13)
        Me.Label39.TabIndex = 194
        Me.Label39.Text = "万円"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(236, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 179
        Me.Label27.Text = "設立年月日"
        '
        '設立年月日
        '
        Me.設立年月日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.設立年月日.Location = New System.Drawing.Point(312, 72)
        Me.設立年月日.MaxLength = 10
        Me.設立年月日.Name = "設立年月日"
        Me.設立年月日.Size = New System.Drawing.Size(76, 20)
        Me.設立年月日.TabIndex = 3
        Me.設立年月日.Tag = ""
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(404, 76)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 13)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "yyyy/mm/dd"
        '
        'but設立年月日
        '
        Me.but設立年月日.Location = New System.Drawing.Point(384, 72)
        Me.but設立年月日.Name = "but設立年月日"
        Me.but設立年月日.Size = New System.Drawing.Size(20, 20)
        Me.but設立年月日.TabIndex = 4
        Me.but設立年月日.Text = "▼"
        '
        '専任取引主任者
        '
        Me.専任取引主任者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専任取引主任者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.専任取引主任者.Location = New System.Drawing.Point(140, 264)
        Me.専任取引主任者.MaxLength = 50
        Me.専任取引主任者.Name = "専任取引主任者"
        Me.専任取引主任者.Size = New System.Drawing.Size(184, 20)
        Me.専任取引主任者.TabIndex = 14
        Me.専任取引主任者.Tag = ""
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 268)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 13)
        Me.Label25.TabIndex = 176
        Me.Label25.Text = "専任取引主任者"
        '
        '専任取引主任者番号
        '
        Me.専任取引主任者番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.専任取引主任者番号.Location = New System.Drawing.Point(140, 244)
        Me.専任取引主任者番号.MaxLength = 10
        Me.専任取引主任者番号.Name = "専任取引主任者番号"
        Me.専任取引主任者番号.Size = New System.Drawing.Size(76, 20)
        Me.専任取引主任者番号.TabIndex = 13
        Me.専任取引主任者番号.Tag = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 248)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(133, 13)
        Me.Label26.TabIndex = 174
        Me.Label26.Text = "専任取引主任者番号"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 172)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 13)
        Me.Label23.TabIndex = 171
        Me.Label23.Text = "免許有効期限"
        '
        '免許有効期限
        '
        Me.免許有効期限.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.免許有効期限.Location = New System.Drawing.Point(100, 168)
        Me.免許有効期限.MaxLength = 10
        Me.免許有効期限.Name = "免許有効期限"
        Me.免許有効期限.Size = New System.Drawing.Size(76, 20)
        Me.免許有効期限.TabIndex = 9
        Me.免許有効期限.Tag = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(192, 172)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 13)
        Me.Label24.TabIndex = 172
        Me.Label24.Text = "yyyy/mm/dd"
        '
        'but免許有効期限
        '
        Me.but免許有効期限.Location = New System.Drawing.Point(172, 168)
        Me.but免許有効期限.Name = "but免許有効期限"
        Me.but免許有効期限.Size = New System.Drawing.Size(20, 20)
        Me.but免許有効期限.TabIndex = 10
        Me.but免許有効期限.Text = "▼"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(24, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 13)
        Me.Label21.TabIndex = 167
        Me.Label21.Text = "免許登録日"
        '
        '免許登録日
        '
        Me.免許登録日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.免許登録日.Location = New System.Drawing.Point(100, 148)
        Me.免許登録日.MaxLength = 10
        Me.免許登録日.Name = "免許登録日"
        Me.免許登録日.Size = New System.Drawing.Size(76, 20)
        Me.免許登録日.TabIndex = 7
        Me.免許登録日.Tag = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(192, 152)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 168
        Me.Label22.Text = "yyyy/mm/dd"
        '
        'but免許登録日
        '
        Me.but免許登録日.Location = New System.Drawing.Point(172, 148)
        Me.but免許登録日.Name = "but免許登録日"
        Me.but免許登録日.Size = New System.Drawing.Size(20, 20)
        Me.but免許登録日.TabIndex = 8
        Me.but免許登録日.Text = "▼"
        '
        '免許番号
        '
        Me.免許番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.免許番号.Location = New System.Drawing.Point(100, 128)
        Me.免許番号.MaxLength = 40
        Me.免許番号.Name = "免許番号"
        Me.免許番号.Size = New System.Drawing.Size(184, 20)
        Me.免許番号.TabIndex = 6
        Me.免許番号.Tag = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(36, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 13)
        Me.Label20.TabIndex = 134
        Me.Label20.Text = "免許番号"
        '
        'Ｅメールアドレス
        '
        Me.Ｅメールアドレス.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Ｅメールアドレス.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Ｅメールアドレス.Location = New System.Drawing.Point(100, 496)
        Me.Ｅメールアドレス.MaxLength = 100
        Me.Ｅメールアドレス.Name = "Ｅメールアドレス"
        Me.Ｅメールアドレス.Size = New System.Drawing.Size(368, 20)
        Me.Ｅメールアドレス.TabIndex = 25
        Me.Ｅメールアドレス.Tag = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(28, 500)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 132
        Me.Label18.Text = "Eﾒｰﾙｱﾄﾞﾚｽ"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 480)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 13)
        Me.Label19.TabIndex = 130
        Me.Label19.Text = "ﾎｰﾑﾍﾟｰｼﾞURL"
        '
        'ホームページＵＲＬ
        '
        Me.ホームページＵＲＬ.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ホームページＵＲＬ.Location = New System.Drawing.Point(100, 476)
        Me.ホームページＵＲＬ.MaxLength = 160
        Me.ホームページＵＲＬ.Name = "ホームページＵＲＬ"
        Me.ホームページＵＲＬ.Size = New System.Drawing.Size(368, 20)
        Me.ホームページＵＲＬ.TabIndex = 24
        Me.ホームページＵＲＬ.Tag = ""
        '
        '代表者
        '
        Me.代表者.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.代表者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.代表者.Location = New System.Drawing.Point(100, 100)
        Me.代表者.MaxLength = 30
        Me.代表者.Name = "代表者"
        Me.代表者.Size = New System.Drawing.Size(184, 20)
        Me.代表者.TabIndex = 5
        Me.代表者.Tag = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(48, 104)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 127
        Me.Label17.Text = "代表者"
        '
        'ＦＡＸ番号
        '
        Me.ＦＡＸ番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ＦＡＸ番号.Location = New System.Drawing.Point(100, 448)
        Me.ＦＡＸ番号.MaxLength = 25
        Me.ＦＡＸ番号.Name = "ＦＡＸ番号"
        Me.ＦＡＸ番号.Size = New System.Drawing.Size(184, 20)
        Me.ＦＡＸ番号.TabIndex = 23
        Me.ＦＡＸ番号.Tag = ""
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 452)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 125
        Me.Label16.Text = "ＦＡＸ番号"
        '
        '電話番号2
        '
        Me.電話番号2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.電話番号2.Location = New System.Drawing.Point(100, 428)
        Me.電話番号2.MaxLength = 25
        Me.電話番号2.Name = "電話番号2"
        Me.電話番号2.Size = New System.Drawing.Size(184, 20)
        Me.電話番号2.TabIndex = 22
        Me.電話番号2.Tag = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(24, 432)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "電話番号２"
        '
        '電話番号1
        '
        Me.電話番号1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.電話番号1.Location = New System.Drawing.Point(100, 408)
        Me.電話番号1.MaxLength = 25
        Me.電話番号1.Name = "電話番号1"
        Me.電話番号1.Size = New System.Drawing.Size(184, 20)
        Me.電話番号1.TabIndex = 21
        Me.電話番号1.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 412)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 121
        Me.Label13.Text = "電話番号１"
        '
        '建物名
        '
        Me.建物名.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.建物名.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.建物名.Location = New System.Drawing.Point(100, 380)
        Me.建物名.MaxLength = 32
        Me.建物名.Name = "建物名"
        Me.建物名.Size = New System.Drawing.Size(288, 20)
        Me.建物名.TabIndex = 20
        Me.建物名.Tag = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(48, 384)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 120
        Me.Label14.Text = "建物名"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.Label49)
        Me.GroupBox10.Controls.Add(Me.Label38)
        Me.GroupBox10.Controls.Add(Me.宅建協会)
        Me.GroupBox10.Controls.Add(Me.宅建所在地_都道府県)
        Me.GroupBox10.Controls.Add(Me.宅建所在地２)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.宅建所在地１)
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.butAddr宅建協会)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.宅建_郵便番号)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.Location = New System.Drawing.Point(496, 32)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(400, 148)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "所属団体"
        '
        'Label49
        '
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(224, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(16, 12)
        Me.Label49.TabIndex = 208
        Me.Label49.Text = "※"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(36, 28)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(63, 13)
        Me.Label38.TabIndex = 118
        Me.Label38.Text = "所属団体"
        '
        '宅建協会
        '
        Me.宅建協会.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.宅建協会.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.宅建協会.Location = New System.Drawing.Point(100, 24)
        Me.宅建協会.MaxLength = 60
        Me.宅建協会.Name = "宅建協会"
        Me.宅建協会.Size = New System.Drawing.Size(288, 20)
        Me.宅建協会.TabIndex = 0
        Me.宅建協会.Tag = ""
        '
        '宅建所在地_都道府県
        '
        Me.宅建所在地_都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.宅建所在地_都道府県.Location = New System.Drawing.Point(100, 76)
        Me.宅建所在地_都道府県.MaxLength = 8
        Me.宅建所在地_都道府県.Name = "宅建所在地_都道府県"
        Me.宅建所在地_都道府県.Size = New System.Drawing.Size(88, 21)
        Me.宅建所在地_都道府県.TabIndex = 3
        '
        '宅建所在地２
        '
        Me.宅建所在地２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.宅建所在地２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.宅建所在地２.Location = New System.Drawing.Point(100, 116)
        Me.宅建所在地２.MaxLength = 255
        Me.宅建所在地２.Name = "宅建所在地２"
        Me.宅建所在地２.Size = New System.Drawing.Size(288, 20)
        Me.宅建所在地２.TabIndex = 5
        Me.宅建所在地２.Tag = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(36, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 13)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "所在地２"
        '
        '宅建所在地１
        '
        Me.宅建所在地１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.宅建所在地１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.宅建所在地１.Location = New System.Drawing.Point(100, 96)
        Me.宅建所在地１.MaxLength = 255
        Me.宅建所在地１.Name = "宅建所在地１"
        Me.宅建所在地１.Size = New System.Drawing.Size(288, 20)
        Me.宅建所在地１.TabIndex = 4
        Me.宅建所在地１.Tag = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(36, 100)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 13)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "所在地１"
        '
        'butAddr宅建協会
        '
        Me.butAddr宅建協会.BackColor = System.Drawing.Color.Silver
        Me.butAddr宅建協会.Location = New System.Drawing.Point(172, 56)
        Me.butAddr宅建協会.Name = "butAddr宅建協会"
        Me.butAddr宅建協会.Size = New System.Drawing.Size(52, 20)
        Me.butAddr宅建協会.TabIndex = 2
        Me.butAddr宅建協会.Text = "住所"
        Me.butAddr宅建協会.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(36, 80)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 13)
        Me.Label36.TabIndex = 16
        Me.Label36.Text = "都道府県"
        '
        '宅建_郵便番号
        '
        Me.宅建_郵便番号.Location = New System.Drawing.Point(100, 56)
        Me.宅建_郵便番号.MaxLength = 8
        Me.宅建_郵便番号.Name = "宅建_郵便番号"
        Me.宅建_郵便番号.Size = New System.Drawing.Size(72, 20)
        Me.宅建_郵便番号.TabIndex = 1
        Me.宅建_郵便番号.Tag = ""
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(36, 60)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 13)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "郵便番号"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.所属地方本部)
        Me.GroupBox1.Controls.Add(Me.本部所在地_都道府県)
        Me.GroupBox1.Controls.Add(Me.本部所在地２)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.本部所在地１)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.butAddr本部)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.本部_郵便番号)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(496, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 149)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "所属地方本部"
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(224, 60)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(16, 12)
        Me.Label50.TabIndex = 209
        Me.Label50.Text = "※"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "所属地方本部"
        '
        '所属地方本部
        '
        Me.所属地方本部.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.所属地方本部.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.所属地方本部.Location = New System.Drawing.Point(100, 24)
        Me.所属地方本部.MaxLength = 60
        Me.所属地方本部.Name = "所属地方本部"
        Me.所属地方本部.Size = New System.Drawing.Size(288, 20)
        Me.所属地方本部.TabIndex = 0
        Me.所属地方本部.Tag = ""
        '
        '本部所在地_都道府県
        '
        Me.本部所在地_都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.本部所在地_都道府県.Location = New System.Drawing.Point(100, 76)
        Me.本部所在地_都道府県.MaxLength = 8
        Me.本部所在地_都道府県.Name = "本部所在地_都道府県"
        Me.本部所在地_都道府県.Size = New System.Drawing.Size(88, 21)
        Me.本部所在地_都道府県.TabIndex = 3
        '
        '本部所在地２
        '
        Me.本部所在地２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.本部所在地２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.本部所在地２.Location = New System.Drawing.Point(100, 116)
        Me.本部所在地２.MaxLength = 255
        Me.本部所在地２.Name = "本部所在地２"
        Me.本部所在地２.Size = New System.Drawing.Size(288, 20)
        Me.本部所在地２.TabIndex = 5
        Me.本部所在地２.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "所在地２"
        '
        '本部所在地１
        '
        Me.本部所在地１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.本部所在地１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.本部所在地１.Location = New System.Drawing.Point(100, 96)
        Me.本部所在地１.MaxLength = 255
        Me.本部所在地１.Name = "本部所在地１"
        Me.本部所在地１.Size = New System.Drawing.Size(288, 20)
        Me.本部所在地１.TabIndex = 4
        Me.本部所在地１.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "所在地１"
        '
        'butAddr本部
        '
        Me.butAddr本部.BackColor = System.Drawing.Color.Silver
        Me.butAddr本部.Location = New System.Drawing.Point(172, 56)
        Me.butAddr本部.Name = "butAddr本部"
        Me.butAddr本部.Size = New System.Drawing.Size(52, 20)
        Me.butAddr本部.TabIndex = 2
        Me.butAddr本部.Text = "住所"
        Me.butAddr本部.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "都道府県"
        '
        '本部_郵便番号
        '
        Me.本部_郵便番号.Location = New System.Drawing.Point(100, 56)
        Me.本部_郵便番号.MaxLength = 8
        Me.本部_郵便番号.Name = "本部_郵便番号"
        Me.本部_郵便番号.Size = New System.Drawing.Size(72, 20)
        Me.本部_郵便番号.TabIndex = 1
        Me.本部_郵便番号.Tag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "郵便番号"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.弁済供託所)
        Me.GroupBox2.Controls.Add(Me.弁済所在地_都道府県)
        Me.GroupBox2.Controls.Add(Me.弁済所在地２)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.弁済所在地１)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.burAddr弁済)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.弁済_郵便番号)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Location = New System.Drawing.Point(496, 412)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 149)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "弁済供託所"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(224, 60)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(16, 12)
        Me.Label51.TabIndex = 209
        Me.Label51.Text = "※"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "弁済供託所"
        '
        '弁済供託所
        '
        Me.弁済供託所.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弁済供託所.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.弁済供託所.Location = New System.Drawing.Point(100, 24)
        Me.弁済供託所.MaxLength = 60
        Me.弁済供託所.Name = "弁済供託所"
        Me.弁済供託所.Size = New System.Drawing.Size(288, 20)
        Me.弁済供託所.TabIndex = 0
        Me.弁済供託所.Tag = ""
        '
        '弁済所在地_都道府県
        '
        Me.弁済所在地_都道府県.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.弁済所在地_都道府県.Location = New System.Drawing.Point(100, 76)
        Me.弁済所在地_都道府県.MaxLength = 8
        Me.弁済所在地_都道府県.Name = "弁済所在地_都道府県"
        Me.弁済所在地_都道府県.Size = New System.Drawing.Size(88, 21)
        Me.弁済所在地_都道府県.TabIndex = 3
        '
        '弁済所在地２
        '
        Me.弁済所在地２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弁済所在地２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.弁済所在地２.Location = New System.Drawing.Point(100, 116)
        Me.弁済所在地２.MaxLength = 255
        Me.弁済所在地２.Name = "弁済所在地２"
        Me.弁済所在地２.Size = New System.Drawing.Size(288, 20)
        Me.弁済所在地２.TabIndex = 5
        Me.弁済所在地２.Tag = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "所在地２"
        '
        '弁済所在地１
        '
        Me.弁済所在地１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.弁済所在地１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.弁済所在地１.Location = New System.Drawing.Point(100, 96)
        Me.弁済所在地１.MaxLength = 255
        Me.弁済所在地１.Name = "弁済所在地１"
        Me.弁済所在地１.Size = New System.Drawing.Size(288, 20)
        Me.弁済所在地１.TabIndex = 4
        Me.弁済所在地１.Tag = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "所在地１"
        '
        'burAddr弁済
        '
        Me.burAddr弁済.BackColor = System.Drawing.Color.Silver
        Me.burAddr弁済.Location = New System.Drawing.Point(172, 56)
        Me.burAddr弁済.Name = "burAddr弁済"
        Me.burAddr弁済.Size = New System.Drawing.Size(52, 20)
        Me.burAddr弁済.TabIndex = 2
        Me.burAddr弁済.Text = "住所"
        Me.burAddr弁済.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(36, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "都道府県"
        '
        '弁済_郵便番号
        '
        Me.弁済_郵便番号.Location = New System.Drawing.Point(100, 56)
        Me.弁済_郵便番号.MaxLength = 8
        Me.弁済_郵便番号.Name = "弁済_郵便番号"
        Me.弁済_郵便番号.Size = New System.Drawing.Size(72, 20)
        Me.弁済_郵便番号.TabIndex = 1
        Me.弁済_郵便番号.Tag = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "郵便番号"
        '
        '変更年月日
        '
        Me.変更年月日.Enabled = False
        Me.変更年月日.Location = New System.Drawing.Point(756, 8)
        Me.変更年月日.MaxLength = 19
        Me.変更年月日.Name = "変更年月日"
        Me.変更年月日.ReadOnly = True
        Me.変更年月日.Size = New System.Drawing.Size(140, 20)
        Me.変更年月日.TabIndex = 2
        Me.変更年月日.TabStop = False
        Me.変更年月日.Tag = "△"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(680, 12)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(77, 13)
        Me.Label176.TabIndex = 170
        Me.Label176.Text = "変更年月日"
        '
        '登録年月日
        '
        Me.登録年月日.Enabled = False
        Me.登録年月日.Location = New System.Drawing.Point(492, 8)
        Me.登録年月日.MaxLength = 10
        Me.登録年月日.Name = "登録年月日"
        Me.登録年月日.ReadOnly = True
        Me.登録年月日.Size = New System.Drawing.Size(140, 20)
        Me.登録年月日.TabIndex = 1
        Me.登録年月日.TabStop = False
        Me.登録年月日.Tag = "△"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(420, 12)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(77, 13)
        Me.Label110.TabIndex = 169
        Me.Label110.Text = "登録年月日"
        '
        '会員番号
        '
        Me.会員番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.会員番号.Location = New System.Drawing.Point(80, 8)
        Me.会員番号.MaxLength = 12
        Me.会員番号.Name = "会員番号"
        Me.会員番号.Size = New System.Drawing.Size(100, 20)
        Me.会員番号.TabIndex = 2
        Me.会員番号.Tag = "Key"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(12, 616)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(668, 20)
        Me.Label46.TabIndex = 171
        Me.Label46.Text = "※雛型により各項目が表示される長さは異なります。雛型に表示後、文字サイズを調整いただけます。"
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(12, 636)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(533, 19)
        Me.Label47.TabIndex = 173
        Me.Label47.Text = "※郵便番号なしで住所ボタンを押すと所在地を新規検索します。"
        '
        'butDelete
        '
        Me.butDelete.BackColor = System.Drawing.SystemColors.Control
        Me.butDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.butDelete.ForeColor = System.Drawing.Color.IndianRed
        Me.butDelete.Location = New System.Drawing.Point(496, 576)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(92, 32)
        Me.butDelete.TabIndex = 174
        Me.butDelete.Text = "削除"
        Me.butDelete.UseVisualStyleBackColor = False
        '
        'frmMstJisya
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(904, 660)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.変更年月日)
        Me.Controls.Add(Me.Label176)
        Me.Controls.Add(Me.登録年月日)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.会員番号)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.butClosed)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMstJisya"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自社情報更新"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents 商号カナ As System.Windows.Forms.TextBox
    Friend WithEvents 商号 As System.Windows.Forms.TextBox
    Friend WithEvents 所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents 郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents 所在地_都道府県 As System.Windows.Forms.ComboBox
    Friend WithEvents butAddr所在地 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents 宅建所在地_都道府県 As System.Windows.Forms.ComboBox
    Friend WithEvents 宅建所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents 宅建所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents 宅建_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents 宅建協会 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 所属地方本部 As System.Windows.Forms.TextBox
    Friend WithEvents 本部所在地_都道府県 As System.Windows.Forms.ComboBox
    Friend WithEvents 本部所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 本部所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 本部_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 弁済供託所 As System.Windows.Forms.TextBox
    Friend WithEvents 弁済所在地_都道府県 As System.Windows.Forms.ComboBox
    Friend WithEvents 弁済所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents 弁済所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 弁済_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents 電話番号1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 建物名 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents 電話番号2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ＦＡＸ番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents 代表者 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ホームページＵＲＬ As System.Windows.Forms.TextBox
    Friend WithEvents Ｅメールアドレス As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents 免許番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents 免許登録日 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents but免許登録日 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 免許有効期限 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents but免許有効期限 As System.Windows.Forms.Button
    Friend WithEvents 専任取引主任者 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents 専任取引主任者番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents 設立年月日 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents but設立年月日 As System.Windows.Forms.Button
    Friend WithEvents 資本金 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents 店舗名 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents 店舗コード As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents 定休日 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents 営業開始時間 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents 変更年月日 As System.Windows.Forms.TextBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents 登録年月日 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents butAddr宅建協会 As System.Windows.Forms.Button
    Friend WithEvents butAddr本部 As System.Windows.Forms.Button
    Friend WithEvents burAddr弁済 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents 営業終了時間 As System.Windows.Forms.TextBox
    Friend WithEvents 会員番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents butDelete As System.Windows.Forms.Button
End Class
