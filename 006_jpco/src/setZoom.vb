' Dialog that lets the user pick a zoom factor for a child form's page and reports it to the
' owning MDI window. The constructor stores the child form and the available display area, and OK
' derives the factor from the checked option, sends it with a mode label to the owner, then
' closes.
Option Explicit On 

Partial Public Class setZoom
    Dim _ObjChild As Object
    Dim _Zoom As Single
    Dim _Width As Integer
    Dim _Height As Integer

    Public Sub New(pObj As Form, pWidth As Integer, pHeight As Integer)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化を InitializeComponent() 呼び出しの後で追加します。
        _ObjChild = pObj
        _Width = pWidth
        _Height = pHeight
    End Sub

    Private Sub setZoom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim iWork As String = ""
        Select Case True
            Case sel50.Checked
                _Zoom = 0.5
            Case sel75.Checked
                _Zoom = 0.75
            Case sel100.Checked
                _Zoom = 1
            Case sel200.Checked
                _Zoom = 2
            Case sel300.Checked
                _Zoom = 3
            Case selWidth.Checked
                ' Fit to width divides the available width by page width plus margins plus 50 of
                ' padding, e.g. 800 / (20 + 710 + 20 + 50) = 1.0.
                _Zoom = _Width / (_ObjChild.PaperInfo.iMarginLeft + _ObjChild.PaperInfo.iMaxWidth + _ObjChild.PaperInfo.iMarginRight + 50)
                iWork = "幅で表示"
            Case selHeight.Checked
                _Zoom = _Height / (_ObjChild.PaperInfo.iMarginTop + _ObjChild.PaperInfo.iMaxHeight + _ObjChild.PaperInfo.iMarginBottom + 50)
                iWork = "高さで表示"
            Case selAll.Checked
                _Zoom = 3
                _Zoom = _Width / (_ObjChild.PaperInfo.iMarginLeft + _ObjChild.PaperInfo.iMaxWidth + _ObjChild.PaperInfo.iMarginRight + 50)
                Dim iWk As Single = _Height / (_ObjChild.PaperInfo.iMarginTop + _ObjChild.PaperInfo.iMaxHeight + _ObjChild.PaperInfo.iMarginBottom + 50)
                ' Whole-page view keeps the smaller of the two ratios so both dimensions fit.
                If iWk < _Zoom Then
                    _Zoom = iWk
                End If
                iWork = "全体表示"
        End Select
        ' Owner must be an MDIForm1 or the cast throws; a fixed percentage sends an empty label.
        CType(Me.Owner, MDIForm1).setZoom(_Zoom, iWork)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
