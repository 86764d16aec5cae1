' Saves a table of definition records as a text file in binary mode: a "Ver3.0" header line, then
' one comma-separated line per record, in the column order given by an index array. When the
' canvas state value is 4, coordinates are shifted by the top-left point of the definition area,
' so the saved positions are relative to that corner. Records typed "PI" are followed in the same
' file by the raw bytes of their picture file, copied in 100-byte chunks. Any runtime error jumps
' to a cleanup label that closes whichever handles are open and leaves the result False.
Option Strict Off
Option Explicit On

Imports jp.co.act.common

Partial Public Class SuperLinks
	Inherits comMDIForm
	
    ''' <summary>
    ''' pObj is cast to MainCanbus, so it must be one; late-bound members such as Def and PaperInfo
    ''' rely on Option Strict Off. pDef is indexed (row, column): row 0 holds a type string whose
    ''' last two characters choose the format, and rows 1 to 59 hold the fields. pDefNo(i) gives the
    ''' pDef column written i-th.
    ''' </summary>
    Function saveDefFile(ByVal pObj As Object, ByVal pDefNo() As Integer, ByVal pDef As Object, ByRef Fname As String) As Boolean
        Dim W As Integer
        Dim Tmp As String
        Dim MaxCol, GyoNo, DefNo As Integer
        Dim PicSize As Integer
        Dim FilePic1() As Byte
        Dim PicOldX, PicOldY As Integer

        Dim FNo As Integer

        ' A fixed 100-byte buffer for the full chunks of a picture copy; the last partial chunk
        ' uses FilePic1 instead.
        Dim FilePic2(99) As Byte
        Dim SKbon As Integer
        Dim hFile As Integer

        ' SKbon divides every scaled coordinate, and at 1 it only leaves the rounding to two
        ' decimals in effect.
        SKbon = 1
        PicOldX = 0
        PicOldY = 0


        ' The loop below visits indices 0 to MaxCol-1 of pDefNo, so pDefNo needs at least MaxCol
        ' entries. When the upper bound is 0 or less, the function returns its default False
        ' without touching the file.
        MaxCol = UBound(pDef, 2)
        If MaxCol <= 0 Then
            Exit Function
        End If

        saveDefFile = False

        ' From here on, any error skips to L5, so the True assignment near the end is reached only
        ' if every record is written.
        On Error GoTo L5

        Dim CMPLT As Object
        Dim vntType As String
        Dim AllDef As String
        Dim ArySize As Integer

        '図面を開いた直後なら左上座標をDefに追加
        If CType(pObj, MainCanbus).G_CurCbus = 4 Then
            Dim pt() As PointF
            ' The first point of the definition area becomes the origin, e.g. an origin of (120,
            ' 80) turns a stored x of 150 into 30 and a stored y of 95 into 15.
            pt = getDefArea(CType(pObj, MainCanbus).Def)
            PicOldX = pt(0).X
            PicOldY = pt(0).Y

            'もし以下の定義があったら削除
            If getDefType("R", pObj.Def, 0) = "XY" Then
                If Fname.IndexOf("\Data\部屋\") > 0 Then
                    CType(pObj, MainCanbus).Def(44, 0) = ""
                End If
            End If

        End If

        ArySize = 1
        ' Errors are ignored here so that deleting a file that does not exist yet does not abort
        ' the save; normal error routing is restored right after.
        On Error Resume Next
        ' Deleting first keeps a new file that is shorter than the old one from ending in leftover
        ' bytes.
        Kill(Fname)

        On Error GoTo L5

        hFile = FreeFile()
        FileOpen(hFile, Fname, OpenMode.Binary, OpenAccess.Write)

        FilePut(hFile, "Ver3.0")
        FilePut(hFile, ControlChars.CrLf)

        ' A column whose type cell is Nothing produces no output line at all.
        For DefNo = 0 To MaxCol - 1
            W = pDefNo(DefNo)
            If Not IsNothing(pDef(0, W)) Then
                AllDef = pDef(0, W)
                vntType = Strings.Right(pDef(0, W), 2)
                Select Case vntType
                    'Ver3.0
                    '長さを持たないタイプは出力しない
                    Case "UP"

                    ' Types "UP", empty and two spaces match cases with no body, so no line is
                    ' written for them.
                    Case "", "  "   '空行はそのまま

                    ' Counting commas: the type, six paper fields, three empty fields from ",,,,",
                    ' pDef(10), pDef(11), then 48 more commas giving fields 12 to 59. That is 59
                    ' fields after the type, the same as the generic loop produces.
                    Case "SZ"
                        AllDef = AllDef & "," & pObj.PaperInfo.sSizeZumen
                        If pObj.PaperInfo.bOrient Then
                            AllDef = AllDef & ",R"
                        Else
                            AllDef = AllDef & ",P"
                        End If
                        AllDef = AllDef & "," & pObj.PaperInfo.iMarginTop
                        AllDef = AllDef & "," & pObj.PaperInfo.iMarginLeft
                        AllDef = AllDef & "," & pObj.PaperInfo.iMarginRight
                        AllDef = AllDef & "," & pObj.PaperInfo.iMarginBottom
                        Tmp = AllDef & ",,,,"
                        AllDef = Tmp & COM_FUNC.NVL(pDef(10, W), "")
                        Tmp = AllDef & ","
                        AllDef = Tmp & COM_FUNC.NVL(pDef(11, W), "")
                        AllDef = AllDef & New String(","c, 48)
                        FilePut(hFile, AllDef & ControlChars.CrLf)

                    Case Else

                        ' Each row 1 to 59 adds exactly one field, although some rows read a
                        ' different slot than their own.
                        For GyoNo = 1 To 59
                            If GyoNo = 1 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & pDef(GyoNo, W)
                            ElseIf GyoNo = 3 Then
                                Tmp = AllDef & ","
                                ' Rows 3 and 5 are x values and rows 4 and 6 are y values, each
                                ' reduced by the origin and rounded to two decimals.
                                AllDef = Tmp & (Math.Round((pDef(GyoNo, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 4 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(GyoNo, W) - PicOldY) / SKbon, 2))
                            ElseIf GyoNo = 5 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(GyoNo, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 6 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(GyoNo, W) - PicOldY) / SKbon, 2))
                            ElseIf GyoNo = 7 Then
                                Tmp = AllDef & ","
                                ' Rows 7 to 10 are not read from their own slots; they are rebuilt
                                ' as (x3, y6) and (x5, y4), the other two corner combinations of
                                ' the box that rows 3 to 6 span.
                                AllDef = Tmp & (Math.Round((pDef(3, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 8 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(6, W) - PicOldY) / SKbon, 2))
                            ElseIf GyoNo = 9 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(5, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 10 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(4, W) - PicOldY) / SKbon, 2))
                            ElseIf GyoNo = 11 Then
                                Tmp = AllDef & ","
                                ' Rows 11 to 14 are shifted from their own slots, with odd rows
                                ' treated as x and even rows as y.
                                AllDef = Tmp & (Math.Round((pDef(11, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 12 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(12, W) - PicOldY) / SKbon, 2))
                            ElseIf GyoNo = 13 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(13, W) - PicOldX) / SKbon, 2))
                            ElseIf GyoNo = 14 Then
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((pDef(14, W) - PicOldY) / SKbon, 2))

                            ElseIf GyoNo = 50 Or GyoNo = 52 Or GyoNo = 54 Or GyoNo = 56 Then
                                '図面座標幅
                                Tmp = AllDef & ","
                                ' Rows 50 to 57 default to 0 when empty and are shifted by the
                                ' origin but not divided by SKbon.
                                AllDef = Tmp & (Math.Round((COM_FUNC.NVL(pDef(GyoNo, W), 0) - PicOldX), 2))

                            ElseIf GyoNo = 51 Or GyoNo = 53 Or GyoNo = 55 Or GyoNo = 57 Then
                                '図面座標高さ
                                Tmp = AllDef & ","
                                AllDef = Tmp & (Math.Round((COM_FUNC.NVL(pDef(GyoNo, W), 0) - PicOldY), 2))

                            ElseIf GyoNo = 25 Then
                                'テキスト属性
                                Tmp = AllDef & ",""" & "" & pDef(GyoNo, W) & """"
                                ' Row 25 is written inside double quotes.
                                AllDef = Tmp

                            ElseIf GyoNo = 15 Then
                                Tmp = AllDef & "," & pDef(GyoNo, W)
                                AllDef = Tmp

                            ElseIf GyoNo = 43 Then

                                ' In state 4, row 43 always becomes an empty field, whatever it
                                ' holds.
                                If CType(pObj, MainCanbus).G_CurCbus = 4 Then
                                    'Proの場合は旧バージョン互換の為、出力しない(常に空)
                                    AllDef = AllDef & ","
                                Else
                                    Tmp = AllDef & ","
                                    AllDef = Tmp & pDef(GyoNo, W)
                                End If

                            Else
                                'Ver3.0
                                Select Case Microsoft.VisualBasic.Right(pDef(0, W), 2)
                                    Case "RC"
                                        'レイヤカラーの場合↓
                                        If GyoNo = 37 Or GyoNo = 38 Or GyoNo = 39 Or GyoNo = 40 Then
                                            ' For "RC" records, rows 37 to 40 are scaled and
                                            ' rounded with empty taken as 0; every other row is
                                            ' written as stored.
                                            AllDef = AllDef & "," & Math.Round((COM_FUNC.NVL(pDef(GyoNo, W), 0) / SKbon), 2)
                                        Else
                                            AllDef = AllDef & "," & pDef(GyoNo, W)
                                        End If

                                    Case "CR"
                                        If GyoNo = 30 Or GyoNo = 32 Then
                                            ' CShort turns the value into a 16-bit integer, so a
                                            ' fractional value is rounded and an out-of-range one
                                            ' raises an error that ends the save. A shifted result
                                            ' below 0 is clamped, e.g. x 70 with origin 120 gives
                                            ' -50, which is saved as 0.
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldX
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        ElseIf GyoNo = 31 Or GyoNo = 33 Then
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldY
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        Else
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & pDef(GyoNo, W)
                                        End If
                                    Case "CI"
                                        ' "CI" records shift only rows 30 (x) and 31 (y), using
                                        ' the same clamping as "CR".
                                        If GyoNo = 30 Then
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldX
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        ElseIf GyoNo = 31 Then
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldY
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        Else
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & pDef(GyoNo, W)
                                        End If

                                    Case "DN", "JR", "RV", "RD", "RH", "WD", "WW", "MN"
                                        ' For this group the coordinate pair sits in rows 31 (x)
                                        ' and 32 (y), one slot later than for "CR" and "CI".
                                        If GyoNo = 31 Then
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldX
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        ElseIf GyoNo = 32 Then
                                            CMPLT = CShort(pDef(GyoNo, W)) - PicOldY
                                            If CMPLT < 0 Then CMPLT = 0
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & Math.Round(CMPLT / SKbon, 2)
                                        Else
                                            Tmp = AllDef & ","
                                            AllDef = Tmp & COM_FUNC.NVL(pDef(GyoNo, W), "")
                                        End If
                                    Case "PI"
                                        If GyoNo = 30 Then
                                            ' Row 30 is saved as a temp path built from the root
                                            ' path and the column number, e.g. W = 7 gives
                                            ' "\Temp\pic00007.tmp", not the source path held in
                                            ' pDef(30, W).
                                            AllDef = AllDef & "," & [global].RootPath & "\Temp\pic" & W.ToString("00000") & ".tmp"
                                        ElseIf GyoNo = 31 Then
                                            ' Row 31 stores the byte count of the source picture,
                                            ' and the source stays open on FNo until its bytes are
                                            ' copied after this record's line.
                                            PicSize = getFileLength(pDef(30, W))
                                            FNo = FreeFile()
                                            FileOpen(FNo, pDef(30, W), OpenMode.Binary, OpenAccess.Read)
                                            AllDef = AllDef & "," & PicSize
                                        Else
                                            AllDef = AllDef & "," & COM_FUNC.NVL(pDef(GyoNo, W), "")
                                        End If

                                    Case "TX", "ST", "SC"
                                        ' Rows 33, 35, 36 and 48 of text-type records are quoted;
                                        ' the other rows are written as stored, with empty written
                                        ' as an empty field.
                                        If GyoNo = 35 Or GyoNo = 36 Or GyoNo = 33 Or GyoNo = 48 Then
                                            'ダブルクォーテーションを付加
                                            Tmp = AllDef & "," & """" & COM_FUNC.NVL(pDef(GyoNo, W), "") & """"
                                            AllDef = Tmp
                                        Else
                                            'Ver2.5
                                            '線幅が小数点のまま出力
                                            Tmp = AllDef & "," & COM_FUNC.NVL(pDef(GyoNo, W), "")
                                            AllDef = Tmp
                                        End If
                                    Case Else
                                        Tmp = AllDef & "," & COM_FUNC.NVL(pDef(GyoNo, W), "")
                                        AllDef = Tmp
                                End Select
                            End If
                        Next GyoNo
                        If Strings.Right(pDef(0, W), 2) = "SC" Then
                            ' Line breaks are removed from "SC" records only, so the record stays
                            ' on one output line.
                            AllDef = AllDef.Replace(vbCrLf, "")
                        End If
                        FilePut(hFile, AllDef & ControlChars.CrLf)
                        ' The picture bytes go straight after the record line and are read back in
                        ' 100-byte chunks, e.g. 250 bytes means two full chunks and then a 50-byte
                        ' tail followed by CrLf.
                        If Strings.Right(pDef(0, W), 2) = "PI" Then

                            Do
                                If PicSize >= 100 Then
                                    FileGet(FNo, FilePic2)
                                    FilePut(hFile, FilePic2)

                                    PicSize = PicSize - 100
                                Else
                                    ReDim FilePic1(PicSize - 1)
                                    FileGet(FNo, FilePic1)
                                    FilePut(hFile, FilePic1)
                                    FilePut(hFile, ControlChars.CrLf)
                                    FileClose(FNo)
                                    ' Resetting FNo keeps the error handler from closing this
                                    ' handle a second time.
                                    FNo = 0
                                    Exit Do
                                End If
                            Loop
                        End If
                End Select
            End If
        Next DefNo

        ' Reaching this point means every selected record and picture was written.
        saveDefFile = True
        FileClose(hFile)
        Exit Function

L5:
        ' Errors during cleanup are ignored, so closing an unopened handle cannot stop the exit,
        ' and the result stays False.
        On Error Resume Next
        FileClose(hFile)
        ' FNo is nonzero only while a picture source file is open.
        If FNo <> 0 Then FileClose(FNo)
        Exit Function
    End Function
End Class
