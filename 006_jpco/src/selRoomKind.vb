''' <summary>
''' Lists the strings in sRoomKind and records which one is picked: OK stores the list's index,
''' cancel stores -1, and getSelRoomKind returns it after closing.
''' </summary>
Public Class selRoomKind

    Private sRoomKind As String()
    Private sRc As Integer = -1

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' SelectedIndex is -1 when no row is selected, so OK without a choice reports the same as
        ' cancel.
        sRc = ListRoomKind.SelectedIndex
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sRc = -1
        Me.Close()
    End Sub

    Private Sub selRoomKind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        '一覧表リストボックスに
        Me.ListRoomKind.Items.Clear()
        Me.ListRoomKind.Items.AddRange(sRoomKind)
    End Sub

    Public Function getSelRoomKind() As Integer
        Return sRc
    End Function
End Class
