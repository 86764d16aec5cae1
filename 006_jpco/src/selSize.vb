' A dialog that edits one size for the child form's selected parts: on load it shows the first
' part's value times ten in s1, and OK writes it back, saves through the owner and refreshes the
' child.
Option Strict Off
Option Explicit On
Imports classMentForm

Public Class selSize

    Public Sub New(ByVal pOwner As MDIForm1, ByVal pObj As System.Windows.Forms.Form)
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
        _Owner = pOwner
        _ObjChild = pObj
        'InitializeComponent() 呼び出しの後で初期化を追加

    End Sub


    Dim _Owner As MDIForm1
    ''' <summary>
    ''' Held as Object, so G_CurParts and Def are late-bound, which Option Strict Off permits.
    ''' </summary>
    Dim _ObjChild As Object

    Private Sub selSize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        Dim path As Integer
        path = _ObjChild.G_CurParts(0)
        ' Def(47) equal to 1 means Def(48) holds a set size; otherwise Def(33) is shown, so 2.5
        ' appears as 25.
        If _ObjChild.Def(47, path) = 1 Then
            s1.Value = _ObjChild.Def(48, path) * 10
        Else
            s1.Value = _ObjChild.Def(33, path) * 10
        End If

    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim i As Integer
        For i = 0 To UBound(_ObjChild.G_CurParts) - 1
            Dim path As Integer
            Dim binc As String
            path = _ObjChild.G_CurParts(i)
            ' Characters three and four of Def(0) decide which parts take the new size.
            binc = CType(_ObjChild.Def(0, path), String).Substring(2, 2)
            If binc = "WL" Or binc = "WW" Or binc = "PL" Then
                _ObjChild.Def(48, path) = s1.Value / 10
                ' Setting the flag makes the next load read Def(48).
                _ObjChild.Def(47, path) = 1
            End If
        Next
        Me.Close()
        _Owner.PrcAndo(_Owner, _ObjChild, "SAVE")
        _ObjChild.Refresh()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
