Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region " Windows フォーム デザイナで生成されたコード "

    'フォーム デザイナで必要です。

    '##ADD-END 2005/01/31
#End Region

End Class
