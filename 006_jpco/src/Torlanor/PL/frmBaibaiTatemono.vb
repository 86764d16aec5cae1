' Declares, as Friend WithEvents fields, the Windows Forms controls held by one part of the
' partial form class frmBaibaiTatemono, which inherits ComDataAdd. Because the class is Partial,
' all its parts merge into one class, so any of its members can read and assign these fields
' directly. WithEvents lets any method of the class attach to these controls' events through a
' Handles clause. Friend makes each control reachable from anywhere in the same assembly.
Imports jp.co.Torlanor.Util
Imports jp.co.Torlanor.Data
Imports jp.co.Torlanor.DataAccess
Imports jp.co.Torlanor.NLogUtil
Namespace Torlanor.PL 
Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd
    ''' <summary>
    ''' Fields ending in １ and those ending in ２ form parallel sets built from the same control
    ''' kinds, so a change to one set should be matched in the other.
    ''' </summary>
    Friend WithEvents 接道接面幅１ As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox gives its choice through SelectedItem, SelectedIndex or Text. SelectedIndex is -1
    ''' when nothing is chosen, so code reading these fields must handle that case.
    ''' </summary>
    Friend WithEvents 接道高低１ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道位置指定１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents 接道セットバック１ As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents 接道舗装１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' A GroupBox is only a container. A control shows inside one once it is added to that box's
    ''' Controls collection, and its Location is then measured from the box's corner.
    ''' </summary>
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
    ''' This ２ set pairs each control with the １ field of the same stem and type, such as 接道舗装２ with
    ''' 接道舗装１.
    ''' </summary>
    Friend WithEvents 接道舗装２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道高低２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道位置指定２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道セットバック２ As System.Windows.Forms.TextBox
    Friend WithEvents 接道接面幅２ As System.Windows.Forms.TextBox
    Friend WithEvents 接道方向２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道種別２ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道幅員２ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    ''' <summary>
    ''' 私道有無, 私道内外 and 私道面積基準 are ComboBoxes, but 私道面積 is a TextBox. Its value arrives as a string,
    ''' so any arithmetic needs a parse that can fail on empty or non-numeric text.
    ''' </summary>
    Friend WithEvents 私道有無 As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents 私道内外 As System.Windows.Forms.ComboBox
    Friend WithEvents 私道面積基準 As System.Windows.Forms.ComboBox
    Friend WithEvents 私道面積 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of these fields is Nothing until assigned. Assigning a new control moves any
    ''' Handles-clause handlers from the old object to the new one.
    ''' </summary>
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
    ''' <summary>
    ''' 建築階数_地下 and 建築階数 are separate TextBoxes holding strings, so an empty box must be told apart
    ''' from a typed zero.
    ''' </summary>
    Friend WithEvents 建築階数_地下 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents 建築階数 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage shows only the controls added to its Controls collection, and only while the page
    ''' sits in a TabControl's TabPages.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents エレベーター有無 As System.Windows.Forms.ComboBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every field ending in _ｍ2 is a TextBox, so areas are kept as text. Double.TryParse turns
    ''' "120.5" into 120.5, but it returns False for "", which must be handled.
    ''' </summary>
    Friend WithEvents 土地面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents 延床面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents 建築面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents 敷地面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' 建物面積１階_ｍ2 and 建物面積２階_ｍ2 mirror each other floor by floor, and その他_ｍ2 below is the same kind
    ''' of TextBox.
    ''' </summary>
    Friend WithEvents 建物面積２階_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents 建物面積１階_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents その他_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
End Class
End Namespace 
