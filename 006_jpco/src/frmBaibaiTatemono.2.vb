Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region " Windows フォーム デザイナで生成されたコード "

    'フォーム デザイナで必要です。

    '##ADD-END 2005/01/31
    Friend WithEvents ch As System.Windows.Forms.TextBox
    'ca～ci: 列名に「・」を含む項目のハンドラ用の名前（InitializeComponent で同じコントロールを指す）
    Friend WithEvents ca As System.Windows.Forms.TextBox
    Friend WithEvents cb As System.Windows.Forms.TextBox
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents cd As System.Windows.Forms.TextBox
    Friend WithEvents ce As System.Windows.Forms.TextBox
    Friend WithEvents cf As System.Windows.Forms.TextBox
    Friend WithEvents cg As System.Windows.Forms.TextBox
    Friend WithEvents ci As System.Windows.Forms.ComboBox
#End Region

End Class
