''' <summary>
''' Records which of two picture sources the user picks: Load clears the result to 0, OK stores 1
''' when selFile is checked and 2 otherwise, and Cancel leaves 0, each then closing the form. The
''' caller reads the result through getKindPic after the form closes.
''' </summary>
Public Class selUnderPic

    Public Sub New(ByVal pObj As MainCanbus)

        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。

        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        objChild = pObj

    End Sub

    ''' <summary>
    ''' 0 means cancelled or not chosen yet.
    ''' </summary>
    Private iKind As Integer
    Private objChild As MainCanbus

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If selFile.Checked Then
            iKind = 1
        Else
            iKind = 2
        End If

        Me.Close()

    End Sub

    Private Sub selUnderPic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = baseScreenColor
        iKind = 0

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        iKind = 0
        Me.Close()

    End Sub

    Public Function getKindPic() As Integer

        Return iKind

    End Function

End Class
