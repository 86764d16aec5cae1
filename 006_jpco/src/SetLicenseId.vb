Option Strict Off
Option Explicit On 

''' <summary>
''' A Windows Forms dialog that registers a license ID against the system ID it is given and reports
''' the outcome to its caller through getter methods. OKButton_Click checks the typed ID against the
''' formal and provisional IDs from the MDIForm1 owner. It can also decode a date from the fourth
''' field and rebuild the system ID. It then sends the result to the license center through a hidden
''' browser and waits for WebBrowser2_DocumentCompleted to set _webSw. UserButton_Click queries the
''' center for user data through WebBrowser1, and that handler can prefill all four ID fields,
''' encoding the date with the inverse of OKButton_Click's formula. setMacAddress must be called
''' before the form loads, because Load and the center URL both read _macAddress.
''' </summary>
Public Class setLicenseId
    ''' <summary>
    ''' The system ID passed in; OKButton_Click replaces it when the fourth field carries a date,
    ''' and getSystemId returns the current value.
    ''' </summary>
    Dim _sysId As String
    ''' <summary>
    ''' Stored license ID, 14 characters laid out as 4+1+4+1+4; Load shows the three 4-character
    ''' parts, skipping positions 4 and 9.
    ''' </summary>
    Dim _cstmId As String
    Dim _Obj As MDIForm1
    ''' <summary>
    ''' True when the accepted ID is the provisional one; read back through getKariSW and
    ''' getLicenseMode.
    ''' </summary>
    Dim _kari As Boolean = False
    ''' <summary>
    ''' "1" rejects provisional IDs and changes the Load text.
    ''' </summary>
    Dim _kariEnt As String
    ''' <summary>
    ''' Result of the dialog read through getRc; set True once an ID matches and cleared again by
    ''' any later failure.
    ''' </summary>
    Dim _rc As Boolean = False
    Public ChgDate As String = False
    Dim _macAddress As String = ""

    ''' <summary>
    ''' Set True by either DocumentCompleted handler and polled by the wait loops to learn that the
    ''' center page arrived.
    ''' </summary>
    Dim _webSw As Boolean = False

    Public Sub New(ByVal pObj As MDIForm1, ByVal pSysId As String, ByVal pCstId As String, ByVal pKari As String)
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Obj = pObj
        _sysId = pSysId
        _cstmId = pCstId
        _kariEnt = pKari
    End Sub

    ''' <summary>
    ''' The early Exit Sub paths leave _rc at its previous value and keep the form open for another
    ''' attempt.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Dim mYear, mALTEMEX As String
        Dim mMsg = "ライセンスＩＤが正しくありません。確認してください。"
        ' The first three fields must hold 4 characters each; the fourth may be empty or hold 6
        ' digits encoding a date.
        If Id1.Text.Length <> 4 Or _
           Id2.Text.Length <> 4 Or _
           Id3.Text.Length <> 4 Or _
            Id4.Text.Length <> 6 And Id4.Text.Length <> 0 Then
            MsgBox(mMsg, MsgBoxStyle.Critical, "ライセンス登録")
            Exit Sub
        End If
        ' Incremented outside the Try so that the Finally decrement always pairs with it,
        ' including on every Exit Sub inside the Try.
        sKousinCount = sKousinCount + 1
        mYear = "6"
        mALTEMEX = "4"
        Try
            ' Only the first four characters of Id3 are compared with the formal ID, and the
            ' fourth field is required unless STARTMODE is CE or FP.
            If Id1.Text & Id2.Text & Id3.Text.Substring(0, 4) = _Obj.ChkUserId(_sysId, False) Then
                If STARTMODE <> "CE" And STARTMODE <> "FP" And Id4.Text.Length = 0 Then
                    MsgBox(mMsg & vbCrLf & "【入力必須エラー】", MsgBoxStyle.Critical, "ライセンス登録")
                    Id4.Focus()
                    Exit Sub
                End If
                ' Builds the 14-character ID by putting mYear after the first group and mALTEMEX
                ' after the second, e.g. AAAA+BBBB+CCCC becomes AAAA6BBBB4CCCC.
                _cstmId = Id1.Text & mYear & Id2.Text & mALTEMEX & Id3.Text.Substring(0, 4)
                _kari = False
                _rc = True
            ElseIf Id1.Text & Id2.Text & Id3.Text = _Obj.ChkUserId(_sysId, True) Then
                Dim dtInst As Date = _Obj.getInstDate(_sysId)
                ' A provisional ID is refused once 14 days have passed since installation;
                ' installed 1 March and run on 16 March gives 15 March < 16 March, so it is
                ' rejected.
                If DateAdd("d", 14, dtInst) < _Obj.getToday() Or _kariEnt = "1" Then
                    MsgBox("入力したライセンスＩＤは仮ライセンスＩＤです。正式ライセンスＩＤを登録してください。", MsgBoxStyle.Critical, "ライセンス登録")
                    Exit Sub
                End If
                _cstmId = Id1.Text & mYear & Id2.Text & mALTEMEX & Id3.Text
                _kari = True
                _rc = True
            Else
                MsgBox(mMsg, MsgBoxStyle.Critical, "ライセンス登録")
                Exit Sub
            End If
            If _kari = True Then
                If MsgBox("ライセンスの購入となります。よろしいですか？", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ライセンス登録") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            Dim wkSys, wkYmd As String
            Dim wkY, wkM, wkD As Integer
            Dim wkDt As Date


            ' Keeps the system ID as it was before any date change, because the center receives it
            ' as sys while hsys carries the regenerated one.
            wkSys = _sysId
            If _kari = False And Id4.Text.Length = 6 Then
                ''# チェックデジット
                If IsNumeric(Id4.Text) = False Then
                    MsgBox(mMsg & ":1", MsgBoxStyle.Critical, "ライセンス登録")
                    _rc = False
                    Exit Sub
                End If
                ' Id4 is stored as DDMMYY in encoded form; each part is decoded by reversing the
                ' encoding done in WebBrowser1_DocumentCompleted.
                wkY = Id4.Text.Substring(4, 2)
                wkM = Id4.Text.Substring(2, 2)
                wkD = Id4.Text.Substring(0, 2)
                ' Example: Id4 "332296" gives D=(33-3)/3=10, M=(22-2)/4=5, Y=(96-4)/4=23. "/"
                ' yields a Double that is rounded when stored in the Integer.
                wkY = (wkY - 4) / 4     ''# 年度
                wkM = (wkM - 2) / 4     ''# 月
                wkD = (wkD - 3) / 3     ''# 日
                If IsDate(wkY & "/" & wkM & "/" & wkD) = False Then
                    MsgBox(mMsg & ":2", MsgBoxStyle.Critical, "ライセンス登録")
                    _rc = False
                    Exit Sub
                End If
                wkDt = wkY & "/" & wkM & "/" & wkD
                ' The decoded date yields a new system ID, and the license ID is rebuilt from the
                ' formal user ID of that new system ID using the same 14-character layout.
                _sysId = _Obj.creSystemId(wkDt, _sysId)

                wkYmd = _Obj.ChkUserId(_sysId, _kari)
                _cstmId = wkYmd.Substring(0, 4) & mYear & wkYmd.Substring(4, 4) & mALTEMEX & wkYmd.Substring(8, 4)
                ChgDate = True

            End If

            ' The center is contacted only when some login value exists; CE uses LoginPwd and FP
            ' uses StoreId, both filled in by WebBrowser1_DocumentCompleted. Without a value the
            ' form simply closes with _rc as set above.
            Dim mLoginId As String = [global].LoginId
            If STARTMODE = "CE" Then
                mLoginId = LoginPwd
            End If
            If STARTMODE = "FP" Then
                mLoginId = StoreId
            End If
            If mLoginId <> "" Then
                ''# センターと通信
                Dim cnt As Integer
                ' Keeps URL_License up to and including its last "/" so the page name can replace
                ' its final segment.
                cnt = URL_License.LastIndexOf("/")
                Dim url As String = URL_License.Substring(0, cnt + 1) & "innerEntryLicense.php"
                url = url & "?id=" & mLoginId
                url = url & "&sys=" & wkSys
                url = url & "&mac=" & _macAddress
                url = url & "&cst=" & _cstmId
                ' hkbn is 0 for a provisional registration and 1 for a formal one, and only the
                ' formal case sends the possibly regenerated system ID.
                If _kari Then
                    url = url & "&hkbn=" & "0"
                Else
                    url = url & "&hkbn=" & "1"
                    url = url & "&hsys=" & _sysId
                End If
                If sKousin Then
                    url = url & "&mode=k"
                End If
                Try
                    Dim i As Integer
                    _webSw = False

                    Call WebBrowser2.Navigate(url)

                    ' Waits up to about 101 polls of 500 ms, roughly 50 seconds. DoEvents lets
                    ' DocumentCompleted run and set _webSw; if it never does, the failure message
                    ' follows.
                    While WebBrowser2.ReadyState <> WebBrowserReadyState.Complete
                        System.Windows.Forms.Application.DoEvents()
                        i = i + 1
                        If i > 100 Then Exit While
                        System.Threading.Thread.Sleep(500)
                    End While

                    If _webSw = True Then
                        If STARTMODE = "CE" Or STARTMODE = "FP" Then
                            MsgBox("ライセンス登録が完了しました。", MsgBoxStyle.OkOnly, "ライセンス登録")
                        Else
                            If _kari = False Then
                                MsgBox("ご購入ありがとうございました。", MsgBoxStyle.OkOnly, "ライセンス登録")
                            End If
                        End If
                    Else
                        MsgBox("ライセンス登録に失敗しました。ネットワーク環境をご確認願います。", MsgBoxStyle.Critical, "ライセンス登録")
                        _rc = False
                    End If
                Catch ex As System.Exception
                    MsgBox("センターとの接続に失敗しました。ネットワーク環境をご確認願います。", MsgBoxStyle.Critical, "ライセンス登録")
                    _rc = False
                End Try

            End If
            Me.Close()
        Catch ex As System.Exception
            Exit Sub

        Finally
            sKousinCount = sKousinCount - 1
        End Try

    End Sub
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub setLicenseId_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''#画面背景色設定
        Me.BackColor = baseScreenColor
        ' Picks the status and instruction text from sMode, sKari, sKousin, STARTMODE and whether
        ' a license ID was passed in.
        If sMode = "t" Then
            Me.commentMode.Text = "★　現在、体験版がインストールされています"
            comment.Text = "仮ライセンスＩＤを取得し、空欄に入力することにより製品版を使用できます。"
        ElseIf _cstmId <> "" Then
            If sKari Then
                Me.commentMode.Text = "★　現在、仮ライセンスにて使用中です"
                comment.Text = "正式ライセンスＩＤを取得し、空欄に入力することにより正式に使用できます。"
            ElseIf (STARTMODE = "CE" Or STARTMODE = "FP") And sKousin Then
                Me.commentMode.Text = "★　更新時期になっています"
                comment.Text = "更新ライセンスＩＤを取得し、空欄に入力することにより継続して使用できます。"
            Else
                Me.commentMode.Text = "★　現在、正式ライセンスにて使用中です"
                comment.Text = ""
            End If
        Else
            If _kariEnt = "1" Then
                Me.commentMode.Text = ""
                comment.Text = "正式ライセンスＩＤを取得し、空欄に入力することにより使用できます。"
            Else
                Me.commentMode.Text = ""
                If STARTMODE = "CE" Or STARTMODE = "FP" Then
                    If sKousin Then
                        comment.Text = "更新ライセンスＩＤを取得し、空欄に入力することにより継続して使用できます。"
                    Else
                        comment.Text = "ライセンスＩＤを取得し、空欄に入力することにより使用できます。"
                    End If
                Else
                    comment.Text = "仮ライセンスＩＤを取得し、空欄に入力することにより使用できます。"
                End If
            End If
        End If
        ' With a formal license that is not due for renewal there is nothing to enter, so the
        ' input box and OK button are hidden.
        If sMode <> "t" And Not sKari And Not sKousin And _cstmId.Length > 0 Then
            Me.Box1.Visible = False
            Me.OKButton.Visible = False
        End If
        ' Shows the system ID joined to the MAC address; UserButton_Click later sends this
        ' combined text as sys.
        systemId.Text = _sysId & "_" & _macAddress
        If _cstmId.Length > 0 Then
            licenseId.Text = _cstmId.Substring(0, 4) & "-" & _cstmId.Substring(5, 4) & "-" & _cstmId.Substring(10, 4)
        End If
        If _Obj.chkSellatraMode Then
            comment.Text = "ライセンスＩＤを取得し、空欄に入力することにより使用できます。"
            lblSupport.Text = "サンプルネット サポートセンター TEL 03-0000-0001"
        End If
        If STARTMODE = "CE" Then
            Me.画面説明ラベル.Visible = False
            V3Button.Visible = True
        End If
        If baseSystemId.Length > 0 Then
            InstDate.Text = "インストール日：" & _Obj.getInstDate(baseSystemId)
        Else
            InstDate.Text = ""
        End If

        LoginId.Text = [global].LoginId
    End Sub
    
    ''' <summary>
    ''' The three TextChanged handlers move focus forward once a 4-character group is complete.
    ''' </summary>
    Private Sub Id1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Id1.TextChanged
        If Len(Id1.Text) = 4 Then
            Id2.Focus()
        End If
    End Sub

    Private Sub Id2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Id2.TextChanged
        If Len(Id2.Text) = 4 Then
            Id3.Focus()
        End If
    End Sub

    Private Sub Id3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Id3.TextChanged
        If Len(Id3.Text) = 4 Then
            OKButton.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Callers read the result after the dialog closes; it is True only if an ID matched and no
    ''' later step cleared it.
    ''' </summary>
    Public Function getRc() As Boolean
        Dim mRc As Boolean
        mRc = _rc
        getRc = mRc
    End Function
    ''' <summary>
    ''' Returns the same flag as getLicenseMode.
    ''' </summary>
    Public Function getKariSW() As Boolean
        Dim mSw As Boolean
        mSw = _kari
        getKariSW = mSw
    End Function

    Public Function getLicenseId() As String
        Return _cstmId
    End Function

    Public Function getSystemId() As String
        Return _sysId
    End Function

    Public Function getLicenseMode() As Boolean
        Return _kari
    End Function

    Public Sub setMacAddress(ByVal pValue As String)
        _macAddress = pValue
    End Sub

    Private Sub HpButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HpButton.Click
        System.Diagnostics.Process.Start(URL_License)
    End Sub


    Private Sub V3Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles V3Button.Click
        System.Diagnostics.Process.Start(URL_License2)
    End Sub

    Private Sub RemoteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoteButton.Click
        System.Diagnostics.Process.Start(URL_Support)
    End Sub

    Private Sub UserButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserButton.Click
        ' In CE and FP modes, a request with both login ID and password empty is ignored.
        If STARTMODE = "CE" And _
          LoginId.Text = "" And Pwd.Text = "" Then
            Exit Sub
        End If
        If STARTMODE = "FP" And _
          LoginId.Text = "" And Pwd.Text = "" Then
            Exit Sub
        End If
        WebBrowser1.Visible = True

        Dim cnt As Integer

        cnt = URL_License.LastIndexOf("/")
        Dim url As String
        url = URL_License.Substring(0, cnt + 1) & "innerEntryUser.php"
        url = url & "?sys=" & systemId.Text
        ' CE mode sends the password box as id and the login box as pwd; the other modes send them
        ' the other way round.
        If STARTMODE = "CE" Then
            url = url & "&id=" & Pwd.Text
            url = url & "&pwd=" & LoginId.Text
        Else
            url = url & "&id=" & LoginId.Text
            url = url & "&pwd=" & Pwd.Text
        End If
        url = url & "&os=" & _Obj.getOsVersion()
        url = url & "&sl=3.52"
        url = url & "&mem=" & _Obj.getMemorySize()
        If sKousin Then
            url = url & "&mode=k"
        Else
            url = url & "&mode=s"
        End If

        ''# login時、ユーザー登録時にパスワード未入力のチェック
        If LoginId.Text <> [global].LoginId AndAlso _
           Pwd.Text = "" Then
            MsgBox("ログインIDの登録・変更を行う場合、パスワードを指定してください。", MsgBoxStyle.Exclamation, "ライセンス登録")
            Pwd.Focus()
            Exit Sub
        End If

        Try
            Dim i As Integer
            _webSw = False

            Call WebBrowser1.Navigate(url)

            ' Same bounded wait as in OKButton_Click, about 50 seconds, ending early when
            ' WebBrowser1_DocumentCompleted sets _webSw.
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                System.Windows.Forms.Application.DoEvents()
                i = i + 1
                If i > 100 Then Exit While
                System.Threading.Thread.Sleep(500)
            End While

            If _webSw = False Then
                MsgBox("ユーザー情報の表示に失敗しました。ネットワーク環境をご確認願います。", MsgBoxStyle.Critical, "ライセンス登録")
            End If
        Catch ex As System.Exception
            MsgBox("センターとの接続に失敗しました。ネットワーク環境をご確認願います。", MsgBoxStyle.Critical, "ライセンス登録")
        End Try
    End Sub

    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        ' Reads the hidden rc field of the registration response page, where "1" means the center
        ' refused the registration.
        Dim elms As HtmlElementCollection = WebBrowser2.Document.All

        ' Errors from a missing element are skipped so that _webSw is still set and the waiting
        ' loop in OKButton_Click ends.
        On Error Resume Next
        If elms("rc").GetAttribute("value") = "1" Then
            MsgBox("ライセンス登録に失敗しました。ネットワーク環境をご確認願います。", MsgBoxStyle.Critical, "ライセンス登録")
            _rc = False
        End If
        _webSw = True
        Exit Sub


    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim elms As HtmlElementCollection = WebBrowser1.Document.All

        ' An "ng" userkbn means no user matched; _webSw is still set so the waiting loop ends
        ' without showing the network failure message as well.
        If elms("userkbn").GetAttribute("value") = "ng" Then
            MsgBox("ユーザー情報が見つかりませんでした。ユーザーＩＤ／パスワードをご確認願います。", MsgBoxStyle.Critical, "ユーザー情報表示")
            _webSw = True
            WebBrowser1.Enabled = False
            Exit Sub
        End If

        ' Copies the login values from the page into the globals that OKButton_Click later uses as
        ' the id parameter.
        LoginId.Text = elms("loginId").GetAttribute("value")
        If LoginId.Text <> "" Then
            [global].LoginId = LoginId.Text
        End If
        If STARTMODE = "CE" Then
            LoginPwd = elms("loginPwd").GetAttribute("value")
        End If
        If STARTMODE = "FP" Then
            StoreId = elms("storeid").GetAttribute("value")
        End If
        If elms("lisw").GetAttribute("value") <> "0" Then
            Dim license As String
            license = elms("mode").GetAttribute("value")
            ' When the center flags the license for this mode, the ID fields are prefilled with
            ' the formal user ID and an encoded date. The date comes from the install date, or
            ' from the center's date field when that field is not empty.
            If elms(license & "_flg").GetAttribute("value") = "1" Then
                Dim chkUsr As String
                Dim wkY, wkM, wkD As Integer
                Dim wkDt As String
                Dim aryDate As Object
                chkUsr = _Obj.ChkUserId(getSystemId, False)
                Id1.Text = chkUsr.Substring(0, 4)
                Id2.Text = chkUsr.Substring(4, 4)
                Id3.Text = chkUsr.Substring(8, 4)
                ' The install date is split on "/" into year, month and day; Mod 100 below reduces
                ' a 4-digit year to two digits.
                wkDt = _Obj.getInstDate(getSystemId)
                aryDate = wkDt.Split("/")
                wkY = aryDate(0)
                wkM = aryDate(1)
                wkD = aryDate(2)
                If elms(license & "_date").GetAttribute("value") <> "" Then
                    ' The center date is read as an 8-character string, taking characters 2–3 as
                    ' the year, 4–5 as the month and 6–7 as the day.
                    wkY = elms(license & "_date").GetAttribute("value").Substring(2, 2)
                    wkM = elms(license & "_date").GetAttribute("value").Substring(4, 2)
                    wkD = elms(license & "_date").GetAttribute("value").Substring(6, 2)
                End If
                ''# チェックデジット
                wkY = (wkY Mod 100) * 4 + 4     ''# 年度
                wkM = wkM * 4 + 2     ''# 月
                wkD = wkD * 3 + 3     ''# 日
                Id4.Text = Format(wkD, "00") & Format(wkM, "00") & Format(wkY, "00")
            ElseIf sKari Or sKousin Then
                If elms("licenseId").GetAttribute("value") <> "" Then
                    licenseId.Text = elms("licenseId").GetAttribute("value")
                    Id1.Text = elms("licenseId1").GetAttribute("value")
                    Id2.Text = elms("licenseId2").GetAttribute("value")
                    Id3.Text = elms("licenseId3").GetAttribute("value")
                End If
            End If
        End If
        _webSw = True
        Exit Sub


    End Sub
End Class
