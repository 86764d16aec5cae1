''' <summary>
''' A selection dialog where each button stores a numeric code in _kind and closes the form, and the
''' caller reads that code through getResult once the form has closed. The part and edit buttons use
''' codes 2 to 5 and the six room buttons use 11 to 16. Cancelling closes without writing a code, so
''' on a fresh instance the result stays 0.
''' </summary>
Public Class selMakeParts

    ''' <summary>
    ''' Stays 0 unless a button other than cancel is pressed, so 0 tells the caller that nothing was
    ''' chosen on a new form.
    ''' </summary>
    Private _kind As Short = 0

    '選択結果
    Public Function getResult() As Short
        ' Only meaningful after the form has closed; it returns the last code a button stored, not
        ' a live state.
        Return _kind
    End Function

    '建具
    Private Sub BtnTG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTG.Click
        _kind = 2
        Close()
    End Sub

    '住宅設備
    Private Sub BtnJs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJs.Click
        _kind = 3
        Close()
    End Sub

    'その他部品
    Private Sub BtnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMake.Click
        _kind = 4
        Close()
    End Sub

    '修正
    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        _kind = 5
        Close()
    End Sub

    'キャンセル
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Room buttons use codes 11 to 16, kept apart from the part codes 2 to 5, so BtnRoom3 yields
    ''' 13.
    ''' </summary>
    Private Sub BtnRoom1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom1.Click
        _kind = 11
        Close()
    End Sub

    Private Sub BtnRoom2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom2.Click
        _kind = 12
        Close()
    End Sub

    Private Sub BtnRoom3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom3.Click
        _kind = 13
        Close()
    End Sub

    Private Sub BtnRoom4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom4.Click
        _kind = 14
        Close()
    End Sub

    Private Sub BtnRoom5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom5.Click
        _kind = 15
        Close()
    End Sub

    Private Sub BtnRoom6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoom6.Click
        _kind = 16
        Close()
    End Sub

    Private Sub selMakeParts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the shared screen colour from baseScreenColor when the form opens.
        Me.BackColor = baseScreenColor
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
