' Each button writes a code (NEW, PIC, OPEN or CANCEL) into sRc and closes the form, so the caller
' reads sRc after the form closes to choose the next action.
Option Strict Off
Option Explicit On

Public Class WizzardNew

#Region "ユーザが追加した変数です。"

	''' <summary>
	''' Stays empty if the window is closed any other way, such as from the title bar.
	''' </summary>
	Public sRc As String = ""

#End Region

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponentの呼び出しの後で初期化を追加してください。
	End Sub

	Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
		sRc = "NEW"
		Me.Close()
	End Sub

	Private Sub btnNewWithPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewWithPic.Click
		sRc = "PIC"
		Me.Close()
	End Sub

	Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
		sRc = "OPEN"
		Me.Close()
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		sRc = "CANCEL"
		Me.Close()
	End Sub

	Private Sub WizzardNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.BackColor = baseScreenColor
	End Sub
End Class
