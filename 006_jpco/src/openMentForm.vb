''' <summary>
''' Lets the user choose the current property dataset (売買, 賃貸 or 自社) and record, and hands the
''' committed choice back through the getter functions once the form closes. Ticking a radio button
''' goes through setInfo, which asks for confirmation and then either restores the previous radio or
''' adopts the new table with blank keys, opening the matching viewer at once unless chkDB is
''' ticked. openForm hides the owner and this form, shows that viewer modally, and commits its keys
''' only when the viewer's getMentSW is true. btnOK runs openForm and stores the inverted outcome in
''' bRcSW.
''' </summary>
Public Class openMentForm

    ''' <summary>
    ''' Committed selection returned by the getters; the keys change only when a viewer opened by
    ''' openForm reports getMentSW.
    ''' </summary>
    Dim _Tname As String
    Dim _Key1 As String
    Dim _Key2 As String

    ''' <summary>
    ''' Pending selection; setInfo blanks the keys when the table changes, so the viewer opens
    ''' without a record.
    ''' </summary>
    Dim _NewTname As String
    Dim _NewKey1 As String
    Dim _NewKey2 As String
    ''' <summary>
    ''' Late-bound, so Visible is resolved at run time; it is hidden while a viewer is shown and
    ''' re-shown afterwards.
    ''' </summary>
    Dim _Owner As Object
    ''' <summary>
    ''' Set only while setInfo re-checks the previous radio, so the CheckedChanged handlers exit
    ''' instead of re-entering setInfo.
    ''' </summary>
    Dim bCacelFlg As Boolean = False
    ''' <summary>
    ''' Starts True and is changed only by btnOK, so closing through selCancel leaves it True.
    ''' </summary>
    Dim bRcSW As Boolean = True

    Public Sub New(ByVal pDB As String, ByVal pKey1 As String, ByVal pKey2 As String, ByVal pObj As Object)
        MyBase.New()

        'フォームデザイナ  サポートのため必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

        _Tname = pDB
        _Key1 = pKey1
        _Key2 = pKey2

        _NewTname = _Tname
        _NewKey1 = pKey1
        _NewKey2 = pKey2

        '親フォームのオブジェクトをセット
        _Owner = pObj

    End Sub

#Region "外部用属性"
    Public Function getDbName() As String
        Return _Tname
    End Function

    Public Function getDbKey1() As String
        Return _Key1
    End Function

    Public Function getDbKey2() As String
        Return _Key2
    End Function

    Public Function getCanSW() As Boolean
        Return bRcSW
    End Function
#End Region

    Private Sub openMentForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'デフォルトはボタン選択
        btnOK.Text = "物件選択"

        ' The radio checks here fire CheckedChanged, but setInfo ignores them because the name
        ' equals _Tname.
        Select Case _Tname
            Case "売買"
                btnOK.Text = "物件選択"
                selBaibai.Checked = True
            Case "賃貸"
                btnOK.Text = "物件選択"
                selChintai.Checked = True
            Case "自社"
                btnOK.Text = "自社情報を表示"
                selCompany.Checked = True
            Case Else
                btnOK.Text = "新規設定"
        End Select

        ' Stays hidden until chkDB is ticked; see chkDB_CheckedChanged.
        GroupBox2.Visible = False

        ' No effect on load, because setInfo only acts when the name differs from _Tname.
        Call setInfo(_Tname)

        If _Tname = "自社" Then
            lblComment.Text = "現在、自社情報が選択されています。"
        ElseIf _Tname = "" Then
            lblComment.Text = "現在、物件が選択されていません。"
            lblComment.ForeColor = Color.Red
        Else
            ' An empty first key means a table is set but no record has been chosen yet.
            If _Key1 <> "" Then
                lblComment.Text = "現在、物件番号：" & _Key1 & "　枝番：" & _Key2 & " の" & _Tname & "物件が選択されています。"
            Else
                lblComment.Text = "現在、" & _Tname & "物件が選択されていません。"
                lblComment.ForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub selCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        '物件種類選択が無い？
        If selBaibai.Checked = False And selChintai.Checked = False And selCompany.Checked = False Then
            lblComment.Text = "物件種類を設定してください。"
            Exit Sub
        End If

        ' openForm returns True only when the viewer confirmed, so for example a viewer closed
        ' without confirming leaves bRcSW True.
        bRcSW = Not openForm()

        Me.Close()

    End Sub

    Private Sub selBaibai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selBaibai.CheckedChanged

        '値がチェックされていない、またはキャンセルセットされていたら抜ける
        If selBaibai.Checked = False Or bCacelFlg Then Exit Sub

        Call setInfo("売買")

    End Sub

    Private Sub selChintai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selChintai.CheckedChanged

        '値がチェックされていない、またはキャンセルセットされていたら抜ける
        If selChintai.Checked = False Or bCacelFlg Then Exit Sub

        Call setInfo("賃貸")

    End Sub

    Private Sub selCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selCompany.CheckedChanged

        '値がチェックされていない、またはキャンセルセットされていたら抜ける
        If selCompany.Checked = False Or bCacelFlg Then Exit Sub

        Call setInfo("自社")

    End Sub

    Private Sub setInfo(ByVal pTname As String)

        ' The same name is a no-op, which keeps the Load path and re-checks from prompting.
        If _Tname <> pTname Then

            If MsgBox(_Tname & "データから" & pTname & "データに変更してよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "物件データ設定") = MsgBoxResult.No Then
                ' Raised before restoring the previous radio, so the restoring check does not
                ' prompt a second time.
                bCacelFlg = True
                Select Case _NewTname
                    Case "売買"
                        btnOK.Text = "物件選択"
                        selBaibai.Checked = True
                    Case "賃貸"
                        btnOK.Text = "物件選択"
                        selChintai.Checked = True
                    Case "自社"
                        btnOK.Text = "自社情報を表示"
                        selCompany.Checked = True
                    ' With no earlier table there is nothing to restore, so every radio is
                    ' cleared.
                    Case Else
                        btnOK.Text = "新規設定"
                        selBaibai.Checked = False
                        selChintai.Checked = False
                        selCompany.Checked = False
                End Select
                bCacelFlg = False
                Exit Sub
            End If

            '新しい選択値を作成
            _NewTname = pTname
            _NewKey1 = ""
            _NewKey2 = ""

            _Tname = pTname

            'チェックが無い場合
            If chkDB.Checked = False Then
                Call openForm()
            End If

            ' Unticking also hides GroupBox2 and clears lblComment through chkDB_CheckedChanged.
            chkDB.Checked = False

        End If

    End Sub

    Private Function openForm() As Boolean

        Dim rsw As Boolean = True
        Dim objDB As Object

        '消してしまう場合はCENTER PARENTの設定は無効となります
        _Owner.Visible = False
        Me.Visible = False

        ' The first checked radio decides which viewer is built; frmJisyaView takes no keys.
        Select Case True
            Case selBaibai.Checked
                objDB = New frmBaibaiView(_NewKey1, _NewKey2)

            Case selChintai.Checked
                objDB = New frmChintaiView(_NewKey1, _NewKey2)

            Case selCompany.Checked
                objDB = New frmJisyaView(True)

        End Select

        objDB.ShowInTaskbar = False
        objDB.ShowDialog(Me)

        ' Only a confirmed viewer commits the pending table and the keys it returns.
        If objDB.getMentSW Then
            _Tname = _NewTname
            _Key1 = objDB.getDbKey1
            _Key2 = objDB.getDbKey2
        Else
            rsw = False
        End If

        _Owner.Visible = True

        ' Disposed explicitly, because a form shown with ShowDialog is not disposed when it
        ' closes.
        objDB.Dispose()

        Return rsw

    End Function

    Private Sub chkDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDB.CheckedChanged

        lblComment.Text = ""

        GroupBox2.Visible = chkDB.Checked

    End Sub

End Class
