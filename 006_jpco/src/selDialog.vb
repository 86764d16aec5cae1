''' <summary>
''' Modal confirmation dialog: Rc is True after OK and False after Cancel, and keeps its default of
''' False if the form is closed any other way. The checkbox shows the inverse of DispDialogCompany
''' and writes the inverse back on every close.
''' </summary>
Public Class selDialog

    Public Rc As Boolean

    Public Sub New()
        MyBase.New()

        'フォームデザイナ サポートのため必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Rc = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Rc = False
        Me.Close()
    End Sub

    Private Sub selDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'メニューＰG
        Me.Text = "SUPERLinks Ver3.52"
        chkDisp.Checked = Not DispDialogCompany
    End Sub

    Private Sub selDialog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        DispDialogCompany = Not chkDisp.Checked
        '*globalモジュールに記録を委譲
    End Sub
End Class
