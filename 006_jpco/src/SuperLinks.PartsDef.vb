Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports jp.co.act.common.COM_FUNC
Partial Public Class SuperLinks
	Inherits comMDIForm

    ''' <summary>
    ''' Number of fields in a Ver3.0 part record. CurDef.Def is dimensioned (PRAMCNT, n), rows 0 to
    ''' 60 like MainCanbus.Def, and a record fills rows 0 to PRAMCNT - 1.
    ''' </summary>
    Private Const PRAMCNT As Integer = 60

	''' <summary>
	''' Returns False only when the file cannot be opened or its first line is empty. Otherwise it
	''' returns True, even if some records failed to parse.
	''' </summary>
	Public Function getPartsDef(ByVal pObj As Object, ByRef Fname As String) As Boolean
        Dim inLine As String = ""
        Dim Param(60) As Object
        Dim tmpa(99) As Byte
        Dim POSI() As Byte
        Dim Fn As Integer, pFN As Integer
        Dim IsErr As Boolean
        Dim IsGmnLn As Boolean
        Dim Pix1 As Integer = 0
        Dim e As Integer
        Dim SubStrSt As Integer = 0
        Dim ctr As Integer, i As Integer
        Dim getFN As Integer, pLen As Integer
        Dim SubStrs As String
        Dim DefMd As String = "@@@@"
        '
        '================================================================
        '
        ' Reads definition of parts and fills the "CurDef.Def" array.
        '
        '
        '================================================================
        '
        IsErr = False
        CurCtr = -1
        ' There is room for 10001 records. Each record beyond that grows the table by one row.
        ReDim CurDef.Def(PRAMCNT, 10000)
        '
        On Error Resume Next
        '
        Fn = FreeFile ' Get unused file number.
        FileOpen(Fn, Fname, OpenMode.Binary, OpenAccess.Read)
        If Err.Number <> 0 Then Return IsErr
        '
        '============= Read First line =========================
        '
        inLine = LineInput(Fn)
        If Len(inLine) <= 0 Then
            FileClose(Fn)
            Return IsErr
        End If

        '
        '          "Ver2.0"
        '
        sVer = 10
        ' A first line shorter than six characters matches no header, so the
        ' version then stays 10.
        If VB.Left(inLine, 6) = "Ver2.0" Then sVer = 20
        If VB.Left(inLine, 6) = "Ver2.2" Then sVer = 22
        If VB.Left(inLine, 6) = "Ver3.0" Then sVer = 30
        '
        IsGmnLn = True

        Do
            ' In version 1 the header line itself is the first record. Later versions skip the
            ' header and read fields from the next line.
            If (Not IsGmnLn Or sVer >= 20) Then
                If sVer = 10 Then
                    If EOF(Fn) Then Exit Do
                    On Error Resume Next
                    inLine = LineInput(Fn)
                    If Err.Number <> 0 Then Exit Do
                    ' Empty lines are skipped only in version 1.
                    If Len(inLine) <= 0 Then Continue Do
                Else
                    '----Read value of parameters as specified
                    '
                    Dim par_cnt As Integer = 0
                    If sVer = 20 Then
                        par_cnt = 41 'ver2.0 has 41 parameter
                    ElseIf sVer = 22 Then
                        par_cnt = 45 'ver2.2 has 45 parameter
                    Else
                        par_cnt = PRAMCNT 'ver3.0 has 60 parameter
                    End If
                    '
                    On Error Resume Next
                    inLine = LineInput(Fn)
                    If Err.Number <> 0 Then Exit Do
                    SubStrSt = 0 'subStr start string
                    '--- read params
                    '
                    For ctr = 1 To par_cnt
                        'estimate the next comma pos
                        e = inLine.IndexOf(",", SubStrSt) + 1
                        If e = 0 Then 'same as not found
                            SubStrs = inLine.Substring(SubStrSt)
                            '
                            If (ctr = par_cnt) Then
                                Param(ctr - 1) = SubStrs
                            Else
                                ' jika block_end=TX antisipasi TX dengan katakata "..."-nya menyambung ke baris berikutnya
                                If VB.Right(CStr(Param(0)), 2) = "TX" Then
                                    On Error Resume Next
                                    inLine = LineInput(Fn)
                                    If Err.Number <> 0 Then GoTo exit_while
                                    ctr = ctr - 1
                                    e = 0
                                    inLine = SubStrs & vbCrLf & inLine
                                Else
                                    Param(ctr - 1) = SubStrs
                                    For i = ctr To par_cnt - 1
                                        Param(i) = Nothing
                                    Next
                                    Exit For
                                End If
                            End If
                        Else
                            ' Fields 32, 37 and 49, counting from 1, may hold quoted text
                            ' containing commas or line breaks.
                            If ((ctr = 37) Or (ctr = 32) Or (ctr = 49)) Then 'allow double quote
                                SubStrs = inLine.Substring(SubStrSt, e - SubStrSt - 1)
                                '-- mungkin SubStrs bernilai "...." yang menyambung ke baris berikutnya
                                DefMd = ""
                                ' DefMd is set only when field 0 is exactly four characters long,
                                ' such as "  TX".
                                If (CStr(Param(0)).Length = 4) Then
                                    DefMd = VB.Right(CStr(Param(0)), 2)
                                End If
                                ' Quoted text is joined only for non-empty TX fields 37 and 49 and
                                ' non-empty SC fields 32 and 37.
                                If ((DefMd = "TX" And (ctr <> 32) And (SubStrs <> "")) Or (DefMd = "SC" And ((ctr = 32) Or (ctr = 37)) And (SubStrs <> ""))) Then
                                    ' In version 3 field 32 is taken as read, without joining.
                                    If Not (ctr = 32 And sVer = 30) Then 'tidak perlu get self defined profile in ver 3

                                    While (True)
                                        If (SubStrs.Length > 1) Then
                                            If SubStrs.Substring(SubStrs.Length - 1, 1) = """" Then Exit While
                                            Dim tmps As Integer = SubStrSt + SubStrs.Length
                                            e = inLine.IndexOf("""", tmps)
                                            ' There is no closing quote on this line. The rest of
                                            ' the line is joined to the next physical line with
                                            ' CRLF, and the search goes on from index 0 of the
                                            ' joined text.
                                            If e <= 0 Then '} menyambung ke baris berikutnya
                                                On Error Resume Next
                                                Dim t As Object = LineInput(Fn)
                                                If Err.Number <> 0 Then Exit While
                                                SubStrs = inLine.Substring(SubStrSt)
                                                inLine = SubStrs & vbCrLf & t
                                                SubStrSt = 0
                                            Else
                                                SubStrs = SubStrs & inLine.Substring(tmps, (e - tmps + 1))
                                                ' e now points just past the closing quote, at the
                                                ' comma that ends the field, so the next field
                                                ' starts after it. Example: with "a,b",x the first
                                                ' piece is "a, then ,b" is added, and the next field
                                                ' starts at index 6, the x.
                                                e = e + 2
                                            End If
                                        Else
                                            Exit While
                                        End If
                                    End While
                                    End If

                                End If
                                Param(ctr - 1) = SubStrs
                            Else
                                Param(ctr - 1) = inLine.Substring(SubStrSt, e - SubStrSt - 1)
                            End If

                            ' One quote is removed from each end, so "abc" is stored as abc.
                            If CStr(Param(ctr - 1)).Length > 0 Then
                                If CStr(Param(ctr - 1)).Substring(0, 1) = """" Then Param(ctr - 1) = CStr(Param(ctr - 1)).Substring(1)
                                If (CStr(Param(ctr - 1)).Substring(CStr(Param(ctr - 1)).Length - 1, 1) = """") Then Param(ctr - 1) = CStr(Param(ctr - 1)).Substring(0, CStr(Param(ctr - 1)).Length - 1)
                            End If
                        End If
                        ' e is the 1-based comma position, which is also the 0-based start of the
                        ' next field. A value of 0 restarts at the beginning of the line.
                        SubStrSt = e
                    Next
                End If
            End If
            IsGmnLn = False
            '
            CurCtr = CurCtr + 1 'increment number of definitions
            ' ReDim Preserve can change only the last dimension, which is why the record index is
            ' the second subscript.
            If (CurCtr >= 10000) Then ReDim Preserve CurDef.Def(PRAMCNT, CurCtr)

            If sVer = 10 Then
                'memisahkan path/file/profile
                Call getPartsDefV1(inLine)
            Else
                '
                'end Var check
                '
                For i = 0 To PRAMCNT - 1
                    CurDef.Def(i, CurCtr) = Param(i) '
                Next
                CurDef.Def(29, CurCtr) = 0 ' Default dummy value

                'default for non definite value
                If IsNothing(CurDef.Def(26, CurCtr)) Then CurDef.Def(26, CurCtr) = 1 '  "X" scaling multipliers
                ' Only fields that were never assigned are Nothing. An empty field holds an empty
                ' string and keeps it.
                If IsNothing(CurDef.Def(27, CurCtr)) Then CurDef.Def(27, CurCtr) = 1 '  "Y" scaling multipliers
                If IsNothing(CurDef.Def(28, CurCtr)) Then CurDef.Def(28, CurCtr) = 0 '  "rotation" angle: (not used?)

            End If
            'memisahkan path/file/profile
            If (sVer <> 30) Then
                ' Runs for versions 1 to 2.2. Version 3 records are kept as read.
                getPartsDefV2(pObj)
            End If

            ' check block start and get sheet size data
            '
            Select Case VB.Right(CStr(CurDef.Def(0, CurCtr)), 2) 'Param(0), parameter 1 of section (1 to 9)
                Case "SZ"
                    sSize = CurDef.Def(1, CurCtr) 'Param(1), Paper size
                    sOrent = True
                    ' Landscape unless field 2 is exactly P.
                    If CurDef.Def(2, CurCtr) = "P" Then sOrent = False 'Param(2)
                Case "PI" 'picture
                    '
                    If VB.Dir(RootPath & "\Temp", FileAttribute.Directory) = "" Then
                        '
                        MkDir(RootPath & "\Temp")
                    End If
                    'Param30
                    pLen = Len(CurDef.Def(30, CurCtr))
                    ' Looks for the last backslash in the picture path. If there is none, getFN
                    ' stays 0 and the whole value is the file name; for example C:\a\b.bmp gives
                    ' b.bmp.
                    getFN = pLen
                    While ((getFN >= 1))
                        'Param30
                        If Mid(CurDef.Def(30, CurCtr), getFN, 1) = "\" Then Exit While
                        getFN = getFN - 1
                    End While
                    ' Mencegah kesalahan "file still in use"
                    Dim cid As Integer = getChildId()
                    ' The child id prefix gives each child window its own file name for the same
                    ' picture.
                    CurDef.Def(30, CurCtr) = IO.Path.Combine(RootPath, "Temp", cid.ToString & "_" & Mid(CurDef.Def(30, CurCtr), getFN + 1)) 'Param30 
                    On Error Resume Next
                    ' Any earlier copy is deleted first. A missing file is ignored under Resume
                    ' Next.
                    Kill(CurDef.Def(30, CurCtr)) 'Param30
                    ' Field 31 is the byte count of the picture data, which follows in the file
                    ' right after the current line.
                    Dim cLen As Integer = CurDef.Def(31, CurCtr) 'Param31
                    pFN = FreeFile
                    FileOpen(pFN, CurDef.Def(30, CurCtr), OpenMode.Binary, OpenAccess.Write)
                    Do
                        'Param31 
                        Pix1 = Seek(Fn)
                        ' Copies in 100-byte blocks and then the remainder, so 250 bytes go as
                        ' 100, 100 and 50.
                        If cLen >= 100 Then
                            FileGet(Fn, tmpa, Pix1)
                            FilePut(pFN, tmpa)
                            cLen = cLen - 100
                        Else
                            ReDim POSI(cLen - 1)
                            FileGet(Fn, POSI, Pix1)
                            FilePut(pFN, POSI)
                            ' close bmp
                            FileClose(pFN)
                            Exit Do
                        End If
                    Loop
                    ' avoids incorrect line-break ext EOF
                    inLine = LineInput(Fn)
                    '
                Case "JS" 'start joints
                    ' if this joint is from tool or a valve then previous joint and this joint are one
                    'cbus = 2 defntonya sudah ada 1 joint saja, yaitu joint valve itu sendiri
                    '--------------------------------------------------------------------
                    If (pObj.G_CurCbus = 2S) And VB.Right(Fname, 4) = ".prt" Then   ' Previous and current joints to be 1
                        ' For cbus 2 in a .prt file the joint record is duplicated into an extra
                        ' RC row. Fields 18 and 22 to 24 are cleared on both rows.
                        CurCtr = CurCtr + 1 'increment number of definitions
                        If (CurCtr >= 10000) Then ReDim Preserve CurDef.Def(PRAMCNT, CurCtr)

                        For getFN = 1 To PRAMCNT - 1
                            CurDef.Def(getFN, CurCtr) = CurDef.Def(getFN, CurCtr - 1) 'same as previous joint
                        Next getFN

                        ' The two leading spaces keep the four-character form, so the last two
                        ' characters read as RC. The type check has already run for this record,
                        ' so the RC adjustment below is not applied to it.
                        CurDef.Def(0, CurCtr) = "  RC" 'pj for length 20.4
                        CurDef.Def(37, CurCtr) = 0  '
                        CurDef.Def(38, CurCtr) = 0  '
                        CurDef.Def(39, CurCtr) = 0  '
                        CurDef.Def(40, CurCtr) = 0  '

                        'Because of the previous joint has 90 degree bend
                        '
                        CurDef.Def(22, CurCtr - 1) = 0
                        CurDef.Def(23, CurCtr - 1) = 0
                        CurDef.Def(24, CurCtr - 1) = 0
                        '
                        CurDef.Def(22, CurCtr) = 0
                        CurDef.Def(23, CurCtr) = 0
                        CurDef.Def(24, CurCtr) = 0
                        '
                        CurDef.Def(18, CurCtr - 1) = 0
                        CurDef.Def(18, CurCtr) = 0
                    End If
                ' Equal start and end coordinates are moved 8 apart, so the text box has neither
                ' zero width nor zero height.
                Case "TX"

                    'Param 5-8     Dimension points  X1 = X2 and Y1 = Y2 in TX ?
                    '                             Specifies the x and y coordinates for the beginning of a text part (x3 > x2)

                    'Param4,5,3,6
                    If CurDef.Def(3, CurCtr) = CurDef.Def(5, CurCtr) Then CurDef.Def(5, CurCtr) += 8
                    If CurDef.Def(4, CurCtr) = CurDef.Def(6, CurCtr) Then CurDef.Def(6, CurCtr) += 8
                    ' A value of 2700 in field 16 is replaced by flag 1 in field 28, and field 16
                    ' is reset to 0.
                    If (NVL(CurDef.Def(16, CurCtr), 0) = 2700) Then
                        CurDef.Def(28, CurCtr) = 1
                        CurDef.Def(16, CurCtr) = 0
                    End If
                    ' A fourth character of 2 in field 33 becomes 0, so 1112 becomes 1110.
                    If CStr(NVL(CurDef.Def(33, CurCtr), "1112")).Substring(3, 1) = "2" Then
                        CurDef.Def(33, CurCtr) = CStr(NVL(CurDef.Def(33, CurCtr), "1112")).Substring(0, 3) & "0"
                    End If
                Case "RC"
                    'Param4,5,3,6
                    If CurDef.Def(3, CurCtr) = CurDef.Def(5, CurCtr) Then CurDef.Def(5, CurCtr) += 8
                    If CurDef.Def(4, CurCtr) = CurDef.Def(6, CurCtr) Then CurDef.Def(6, CurCtr) += 8
                ' For a wall, the Y end is moved by 8 only when both points are equal.
                Case "WL"
                    'Param4,5,3,6
                    If (CurDef.Def(3, CurCtr) = CurDef.Def(5, CurCtr) And CurDef.Def(4, CurCtr) = CurDef.Def(6, CurCtr)) Then CurDef.Def(6, CurCtr) += 8
            End Select
            '
            If EOF(Fn) Then Exit Do

        Loop
        '
exit_while:
        FileClose(Fn) 'close the selected file
        '
        If CurCtr < 10000 Then ReDim Preserve CurDef.Def(PRAMCNT, CurCtr + 1)
        '
        If sVer < 30 Then
            getPartsDefV21()
        End If
        '
        RotateSW = False  '  The "rotate" switch OFF
        '
        IsErr = True
        '
        getPartsDef = IsErr   'required as a function
        '
    End Function

    ''' <summary>
    ''' Reads one record of a Ver1 file, which has no "VerX.X" header: every line, the first one
    ''' included, is a record. Its fields are laid out as in Ver2.0 (at most 41 values separated by
    ''' commas); a value in double quotes may hold commas, and the quotes are dropped. The values go
    ''' into column CurCtr of CurDef.Def as strings, with the same defaults as the later versions, so
    ''' that getPartsDefV2 can convert the record like a Ver2.0 one.
    ''' </summary>
    Private Sub getPartsDefV1(ByVal inLine As String)
        Const V1_PRAMCNT As Integer = 41
        Dim i As Integer
        Dim iCol As Integer = 0
        Dim bQuote As Boolean = False
        Dim sField As New System.Text.StringBuilder

        For i = 0 To Len(inLine) - 1
            Dim c As Char = inLine.Chars(i)
            If c = """"c Then
                bQuote = Not bQuote
            ElseIf c = ","c And Not bQuote Then
                If iCol < V1_PRAMCNT Then CurDef.Def(iCol, CurCtr) = sField.ToString()
                iCol = iCol + 1
                sField.Length = 0
            Else
                sField.Append(c)
            End If
        Next
        If iCol < V1_PRAMCNT Then CurDef.Def(iCol, CurCtr) = sField.ToString()

        CurDef.Def(29, CurCtr) = 0 ' Default dummy value
        If IsNothing(CurDef.Def(26, CurCtr)) Then CurDef.Def(26, CurCtr) = 1 '  "X" scaling multipliers
        If IsNothing(CurDef.Def(27, CurCtr)) Then CurDef.Def(27, CurCtr) = 1 '  "Y" scaling multipliers
        If IsNothing(CurDef.Def(28, CurCtr)) Then CurDef.Def(28, CurCtr) = 0 '  "rotation" angle
    End Sub


End Class
