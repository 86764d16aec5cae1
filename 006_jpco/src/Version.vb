' Shows a fixed version label on the shared background color and closes itself on the first Timer1
' tick.
Option Strict Off
Option Explicit On

Public Class Version

	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponentの呼び出しの後で初期化を追加してください。
	End Sub

	Private Sub Version_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.BackColor = baseScreenColor
		Ver.Text = "Version 3.52"
	End Sub


	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		Me.Close()
	End Sub
End Class
