Imports System.Drawing.Printing
Imports System.Runtime.InteropServices


Imports System.Management
Partial Public Class MDIForm1
    Inherits SuperLinks

#Region "フォームオープン"
    ''' <summary>
    ''' Handles the drawing window's wall, room, scale and map menus, the startup licence check and
    ''' small system queries; the canvas handlers each fetch the open canvas through chkOpenCanbus
    ''' and do nothing when none is open. setWallFreeX clears two Def rows on every current wall or
    ''' partition part; the licence code reads stored values through LicenseInfoExt, decodes an
    ''' install date from the system ID with getInstDate and compares the customer ID against
    ''' ChkUserId. Depending on the result it may make new IDs with the creSystemId overloads, show
    ''' the setLicenseId dialog and write back. The licence methods share sMode, sKari, sKousin,
    ''' sKousinDate, sKousinCount and BaseSystemId, and ChkUserId reads sKousinCount and STARTMODE.
    ''' </summary>
    Sub setWallFreeX()
        Dim SBCan As Object
        Dim i, j As Integer
        Dim str As String
        SBCan = chkOpenCanbus()
        If IsNothing(SBCan) Then Exit Sub
        Dim rtd As Integer = 0
        ' Visits indices from 0 up to one below the upper bound of G_CurParts, so the array's last
        ' slot is not processed.
        For i = rtd To UBound(SBCan.G_CurParts, 1) - 1
            j = SBCan.G_CurParts(i)
            ' Takes the third and fourth characters of the part's type code in row 0; a code
            ' shorter than four characters makes Substring throw.
            str = CStr(SBCan.Def(0, j)).Substring(2, 2)
            If str = "WL" Or str = "WW" Or str = "PL" Then
                ' For wall, wall-wall and partition parts, rows 48 and 47 are reset to 0; other
                ' part types are left as they are.
                SBCan.Def(48, j) = 0 : SBCan.Def(47, j) = 0
            End If
        Next i
        ' Redraws the canvas so the cleared values show at once.
        SBCan.Refresh()
    End Sub

    ''' <summary>
    ''' Cuts nothing by itself; it only loads the wall-opening part file under RootPath, turns on
    ''' draw mode with DrawParts "TG" and switches every cursor to the drawing cursor.
    ''' </summary>
    Sub setWallOff()
        Dim SBCan As Object
        SBCan = chkOpenCanbus()
        If IsNothing(SBCan) Then Exit Sub
        sFilename = RootPath & "\parts\壁開放.prt"
        DrawSW = True
        DrawParts = "TG"
        setCursorAll(drawCursor)
    End Sub
#End Region
#Region "壁開放・間仕切メニュークリック"
    Private Sub mnuCutWall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCutWall.Click
        setWallOff()
    End Sub


    Private Sub mnuDivHeyaName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDivHeyaName.Click
        divHeyaName()

    End Sub


#End Region
#Region "縮尺・地名メニュークリック"
    Private Sub mnuDspScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDspScale.Click
        ' The check mark flips before the canvas test, so it changes even when no canvas is open.
        mnuDspScale.Checked = Not mnuDspScale.Checked
        Dim SBCan As MainCanbus
        SBCan = chkOpenCanbus()
        If IsNothing(SBCan) Then Exit Sub
        ' The flag is stored only when the column-0 definition is of type "SZ"; otherwise the menu
        ' state changes but nothing is saved, though the canvas is still redrawn.
        If getDefType("R", SBCan.Def, 0) = "SZ" Then
            SBCan.Def(11, 0) = mnuDspScale.Checked
        End If
        SBCan.Refresh()
    End Sub

    Private Sub mnuDspName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDspName.Click
        ' The same pattern as the scale toggle, with the name-display flag kept in row 10 instead
        ' of row 11.
        mnuDspName.Checked = Not mnuDspName.Checked
        Dim SBCan As MainCanbus
        SBCan = chkOpenCanbus()
        If IsNothing(SBCan) Then Exit Sub
        If getDefType("R", SBCan.Def, 0) = "SZ" Then
            SBCan.Def(10, 0) = mnuDspName.Checked
        End If
        SBCan.Refresh()
    End Sub
#End Region
#Region "地図・部屋入力"

    Private Sub mnuInsMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsMap.Click
        ' "MP" selects map insertion; the room menu below passes "RM" to the same routine.
        insRoomMap("MP")
    End Sub


    Private Sub mnuInsRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsRoom.Click
        insRoomMap("RM")
    End Sub
    Private Sub mnuM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuM2.Click
        addMenseki()
    End Sub


#End Region


#Region "ライセンスチェック"
    Private Sub mnuConnDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnDraw.Click
        ' True and False passed to conDrawToHeya switch the same routine between its two modes.
        conDrawToHeya(True)
    End Sub

    Private Sub mnuConnDrawOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnDrawOff.Click
        conDrawToHeya(False)
    End Sub

    ''' <summary>
    ''' Returns True only when the program may start; as side effects it sets the shared licence
    ''' fields and appends a status suffix to the form's Text.
    ''' </summary>
    Private Function chkLicense() As Boolean
        Dim sLicense As Boolean = False
        Dim sId As String = ""
        Dim custId As String = ""
        Dim wDate, instDate As Date
        Dim msg As String
        Dim errMsg0 As String = "現在使用できない状態です。お手数ですがサポートセンターまでご連絡下さい。　サポートセンター TEL 03-1234-5678"
        Dim errMsg2 As String = "ライセンス情報が正しくない状態です。お手数ですがサポートセンターまでご連絡下さい。　サポートセンター TEL 03-1234-5678"

        Dim license As New LicenseInfoExt(STARTMODE)

        ' An empty start mode is treated as a first run: the record gets an empty system ID, start
        ' mode "1" and this machine's MAC address.
        If license.getStartMode() = "" Then
            license.setSystemId("")
            license.setStartMode("1")
            license.setMacAddr(getMacAddress)
        End If

        ' On a MAC mismatch, an all-zero address on either side is tolerated, one stored
        ' placeholder value is replaced with the current address, and any other mismatch aborts
        ' with errMsg2.
        If Not chkMacAddress(license.getMacAddr) Then
            If license.getMacAddr = "00:00:00:00:00:00" Or getMacAddress() = "00:00:00:00:00:00" Then
            ElseIf license.getMacAddr = "50:50:54:50:30:30" Then
                license.setMacAddr(getMacAddress)
            Else
                MsgBox(errMsg2, MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                Return False
            End If
        End If

        sId = license.getSystemId()
        custId = ""

        sKousin = False
        ' sKousinDate defaults to today and is later overwritten with the computed term end.
        sKousinDate = getToday()
        ' In CE mode with no stored system ID, an older ini file can carry a licence over; it is
        ' accepted only if both IDs exist, the customer ID matches ChkUserId and the install date
        ' is under six months old.
        If STARTMODE = "CE" And sId.Length <= 0 Then
            Dim ini As cIni = New cIni("sysrq201ab.ini")
            sId = ini.GetIniString("id", "s", "")
            custId = ini.GetIniString("id", "c", "")
            If sId.Length > 0 And custId.Length > 0 Then
                ' The customer ID is read as three 4-character groups at offsets 0, 5 and 10,
                ' skipping separators, so "1234-5678-9012" becomes "123456789012".
                msg = custId.Substring(0, 4) & custId.Substring(5, 4) & custId.Substring(10, 4)
                If msg <> ChkUserId(sId, False) Then
                    sId = "" : custId = ""
                Else
                    instDate = getInstDate(sId)
                    wDate = DateAdd("m", 6, instDate)
                    If getToday() > wDate Then
                        sId = "" : custId = ""
                    Else
                        MsgBox("旧バージョンのライセンスを継続します。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
                        sMode = "k"
                        license.setSystemId(sId)
                        license.setCustmerId(custId)
                        license.setLicenseMode(sMode)
                    End If
                End If
            Else
                sId = "" : custId = ""
            End If

        End If

        If sId.Length <= 0 Then sId = license.getSystemId()
        sMode = license.getLicenseMode()
        sKari = True
        sKousinCount = CInt(license.getKoshinSw())

        ' This mode value is taken as the trial edition and returns True at once, skipping the
        ' date checks and the licence dialog.
        If sMode = "HuBIKMtb3" Then
            sMode = "t" : Text += " 【体験版】"
            Return True
        End If
        ' Trial path: an ID is created if none is stored, and an install date later than today
        ' means the clock was set back, which aborts.
        If sMode = "t" Then
            If Len(sId) <= 0 Then sId = creSystemId() : license.setSystemId(sId)

            instDate = getInstDate(sId)
            If instDate > getToday() Then
                MsgBox(errMsg0, MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                Return False
            End If
            ' The trial runs 30 days from install; an install on April 1 ends on May 1.
            wDate = DateAdd("d", 30, instDate)
            ' Start mode "2" latches the expired state, so it holds even if the clock is later
            ' turned back; a new system ID is shown in the dialog below.
            If getToday() > wDate Or license.getStartMode() = "2" Then
                MsgBox("使用期限を過ぎました。仮ライセンスＩＤを取得することにより製品版として使用できます。", MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                sId = creSystemId()
                license.setStartMode("2")
                sLicense = False
            Else
                MsgBox("使用期限は" & wDate.ToString("D") & "までです。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
                sLicense = True
            End If
            BaseSystemId = sId
        Else
            If custId.Length <= 0 Then custId = license.getCustmerId()
            If Len(sId) > 0 Then
                BaseSystemId = sId
                instDate = getInstDate(sId)
                ' An install date more than one month after today is rejected.
                If DateAdd("m", -1, instDate) > getToday() Then
                    MsgBox(errMsg0, MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                    Return False
                End If
                If custId <> "" Then
                    msg = custId.Substring(0, 4) & custId.Substring(5, 4) & custId.Substring(10, 4)
                    ' A match with the full-licence form clears sKari and a match with the
                    ' provisional form sets it; with no match sLicense stays False and the dialog
                    ' opens.
                    If msg = ChkUserId(sId, False) Then
                        sLicense = True
                        sKari = False
                    ElseIf msg = ChkUserId(sId, True) Then
                        sLicense = True
                        sKari = True
                    End If

                    ' The term measured from install is 12 months when chkSellatraMode is true;
                    ' otherwise it is 6 months for CE or FP and 12 months for other modes.
                    If chkSellatraMode() Then
                        If DANGOMODE = "ICAN" And license.getKoshinSw() = "1" Then
                            wDate = DateAdd("m", 12, instDate)
                        Else
                            wDate = DateAdd("m", 12, instDate)
                        End If

                    Else
                        If STARTMODE = "CE" Or STARTMODE = "FP" Then
                            wDate = DateAdd("m", 6, instDate)
                        Else
                            wDate = DateAdd("m", 12, instDate)
                        End If

                    End If

                    ' sKousinDate keeps the full term end even for a provisional licence.
                    sKousinDate = wDate
                    If sKari Then
                        ' A provisional licence runs only 14 days from install, whatever the full
                        ' term is.
                        wDate = DateAdd("d", 14, instDate)
                        If getToday() > wDate Or license.getStartMode() = "2" Then
                            MsgBox("仮ライセンス利用期限を過ぎました。正式ライセンスＩＤを登録してください。", MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                            license.setStartMode("2")
                            sLicense = False
                        Else
                            MsgBox("仮ライセンスでの利用可能期限は" & wDate.ToString("D") & "までです。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")
                        End If
                    Else
                        If getToday() > wDate Or license.getStartMode() = "2" Then
                            MsgBox("利用可能期限を過ぎました。更新ライセンスＩＤを登録してください。", MsgBoxStyle.Critical, "SUPERLinks Ver3.52")
                            ' After expiry a renewal ID is built from today and the old ID, and
                            ' the customer ID is cleared so the dialog asks for a new one.
                            sId = creSystemId(getToday(), sId) : custId = ""
                            license.setStartMode("2")
                            sKousin = True
                            sLicense = False
                        ElseIf DateAdd("m", 1, getToday()) > wDate Then
                            MsgBox("利用可能期限【" & wDate.ToString("D") & "】が近づいています。", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
                            sId = creSystemId(getToday(), sId)
                            sKousin = True
                        End If
                    End If
                End If
            End If

            ' With no system ID at all, one is created and stored, the customer ID is cleared and
            ' the dialog is forced.
            If Len(sId) <= 0 Then
                If sKousin Then
                    sId = creSystemId(sKousinDate)
                Else
                    sId = creSystemId()
                    BaseSystemId = sId
                End If
                license.setSystemId(sId)
                license.setCustmerId("")
                sLicense = False
            End If
        End If


        If Not sLicense Then
            ' When an ID exists but no customer ID, the ID shown in the dialog is rebuilt from
            ' today's date keyed on the current ID.
            If sId <> "" And custId = "" Then
                sId = creSystemId(getToday(), sId)
            End If
            Dim setLicenseId As setLicenseId = Nothing

            setLicenseId = New setLicenseId(Me, sId, custId, license.getKariSw())

            setLicenseId.setMacAddress(license.getMacAddr)
            setLicenseId.ShowInTaskbar = False
            setLicenseId.ShowDialog(Me)
            ' Stored values are rewritten only on success; if the dialog is cancelled or fails,
            ' the record stays as it was and False is returned.
            sLicense = setLicenseId.getRc()
            If sLicense Then
                custId = setLicenseId.getLicenseId()
                sKari = setLicenseId.getLicenseMode()
                sMode = "k"
                If setLicenseId.ChgDate Then sId = setLicenseId.getSystemId()
                BaseSystemId = sId
                ' Only a full licence raises the renewal counter, which ChkUserId reads through
                ' sKousinCount to choose its multipliers.
                If sKari = False Then
                    license.setKoshinSw(CStr(CInt(license.getKoshinSw()) + 1))
                    sKousinCount = CInt(license.getKoshinSw())
                End If
                sKousin = False
                If setLicenseId.getKariSW() Then
                    license.setKariSw("1")
                Else
                    license.setKariSw("0")
                End If
                license.setSystemId(sId)
                license.setCustmerId(custId)
                license.setLicenseMode(sMode)
                ' Start mode "1" clears the expired latch set above.
                license.setStartMode("1")
            End If
            setLicenseId.Dispose()
        End If

        ' The title suffix uses the install date decoded from BaseSystemId: 30 days for a trial,
        ' 14 days for a provisional licence, and the full term only when sKousin is True.
        instDate = getInstDate(BaseSystemId)
        If sMode = "t" Then
            wDate = DateAdd("d", 30, instDate)
            Text += " 【体験版】使用期限は" & wDate.ToString("D") & "までです"
        ElseIf sKari Then
            wDate = DateAdd("d", 14, instDate)
            Text += " 【仮ライセンスで使用中】使用期限は" & wDate.ToString("D") & "までです"
        ElseIf sKousin Then
            If chkSellatraMode() = True Then
                If DANGOMODE = "ICAN" And license.getKoshinSw() = "1" Then
                    wDate = DateAdd("m", 12, instDate)
                Else
                    wDate = DateAdd("m", 12, instDate)
                End If
            Else
                If STARTMODE = "CE" Or STARTMODE = "FP" Then
                    wDate = DateAdd("m", 6, instDate)
                Else
                    wDate = DateAdd("m", 12, instDate)
                End If
            End If
            If STARTMODE = "C21" Then
                Text += " 【正式ライセンスで使用中】使用期限は" & wDate.ToString("D") & "までです"
            Else
                Text += " 【正式ライセンスで使用中】使用期限は" & wDate.ToString("D") & "までです"
            End If
        End If

        license.disporse()

        Try
            Return sLicense

        Catch ex As Exception
            MsgBox("起動に失敗しました。サポートセンターへ連絡してください。", MsgBoxStyle.Critical, "SuperLinks Ver3")
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Makes a fresh random ID stamped with today's date.
    ''' </summary>
    Private Function creSystemId() As String
        Return creSystemId(getToday)
    End Function

    ''' <summary>
    ''' Rebuilds a renewal ID: the date becomes Year*416 + Month*32 + Day, and every second
    ''' character of the old ID, scanned from its second-to-last character backwards, is paired with
    ''' a date digit taken from the right.
    ''' </summary>
    Public Function creSystemId(ByVal pDate As Date, ByVal pSystemId As String) As String
        Dim i, j As Integer
        j = Len(pSystemId) - 1
        Dim sMac As String
        Dim sNum As String
        Dim d, d1, d2, m As Integer
        Dim t As String
        Dim mac As String
        Dim l As Integer
        Dim wdate As String
        ' Month*32 + Day is at most 12*32 + 31 = 415, below 416, so the sum decodes uniquely;
        ' 2024-03-15 gives 841984 + 96 + 15 = 842095.
        d1 = (pDate.Year * 416)
        m = (pDate.Month * 32)
        d2 = pDate.Day
        d = d1 + m + d2
        wdate = Format(CLng(d), "000000000000000000000000000000000")
        mac = ""
        l = wdate.Length
        For i = j To 1 Step -2
            sNum = Mid(wdate, l, 1)
            ' A zero date digit is replaced with the fill string's character at the same position;
            ' getInstDate reads any non-numeric character back as 0.
            If sNum = "0" Then
                sNum = Mid("ffffffffffffffedcaebcecfdbdafbeca", l, 1)
            End If
            mac = sNum & mac
            sMac = Mid(pSystemId, i, 1)
            ' Only the first character handled, the one nearest the end of the old ID, is changed:
            ' digits 0 to 8 go up by one, 9 becomes 0 and a to f become 1 to 6.
            If i = j Then
                Select Case sMac
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8"
                        sMac = CStr(CInt(sMac) + 1)
                    Case "9"
                        sMac = "0"
                    Case "a"
                        sMac = "1"
                    Case "b"
                        sMac = "2"
                    Case "c"
                        sMac = "3"
                    Case "d"
                        sMac = "4"
                    Case "e"
                        sMac = "5"
                    Case "f"
                        sMac = "6"
                End Select
            End If
            ' Each step puts the ID character before its date digit, so date digits sit at even
            ' positions, where getInstDate reads them.
            mac = sMac & mac
            l = l - 1
        Next
        t = mac
        Return t

    End Function

#End Region
#Region "偽装IDにより、旧バージョンのライセンス登録"
    ''' <summary>
    ''' Produces a random MAC-style string with prefix "MN:" and five 2-digit groups taken from a
    ''' zero-padded 10-digit number.
    ''' </summary>
    Private Function creMacAddress() As String
        Randomize()
        Dim wNum As Long = CLng(Rnd() * 1000000000)
        Dim mac As String = Format(wNum, "0000000000")
        'MD:00:03:93:14:09
        Dim rc As String
        rc = "MN:" & mac.Substring(0, 2) & ":" & mac.Substring(2, 2) & ":" & mac.Substring(4, 2) & ":" & mac.Substring(6, 2) & ":" & mac.Substring(8, 2)

        Return rc
    End Function
    Private Function creSystemId(ByVal pDate As Date) As String
        Randomize()
        Dim i, j As Integer
        ' The random value lies between 100000000 and 1100000000, so it has 9 or 10 digits, and
        ' that length sets how many date digits are used.
        Dim wNum As Long = CLng(Rnd() * 1000000000 + 100000000)
        Dim wStrNum As String
        wStrNum = Format(wNum, "")
        j = Len(wStrNum)

        Dim d As Integer
        Dim dd As Integer
        Dim m As Integer
        dd = (pDate.Year * 416)
        m = (pDate.Month * 32)
        d = pDate.Day
        dd = dd + m + d
        wStrNum = Format(CLng(dd), "000000000000000000000000000000000")
        ' Keeps the last j digits of the zero-padded date number; with j = 9 the date 842095
        ' becomes "000842095".
        wStrNum = wStrNum.Substring(wStrNum.Length - j)
        Dim sMac As String
        Dim sNum As String
        sMac = ""
        ' Interleaves one random digit with one date digit, putting the date digits at even
        ' positions.
        For i = 1 To j
            sMac += (Mid(wNum, i, 1))
            sMac += (Mid(wStrNum, i, 1))
        Next
        wStrNum = ""
        For i = 1 To j * 2
            sNum = Mid(sMac, i, 1)
            ' Zero digits are swapped for the fill string's character at the same position, which
            ' getInstDate maps back to 0.
            If sNum = "0" Then
                wStrNum += (Mid("acebfadbdfcecbeacfdefffffffff", i, 1))
            Else
                wStrNum += (Mid(sMac, i, 1))
            End If
        Next
        Return wStrNum

    End Function

    ''' <summary>
    ''' Reverses the date encoding by reading the characters at positions 2, 4, 6 and so on, with
    ''' non-digits taken as 0.
    ''' </summary>
    Function getInstDate(ByVal Sid As String) As Date
        Dim j As Integer
        Dim i As Long
        j = Len(Sid)
        Dim sWork As String
        Dim w As String
        Dim aYear, aMonth, aDay As Long
        sWork = ""
        For i = 1 To j Step 2
            w = Mid(Sid, i + 1, 1)
            If Not IsNumeric(w) Then w = "0"
            sWork += w
        Next
        ' An empty ID leaves sWork empty, and CLng then fails.
        i = CLng(sWork)
        ' 842095 \ 416 = 2024 remainder 111, and 111 \ 32 = 3 remainder 15, which gives 2024/3/15.
        aYear = Fix(i / 416)
        i = i - (aYear * 416)
        aMonth = Fix(i / 32)
        i = i - (aMonth * 32)
        aDay = i

        ' The date is parsed from a "year/month/day" string, so a remainder that is not a valid
        ' month or day makes CDate throw.
        Return CDate(CStr(aYear) & "/" & CStr(aMonth) & "/" & CStr(aDay))
    End Function

    ''' <summary>
    ''' Computes the 12-digit customer code that a system ID should match; pKari selects the
    ''' provisional form.
    ''' </summary>
    Function ChkUserId(ByVal Sid As String, ByVal pKari As Boolean) As String
        Dim i As Integer
        Dim wId() As String
        Dim j As Integer
        Dim w As String
        j = Len(Sid)
        Dim ww As String = ""
        Dim sRc As String
        ' Walks backwards and collects every second character, beginning with the one before the
        ' last, taking non-digits as 0.
        For i = j To 1 Step -2
            w = Mid(Sid, i - 1, 1)
            If Not IsNumeric(w) Then w = "0"
            ww += w
        Next
        Dim keta1, keta2, keta3 As Integer
        ReDim wId(3)
        keta1 = 8
        keta2 = 7
        keta3 = 9
        ' The default multipliers are 8, 7 and 9, with 6 as the first one for a provisional
        ' licence. In CE or FP mode a full licence renewed more than once uses 5, 5 and 5, and
        ' otherwise each multiplier drops by one.
        If pKari Then keta1 = 6
        If (STARTMODE = "CE" Or STARTMODE = "FP") Then
            If pKari = False And sKousinCount > 1 Then
                keta1 = 5 : keta2 = 5 : keta3 = 5
            Else
                keta1 -= 1 : keta2 -= 1 : keta3 -= 1
            End If
        End If

        ' Each 3-digit group is multiplied and cut to its last 4 digits: 123*8 = 984 gives "9984",
        ' 456*7 = 3192 gives "3192", and 789*9 = 7101 gives "7101".
        wId(0) = "9999" & Format(CInt(Mid(ww, 1, 3)) * keta1, "")
        wId(1) = "0000" & Format(CInt(Mid(ww, 4, 3)) * keta2, "")
        wId(2) = "0000" & Format(CInt(Mid(ww, 7, 3)) * keta3, "")
        sRc = wId(0).Substring(wId(0).Length - 4) & wId(1).Substring(wId(1).Length - 4) & wId(2).Substring(wId(2).Length - 4)

        Return sRc
    End Function
#End Region
#Region "プログラムのバージョン"
    ''' <summary>
    ''' Maps the platform and major.minor version to a display name; any combination not listed
    ''' returns "unKnown".
    ''' </summary>
    Public Function getOsVersion() As String
        Dim rc As String = "unKnown"
        Dim os As OperatingSystem = Environment.OSVersion
        Select Case os.Platform
            Case PlatformID.Win32Windows

                If os.Version.Major >= 4 Then
                    Select Case os.Version.Minor
                        Case 0
                            rc = "Windows 95"
                        Case 10
                            rc = "Windows 98"
                        Case 90
                            rc = "Windows Me"
                    End Select
                End If
            Case PlatformID.Win32NT
                Select Case os.Version.Major
                    Case 3
                        Select Case os.Version.Minor
                            Case 0
                                rc = "Windows NT 3"
                            Case 1
                                rc = "Windows NT 3.1"
                            Case 5
                                rc = "Windows NT 3.5"
                            Case 51
                                rc = "Windows NT 3.51"
                        End Select
                    Case 4
                        If os.Version.Minor = 0 Then
                            rc = "Windows NT 4.0"
                        End If
                    Case 5
                        If os.Version.Minor = 0 Then
                            rc = "Windows 2000"
                        ElseIf os.Version.Minor = 1 Then
                            rc = "Windows XP"
                        ElseIf os.Version.Minor = 2 Then
                            rc = "Windows 2003"
                        End If
                    Case 6  'Windows NT 6.0
                        If os.Version.Minor = 0 Then
                            rc = "Windows Vista"
                        ElseIf os.Version.Minor = 1 Then
                            rc = "Windows 2008"
                        ElseIf os.Version.Minor = 2 Then
                            rc = "Windows 7"
                        End If
                End Select
            Case PlatformID.WinCE
                rc = "Windows CE"
            Case PlatformID.Win32S
                rc = "Win32s"
        End Select
        Return rc
    End Function

    ''' <summary>
    ''' Queries WMI for Win32_OperatingSystem and returns TotalVisibleMemorySize from the first
    ''' instance as text.
    ''' </summary>
    Public Function getMemorySize() As String
        Dim mc As ManagementClass = _
        New ManagementClass("Win32_OperatingSystem")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        Dim mo As ManagementObject
        Dim rc As String
        For Each mo In moc
            rc = mo("TotalVisibleMemorySize").ToString()
            Exit For
        Next
        Return rc
    End Function
    Private Sub mnuVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVersion.Click
        ' Opens the version form without a modal dialog, so each click opens another window.
        Dim frmVersion As New Version()
        frmVersion.Show()
    End Sub
#End Region
#Region "ホームページオープン"
    Private Sub mnuSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSite.Click
        ' Opens the home page through the shell's default handler for web addresses.
        System.Diagnostics.Process.Start("http://www.vendor.example/")
    End Sub
#End Region

End Class
