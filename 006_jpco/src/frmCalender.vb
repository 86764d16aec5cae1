Option Strict Off
Option Explicit On

''' <summary>
''' Date-picking dialog: a calendar. ComDataAdd.SetCalender
''' sets p_Date to "" or to CStr of the date in the caller's box, shows this form with ShowDialog,
''' reads p_Date back and disposes the form. On 決定 p_Date holds CStr of the chosen date; on
''' キャンセル, Esc or closing the window it is "", which the caller takes as cancelled and leaves
''' its box as it was.
''' </summary>
Public Class frmCalender

    ''' <summary>
    ''' In: the date to show first ("" shows today). Out: the chosen date, or "" when cancelled.
    ''' </summary>
    Public p_Date As String = ""

    Private bDecided As Boolean = False

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Private Sub frmCalender_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor

        If p_Date <> "" Then
            calDate.SetDate(CDate(p_Date))
        End If
        bDecided = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Call decideDate()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bDecided = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every way of closing but 決定 returns "".
    ''' </summary>
    Private Sub frmCalender_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not bDecided Then
            p_Date = ""
        End If
    End Sub

    Private Sub decideDate()
        p_Date = CStr(calDate.SelectionStart.Date)
        bDecided = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
