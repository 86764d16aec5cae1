Option Strict Off
Option Explicit On

Public Class selTg

    Public Def(,) As Object
    Public DefNo() As Integer

    Public G_CurParts() As Object
    Public G_CurCbus As Short

    Dim ico As Icon
    Dim dragCursol As Cursor
    Dim _Owner As Object
    Dim lblSum() As Label

    Dim iSel As Integer
    Public PaperInfo As strPaperInfo
    Public ZoomEtc As Single
    Public OffsetP As Point

    ''' <summary>
    ''' pOwner is the main window (MDIForm1); selectFile sets its draw cursor through it.
    ''' </summary>
    Public Sub New(ByVal pOwner As Object)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Owner = pOwner
    End Sub

    Private Sub selectFile(ByVal pId As Integer)

        Dim i As Integer
        ' Every pass clears the other borders, so only the chosen label stays highlighted.
        For i = 0 To UBound(lblSum)
            If i = pId Then
                DrawSW = True
                DrawParts = "TG"
                TGNo = i
                ' Tag holds two five-character numbers, width X then width Y. For example, "00900"
                ' and "01200" give 900 and 1200. A Tag shorter than ten characters throws.
                sFileWidthX = CSng(CStr(lblSum(i).Tag).Substring(0, 5))
                sFileWidthY = CSng(CStr(lblSum(i).Tag).Substring(5, 5))
                Call setCursorAll(_Owner.drawCursor)
                lblSum(i).BorderStyle = BorderStyle.FixedSingle
            Else
                lblSum(i).BorderStyle = BorderStyle.None
            End If
        Next i

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Clearing both flags cancels any pending placement.
        DrawSW = False
        DrawParts = vbNullString
        Me.Close()
    End Sub

    Private Sub lblSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The clicked label's Name must parse as its index in lblSum, or CInt throws.
        Call selectFile(CInt(sender.Name))

    End Sub

End Class
