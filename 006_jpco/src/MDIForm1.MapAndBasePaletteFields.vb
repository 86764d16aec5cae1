' Adds three public button fields to the partial MDIForm1 class, with late binding left allowed.
Option Strict Off
Option Explicit On 
Partial Public Class MDIForm1

    Inherits SuperLinks

#Region " メニュー "

#End Region

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach handlers to these buttons' events.
    ''' </summary>
    Public WithEvents selMap_12 As System.Windows.Forms.Button
    Public WithEvents selBase2_5 As System.Windows.Forms.Button
    Public WithEvents selBase2_6 As System.Windows.Forms.Button
End Class
