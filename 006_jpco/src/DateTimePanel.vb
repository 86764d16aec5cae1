' Shows the current time in a status bar panel, refreshed by its own Windows Forms timer, which
' starts at construction and fires every 100 ms.
Option Strict Off
Option Explicit On

Public Class DateTimePanel
    Inherits StatusBarPanel

    Private _timer As Timer
    Private _format As String

    Public Property Timer() As Timer
        Get
            Return _timer
        End Get
        Set(ByVal Value As Timer)
            _timer = Value
        End Set
    End Property


    Public Property Format() As String
        Get
            Return _format
        End Get
        Set(ByVal Value As String)
            _format = Value
        End Set
    End Property


    Public Sub New()
        Me.AutoSize = StatusBarPanelAutoSize.Contents
        _format = "t"

        _timer = New Timer
        _timer.Interval = 100
        AddHandler _timer.Tick, AddressOf _timer_Tick
        _timer.Enabled = True
    End Sub


    Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim wStr As String = System.DateTime.Now.ToString(_format)
        ' With the "d" format, a non-empty gijibi string is shown in place of today's date.
        If _format = "d" And gijibi.Length > 0 Then wStr = gijibi

        ' Assigning only on a change avoids repainting the panel ten times a second.
        If Me.Text <> wStr Then
            Me.Text = wStr
        End If
    End Sub


End Class
