' Runs the default MDIForm1 instance as the application's main window and frees its components
' when disposed.
Option Strict Off
Option Explicit On

Partial Public Class MDIForm1
    Inherits SuperLinks


    <System.STAThread()>
    Public Shared Sub Main()
        Application.Run(My.Forms.MDIForm1)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal still runs when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
