' A Windows Forms data-entry form derived from ComDataAdd, holding one record of the 売買_建物 table
' across four tab pages. Either constructor calls InitializeComponent. The two-argument
' constructor also stores the form passed to it in p_Form. Callers set the public fields p_UpdMode
' and p_UpdDateWhere directly on the instance, and Dispose releases the Components container
' before handing off to the base form. Most fields are controls declared WithEvents: numbered
' pairs ending in １ and ２, areas given in both 坪 and ｍ2, and dates split into year, month and day
' boxes beside a whole-value box and a button.
Imports jp.co.act.form

Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

    '外部から更新モードとWhere条件を値渡し
    Public p_UpdMode As String
    ''' <summary>
    ''' These are plain public fields, not properties, so a caller can overwrite either value at any
    ''' time after construction, and no validation happens on assignment. Both are Nothing until a
    ''' caller sets them.
    ''' </summary>
    Public p_UpdDateWhere As String
    ''' <summary>
    ''' Both counters are Long, so they start at 0 on every new form and keep that value until
    ''' something assigns them.
    ''' </summary>
    Private p_GridRecCnt As Long
    Private p_HeyaRecCnt As Long

    ''' <summary>
    ''' A field initializer runs after the base ComDataAdd constructor and before either constructor
    ''' body. So this string is already set when InitializeComponent runs, and every instance gets
    ''' the same value.
    ''' </summary>
    Private p_TblName As String = "売買_建物"

    ''' <summary>
    ''' Each form instance gets its own ComComb, created by the field initializer. It exists before
    ''' InitializeComponent, so code run during initialization can already reach it.
    ''' </summary>
    Private p_cmbCCB As New ComComb()

    ''' <summary>
    ''' This field is set only by the constructor that takes a Form. An instance built with the
    ''' parameterless constructor keeps it as Nothing, so any use of p_Form must allow for that.
    ''' </summary>
    Private p_Form As Form

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so this is the same field that Dispose reads as
    ''' components. Nothing here assigns it, and it stays Nothing unless something else sets it,
    ''' which is why Dispose checks before disposing.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The parameterless constructor leaves p_Form as Nothing.
    ''' </summary>
    Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Here frm becomes the value of p_Form, and it can be Nothing if the caller passes Nothing.
    ''' </summary>
    Sub New(ByVal frm As Form)

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' This assignment comes after InitializeComponent, so any code that runs during
        ' InitializeComponent still sees p_Form as Nothing.
        p_Form = frm

    End Sub

    ''' <summary>
    ''' Overloads Overrides replaces the base Dispose(Boolean), which is the standard disposal hook
    ''' for a Windows Forms form.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, and managed objects such as
        ' the container may already be collected. Only the base call runs in that case.
        If disposing Then
            ' The check skips the container when no Components object was ever assigned. Without
            ' it, disposing would throw a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is disposed last, after this form's own resources. Skipping this call
        ' would leave the base form's handle and child controls undisposed.
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' Friend makes these controls visible across the assembly. WithEvents lets Handles clauses
    ''' bind to them, and those bindings move to any new instance assigned to the field.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' 物件コード, 枝番 and 物件番号 are three separate TextBoxes. Their text is stored as entered, with no
    ''' numeric typing at the control.
    ''' </summary>
    Friend WithEvents 物件コード As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 物件種類 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents 所在地_都道府県 As System.Windows.Forms.ComboBox
    Friend WithEvents 所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butAddr As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The controls ending in １ (沿線, 駅, 徒歩, バス, バス停, 停歩, 車, 距離) form one set. A matching set ending
    ''' in ２ follows below, and each set has its own selection button and its own clear button.
    ''' </summary>
    Friend WithEvents 沿線１ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents 駅１ As System.Windows.Forms.TextBox
    Friend WithEvents but沿線１ As System.Windows.Forms.Button
    Friend WithEvents 徒歩１ As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents バス１ As System.Windows.Forms.TextBox
    Friend WithEvents バス停１ As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 停歩１ As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 車１ As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents 距離１ As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' There is one clear button per numbered set. Code that touches one set has to name its
    ''' controls explicitly, because nothing links them as a group apart from shared suffixes.
    ''' </summary>
    Friend WithEvents but沿線クリア１ As System.Windows.Forms.Button
    Friend WithEvents but沿線クリア２ As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents 距離２ As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 車２ As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents 停歩２ As System.Windows.Forms.TextBox
    Friend WithEvents バス停２ As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents バス２ As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents 徒歩２ As System.Windows.Forms.TextBox
    Friend WithEvents 駅２ As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents 沿線２ As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are ComboBoxes, so their contents come from list items added at runtime or at design
    ''' time. The entered text and the selected index may differ if the combo allows free typing.
    ''' </summary>
    Friend WithEvents 高度地区 As System.Windows.Forms.ComboBox
    Friend WithEvents 地勢 As System.Windows.Forms.ComboBox
    Friend WithEvents 地目 As System.Windows.Forms.ComboBox
    Friend WithEvents 地勢_傾斜地 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The 接道 controls ending in １ mirror the ones ending in ２ further down. Each set pairs the 高低
    ''' combo with a separate _ｍ TextBox, so both must be read together to get one complete value.
    ''' </summary>
    Friend WithEvents 接道方向１ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道種別１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents 接道幅員１ As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents 接道接面幅１ As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents 接道高低１ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道位置指定１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents 接道高低１_ｍ As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents 接道舗装１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    ''' <summary>
    ''' The second 接道 set is declared in a different order from the first, but it has the same
    ''' control types for each suffix.
    ''' </summary>
    Friend WithEvents 接道舗装２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道高低２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道位置指定２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道高低２_ｍ As System.Windows.Forms.TextBox
    Friend WithEvents 接道接面幅２ As System.Windows.Forms.TextBox
    Friend WithEvents 接道方向２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道種別２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道幅員２ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents 私道有無 As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents 私道内外 As System.Windows.Forms.ComboBox
    Friend WithEvents 私道面積基準 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' 私道面積 is held in two TextBoxes, this ｍ2 box and 私道面積_坪 further down. Nothing ties the two
    ''' together at the field level, so code that changes one has to keep the other consistent.
    ''' </summary>
    Friend WithEvents 私道面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents 土地現況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents 都市計画 As System.Windows.Forms.ComboBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents 用途地域 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents その他法令上の制限 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents 建物区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents 建物構造 As System.Windows.Forms.ComboBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents 建築階数_地下 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents 建築階数 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents エレベーター有無 As System.Windows.Forms.ComboBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' 建築面積 and 建築延床面積 each come as a 坪 and ｍ2 TextBox pair. 建物面積１階, 建物面積２階 and その他 have only ｍ2
    ''' boxes.
    ''' </summary>
    Friend WithEvents 建築面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents 建築面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents 建築延床面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents 建築延床面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents 建物面積２階_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents 建物面積１階_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents その他_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    ''' <summary>
    ''' 築年 has a whole-value TextBox plus separate _年 and _月 boxes and a but築年 button. The same
    ''' layout is used for 外装年月 and 増改築年月.
    ''' </summary>
    Friend WithEvents 築年 As System.Windows.Forms.TextBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents 築年_月 As System.Windows.Forms.TextBox
    Friend WithEvents 築年_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    ''' <summary>
    ''' 完成予定日 is the only date with a _日 box as well as _年 and _月. It needs three parts to match its
    ''' whole-value box, while the other dates need two.
    ''' </summary>
    Friend WithEvents 完成予定日 As System.Windows.Forms.TextBox
    Friend WithEvents 完成予定日_月 As System.Windows.Forms.TextBox
    Friend WithEvents 完成予定日_年 As System.Windows.Forms.TextBox
    Friend WithEvents 完成予定日_日 As System.Windows.Forms.TextBox
    Friend WithEvents but完成予定日 As System.Windows.Forms.Button
    Friend WithEvents but築年 As System.Windows.Forms.Button
    Friend WithEvents but沿線２ As System.Windows.Forms.Button
    ''' <summary>
    ''' These are the year and month parts of 外装年月. The whole-value box and its button are declared
    ''' a few lines below.
    ''' </summary>
    Friend WithEvents 外装年月_月 As System.Windows.Forms.TextBox
    Friend WithEvents 外装年月_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents but外装年月 As System.Windows.Forms.Button
    Friend WithEvents 外装年月 As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are the year and month parts of 増改築年月. The button and whole-value box follow.
    ''' </summary>
    Friend WithEvents 増改築年月_月 As System.Windows.Forms.TextBox
    Friend WithEvents 増改築年月_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents but増改築年月 As System.Windows.Forms.Button
    Friend WithEvents 増改築年月 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' 備考 and 設備その他 are free-text TextBoxes with no typing beyond string content.
    ''' </summary>
    Friend WithEvents 備考 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents 施工会社 As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents 分譲会社 As System.Windows.Forms.TextBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents 管理組合 As System.Windows.Forms.TextBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents 管理会社 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents 販売戸数 As System.Windows.Forms.TextBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    ''' <summary>
    ''' 現行利回り, 総戸数, 販売戸数 and 駐車可能台数 are TextBoxes, so their values are held as text. Any numeric
    ''' parsing has to handle empty or non-numeric input.
    ''' </summary>
    Friend WithEvents 現行利回り As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents 総戸数 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents 駐車場タイプ As System.Windows.Forms.ComboBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents 駐車場状況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents 駐車可能台数 As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents 設備その他 As System.Windows.Forms.TextBox
    Friend WithEvents butNew As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the older System.Windows.Forms.DataGrid control, not DataGridView. It binds through
    ''' DataSource/DataMember and exposes its rows through CurrentRowIndex.
    ''' </summary>
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents butClosed As System.Windows.Forms.Button
    Friend WithEvents 土地面積基準 As System.Windows.Forms.ComboBox
    Friend WithEvents 防火地域 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The TabControl holds TabPage1 through TabPage4, and TabPage4 is declared apart from the
    ''' first three.
    ''' </summary>
    Friend WithEvents tabIchiran As System.Windows.Forms.TabControl

    ''' <summary>
    ''' butUpdate, butDelete, butCopy, butNew, butClosed, butHeya and butAllDisp are WithEvents
    ''' buttons. Their Click handlers attach by Handles clause.
    ''' </summary>
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' 物件登録日 and 物件更新日 are TextBoxes, so these dates are held as text rather than DateTime.
    ''' </summary>
    Friend WithEvents 物件登録日 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents 物件更新日 As System.Windows.Forms.TextBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents butCopy As System.Windows.Forms.Button
    Friend WithEvents 私道面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 枝番 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents butHeya As System.Windows.Forms.Button
    Friend WithEvents butAllDisp As System.Windows.Forms.Button
    ''' <summary>
    ''' 沿線都道府県 and 最寄駅 also come in １ and ２ versions. These match the numbered 沿線 and 駅 sets
    ''' declared earlier.
    ''' </summary>
    Friend WithEvents 沿線都道府県２ As System.Windows.Forms.TextBox
    Friend WithEvents 沿線都道府県１ As System.Windows.Forms.TextBox
    Friend WithEvents 最寄駅２ As System.Windows.Forms.TextBox
    Friend WithEvents 最寄駅１ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents 借地料 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents 特記事項 As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents 計画道路 As System.Windows.Forms.TextBox
    Friend WithEvents 国土法 As System.Windows.Forms.ComboBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents 区画整理 As System.Windows.Forms.ComboBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    ''' <summary>
    ''' 容積率 and 建ぺい率 are TextBoxes, so a percentage arrives as a string.
    ''' </summary>
    Friend WithEvents 容積率 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents 建ぺい率 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents 物件番号 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' 建築面積_公簿_現況 is a ComboBox, separate from the 建築面積 坪 and ｍ2 TextBoxes it sits beside.
    ''' </summary>
    Friend WithEvents 建築面積_公簿_現況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
End Class
