Option Strict Off
Option Explicit On

''' <summary>
''' Date-picking dialog: a calendar and a date box kept on the same day. ComDataAdd.SetCalender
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
    Private bSync As Boolean = False

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Private Sub frmCalender_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor

        ' The calendar's size follows its font, so the window is fitted to it: the calendar
        ' centred, the date box under it, the buttons right-aligned below, wide enough for both.
        Dim wClient As Integer = Math.Max(calDate.Width, btnOk.Width + 8 + btnCancel.Width) + 16
        calDate.Left = (wClient - calDate.Width) \ 2
        dtpDate.Top = calDate.Bottom + 8
        dtpDate.Left = (wClient - dtpDate.Width) \ 2
        btnOk.Top = dtpDate.Bottom + 8
        btnCancel.Top = btnOk.Top
        btnCancel.Left = wClient - 8 - btnCancel.Width
        btnOk.Left = btnCancel.Left - 8 - btnOk.Width
        Me.ClientSize = New System.Drawing.Size(wClient, btnOk.Bottom + 8)

        ' A date the caller cannot read shows today.
        Dim vDate As Date = Today
        If Trim(NVL(p_Date, "")) <> "" AndAlso IsDate(p_Date) Then
            vDate = CDate(p_Date)
        End If
        If vDate < calDate.MinDate Or vDate > calDate.MaxDate Then
            vDate = Today
        End If
        calDate.SetDate(vDate.Date)
        Call syncDate(False)
        bDecided = False
    End Sub

    ''' <summary>
    ''' The date box and the calendar show the same day; either may be used to choose it.
    ''' </summary>
    Private Sub calDate_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calDate.DateChanged
        Call syncDate(False)
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Call syncDate(True)
    End Sub

    Private Sub syncDate(ByVal pFromBox As Boolean)
        If bSync Or calDate Is Nothing Or dtpDate Is Nothing Then Exit Sub
        bSync = True
        Try
            If pFromBox Then
                If dtpDate.Value.Date >= calDate.MinDate And dtpDate.Value.Date <= calDate.MaxDate Then
                    calDate.SetDate(dtpDate.Value.Date)
                End If
            Else
                If calDate.SelectionStart.Date >= dtpDate.MinDate And calDate.SelectionStart.Date <= dtpDate.MaxDate Then
                    dtpDate.Value = calDate.SelectionStart.Date
                End If
            End If
        Finally
            bSync = False
        End Try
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
