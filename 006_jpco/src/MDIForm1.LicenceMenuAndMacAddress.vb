' Adds the license, parts-list and support handlers to the main MDI form, plus helpers that read
' the machine's MAC address, an older version's install path and the effective current date. The
' license menu reads the stored record through LicenseInfoExt and may rebuild the system ID from a
' date. It then runs the setLicenseId dialog and writes the results back only if the dialog
' reports success. It also keeps the shared flags sKari, sMode, sKousin and sKousinCount and the
' form title in step with what it writes.
Option Strict Off
Option Explicit On
Imports jp.co.alsalin
Imports jp.co.act.common
Imports jp.co.alsalin.license.licdll
Imports Microsoft.Win32

Partial Public Class MDIForm1
    Inherits SuperLinks

    Private Sub mnuLicense_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLicense.Click
        Dim wLiFile As New LicenseInfoExt(STARTMODE)

        Dim wSystemId As String = wLiFile.getSystemId()
        Dim wCustmerId As String = wLiFile.getCustmerId()

        ' Not binds tighter than And, so this runs when the license is not temporary and a renewal
        ' is pending, and the ID is rebuilt from the renewal date.
        If Not sKari And sKousin Then
            wSystemId = creSystemId(sKousinDate, wSystemId)

        ElseIf sMode = "t" Or wCustmerId = "" Then
            '最初の起動時にシステム日付でシステムＩＤ作成
            wSystemId = creSystemId(getToday(), wSystemId)
        End If

        Dim frm As New setLicenseId(Me, wSystemId, wCustmerId, wLiFile.getKariSw())
        frm.setMacAddress(wLiFile.getMacAddr())
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)
        ' Nothing is written unless the dialog reports success, so on cancel the record, the flags
        ' and the title keep their old values.
        If frm.getRc() Then

            wCustmerId = frm.getLicenseId()
            sKari = frm.getLicenseMode()
            sMode = "k"
            If frm.ChgDate Then
                wSystemId = frm.getSystemId()
            End If

            wLiFile.setStartMode("1")

            If Not sKari Then
                '仮ライセンスでない時
                wLiFile.setKoshinSw(CStr(CInt(wLiFile.getKoshinSw()) + 1))
                sKousinCount = CInt(wLiFile.getKoshinSw())
            End If


            baseSystemId = wSystemId

            wLiFile.setSystemId(wSystemId)
            wLiFile.setCustmerId(wCustmerId)
            wLiFile.setLicenseMode(sMode)

            If sKari Then
                '仮ライセンスの場合はタイトルに表示する。
                Me.Text = "SUPERLinks Ver3.52 【仮ライセンスで使用中】"
            Else
                '本番ライセンスの場合
                Me.Text = "SUPERLinks Ver3.52"
            End If

            If frm.getKariSW() Then
                wLiFile.setKariSw("1")

            Else
                wLiFile.setKariSw("0")
            End If

            sKousin = False

        End If
        frm.Dispose()
    End Sub

    Private Sub lstParts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstParts.SelectedIndexChanged

        iSelParts = lstParts.SelectedIndex
        If iSelParts < 0 Then Exit Sub

        Dim wCanbus As Object

        wCanbus = chkOpenCanbus()

        drawImage(wCanbus, iSelParts)

        Dim len As Integer
        Dim iPictBoxIdx As Integer = iSelParts
        ' Outside image mode, the file details always come from the first picture box, not from
        ' the selected one.
        If Not chkImgMode.Checked Then iPictBoxIdx = 0

        ' Tag holds the file name followed by 11 characters: one skipped character, then 5-digit X
        ' and Y widths. For "a.bmp_0012000080", len is 5, which gives "a.bmp", 120 and 80.
        len = CStr(pbSum(iPictBoxIdx).Tag).Length - 11
        sFilename = CStr(pbSum(iPictBoxIdx).Tag).Substring(0, len)
        sFileWidthX = CSng(CStr(pbSum(iPictBoxIdx).Tag).Substring(len + 1, 5))

        sFileWidthY = CSng(CStr(pbSum(iPictBoxIdx).Tag).Substring(len + 6, 5))
        fSrant = 0

        pbSum_core(CType(wCanbus, MainCanbus))

    End Sub

    Private Sub mnuSupport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSupport.Click
        System.Diagnostics.Process.Start(URL_Support)
    End Sub
#Region "Getting mac address using System.Management;"
    ''' <summary>
    ''' MACアドレスを取得する
    ''' </summary>
    Private Function getMacAddress() As String
        ' 初期化
        Dim ret As String = "00:00:00:00:00:00"

        Try
            ' MACアドレスを取得
            Dim mc As New Management.ManagementObjectSearcher( _
                "SELECT * FROM Win32_NetworkAdapterConfiguration " & _
                "WHERE MACAddress is not null")
            Dim moc As Management.ManagementObjectCollection = mc.Get()

            For Each mo As Management.ManagementObject In moc
                If CBool(mo("IPEnabled")) Then
                    ret = NVL(mo("MacAddress"), ret)
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Any WMI failure falls back to creMacAddress, and when no adapter is IP-enabled the
            ' initial value is returned unchanged.
            ret = creMacAddress()

        End Try

        ' 結果を返す
        Return ret
    End Function
    Private Function chkMacAddress(ByVal pValue As String) As Boolean

        Dim sRet As Boolean = False
        ' Values prefixed "MN:" are accepted without querying the adapters.
        If pValue.Substring(0, 3) = "MN:" Then
            Return True
        End If

        Try
            ' MACアドレスを取得
            Dim mc As New Management.ManagementObjectSearcher( _
                "SELECT * FROM Win32_NetworkAdapterConfiguration " & _
                "WHERE MACAddress is not null")
            Dim moc As Management.ManagementObjectCollection = mc.Get()

            ' Unlike getMacAddress, this compares every adapter that has a MAC, enabled or not,
            ' and a query failure counts as a match.
            For Each mo As Management.ManagementObject In moc
                If pValue = NVL(mo("MacAddress"), "") Then
                    sRet = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            sRet = True
        End Try

        ' 結果を返す
        Return sRet
    End Function
    Private Function chkDataBeforeVersion(ByVal pVersion As String) As String

        Dim sRet As String = ""
        Dim regLimitSW As RegistryKey

        ' Values saved by VB6 SaveSetting live under this key path, and a missing key leaves the
        ' result empty.
        regLimitSW = Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\SpLinks" & pVersion & "\" & STARTMODE, False)

        If Not IsNothing(regLimitSW) Then
            On Error Resume Next
            sRet = CStr(regLimitSW.GetValue("RootPath", ""))
            Dim iPos As Integer = sRet.IndexOf("bin")
            ' The path is cut just after the first "bin", so "C:\App\bin\x" becomes "C:\App\bin";
            ' a path without "bin" is returned whole.
            If iPos > 0 Then
                sRet = sRet.Substring(0, iPos + 3)
            End If
            regLimitSW.Close()
        End If

        Return sRet
    End Function

    Public Function getToday() As DateTime
        If gijibi.Length > 0 Then
            Return gijibi
        End If
        Return System.DateTime.Today

    End Function

#End Region
End Class
