' Declares part of a data-entry form built on the ComDataAdd base form, whose fields hold the
' table name 賃貸_部屋, mode settings and an optional caller form. The designer-made control fields
' cover code text boxes, a publish date with a button, two tab pages, and area and fee text boxes.
' Dispose frees the designer component container before handing off to the base class.
#Region " 賃貸部屋 "

Partial Public Class frmChintaiHeya
    Inherits jp.co.act.form.ComDataAdd

    Public p_UpdMode As String
    Public p_UpdDateWhere As String

    Public p_ModeSyu As String      ' 再検索時に参照を行うか否か(1:行う、空白：行わない)
    Public p_AddMode As Integer

    ''' <summary>
    ''' Private, so only this class's own code can read the table name; it is set at field
    ''' initialisation, before either constructor body runs.
    ''' </summary>
    Private p_TblName As String = "賃貸_部屋"

    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used; only the second constructor fills
    ''' it.
    ''' </summary>
    Private p_Form As Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Does the same as the default constructor but also keeps the passed form, assigning it only
    ''' after InitializeComponent has built the controls.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        p_Form = frm
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, and the base Dispose runs in both
        ' cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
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
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents 専用庭 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents バルコニー面積 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents 駐車場料金 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two text boxes hold the same occupied area, one per unit named in their suffixes.
    ''' </summary>
    Friend WithEvents 建物専有面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 建物専有面積_ｍ2 As System.Windows.Forms.TextBox
End Class
#End Region
