' Declares part of a data-entry form class derived from ComDataAdd. It holds two record counters,
' a table-name string and a ComComb instance. Its two constructors both run the designer's
' InitializeComponent, and one also stores a caller-supplied form. A Dispose override releases the
' designer's components before the base class cleans up. The rest is the WithEvents control fields
' that InitializeComponent creates and lays out.
Imports jp.co.act.gui
Imports jp.co.act.form
Imports System.Data.Odbc

Namespace act.form
Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd


    ''' <summary>
    ''' Instance fields start at zero for every new form, because field initializers run before each
    ''' constructor body.
    ''' </summary>
    Dim p_GridRecCnt As Long = 0
    Dim p_HeyaRecCnt As Long = 0
    ''' <summary>
    ''' The table name is a fixed string literal set per instance, so changing it here affects every
    ''' form created from this class.
    ''' </summary>
    Dim p_TblName As String = "売買_建物"
    ''' <summary>
    ''' A fresh ComComb is created for each form instance when the form is constructed, before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim p_cmbCCB As New jp.co.act.form.ComComb()

    ''' <summary>
    ''' Unlike the overload below, this constructor does not assign p_Form.
    ''' </summary>
    Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' p_Form is assigned only after InitializeComponent returns, so the controls already exist by
    ''' the time the reference is stored.
    ''' </summary>
    Sub New(ByVal frm As Form)

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
        p_Form = frm

    End Sub

    ''' <summary>
    ''' disposing is True only on an explicit Dispose call; on the finalizer path the managed
    ''' components are left alone.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components can be Nothing when the designer created no component that needs it, so
            ' it is checked before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs on both paths, so the base class always gets to clean up its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control to a
    ''' field moves those handlers to it. Friend access makes the controls reachable from anywhere
    ''' in the same assembly.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    ''' The fields suffixed １ from 沿線１ to 距離１ are matched by fields suffixed ２ from 沿線２ to 距離２, with
    ''' but沿線クリア１ and but沿線クリア２ giving one button per set.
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
    ''' These ComboBox fields sit alongside TextBox fields such as 地勢_傾斜地, and their items are set
    ''' wherever the form fills them.
    ''' </summary>
    Friend WithEvents 高度地区 As System.Windows.Forms.ComboBox
    Friend WithEvents 地勢 As System.Windows.Forms.ComboBox
    Friend WithEvents 地目 As System.Windows.Forms.ComboBox
    Friend WithEvents 地勢_傾斜地 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Only the set suffixed １ of the 接道 fields is declared here, so anything written for a second
    ''' set needs its own controls added.
    ''' </summary>
    Friend WithEvents 接道方向１ As System.Windows.Forms.ComboBox
    Friend WithEvents 接道種別１ As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents 接道幅員１ As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
End Class
End Namespace
