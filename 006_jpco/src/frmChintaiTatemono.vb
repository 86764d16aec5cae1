' Declares part of a data-entry form derived from ComDataAdd whose main table name is held as
' 賃貸_建物. Its fields hold an update mode, an update condition string, a grid record counter
' starting at zero, a ComComb instance for filling combo boxes, and an optional caller form. Both
' constructors call the base constructor and then InitializeComponent, so the controls exist
' before any later assignment. The control fields are declared WithEvents, so event handlers can
' attach to them with Handles clauses.
Option Strict Off
Option Explicit On

Partial Public Class frmChintaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region "フィールド"
    Public p_UpdMode As String
    Public p_UpdDateWhere As String
    ''' <summary>
    ''' データグリッドに表示する項目
    ''' </summary>
    ''' <remarks>項目は重ね合わせのグリッドに準拠します</remarks>
    Private p_GridRecCnt As Long = 0

    ''' <summary>
    ''' 画面で使用する主テーブルの物理名称
    ''' </summary>
    ''' <remarks></remarks>
    Private p_TblName As String = "賃貸_建物"

    ''' <summary>
    ''' コンボボックス基本クラスインスタンス
    ''' </summary>
    ''' <remarks>コンボボックスに設定する際に使用します</remarks>
    Private p_cmbCCB As New jp.co.act.form.ComComb

    ''' <summary>
    ''' Set only by the constructor that takes a form; it stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private p_Form As System.Windows.Forms.Form

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal frm As System.Windows.Forms.Form)
        MyBase.New()
        InitializeComponent()
        ' Stored after InitializeComponent, so the caller form is not yet set while the controls
        ' are being built.
        p_Form = frm
    End Sub

    ''' <summary>
    ''' Releases the designer container only on an explicit dispose, then always passes the call to
    ''' the base form so its own cleanup runs too.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing check skips disposal when no designer container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Form232 は、Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 物件コード As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents 所在地２ As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 所在地１ As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butAddr As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 沿線１ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents 駅１ As System.Windows.Forms.TextBox
    Friend WithEvents but沿線１ As System.Windows.Forms.Button
    Friend WithEvents 徒歩１ As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each area is kept in two text boxes, one for each unit suffix, ｍ2 and 坪.
    ''' </summary>
    Friend WithEvents 建物面積２_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents 建物面積１_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents 建物面積２_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 建物面積１_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 私道面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 私道面積_ｍ2 As System.Windows.Forms.TextBox
    Friend WithEvents 土地面積_坪 As System.Windows.Forms.TextBox
    Friend WithEvents 土地面積_ｍ2 As System.Windows.Forms.TextBox
End Class
