' Normalizes one row of the shared CurDef.Def table, the row at CurCtr, choosing each conversion
' from the left and right codes that getDefType reads from that row. Shared columns are settled
' first: the padded name, the column 41 flag, and the digit and hatch name from column 25. A
' branch for each type then rewrites coordinates, text style, line style or direction, and the HO
' branch appends template rows after CurCtr. The method ends by filling columns 50 to 57 with the
' corners of whatever row CurCtr points at last, so callers see CurCtr moved forward after HO.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports jp.co.act.common
Imports jp.co.act.graphics

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' pObj is used only by the TX branch, which passes it to classGDI to measure text.
    ''' </summary>
    Private Sub getPartsDefV2(ByVal pObj As Object)
        Dim k As Integer

        ' k stays on the starting row even when HO advances CurCtr, so the edits for each type use
        ' k while the closing corner code uses CurCtr.
        k = CurCtr
        ' Left-pads the name with spaces to four characters, so "TX" becomes "  TX".
        If Len(CurDef.Def(0, k)) < 4 Then
            CurDef.Def(0, k) = VB.Right(VB.Space(4) & CurDef.Def(0, k), 4)
        End If

        Dim pLeft As String
        Dim pRight As String
        pLeft = getDefType("L", CurDef.Def, k)
        pRight = getDefType("R", CurDef.Def, k)

        ' Column 41 is cleared for a right code of RM or MP, then a left code of RM or MP wins
        ' because it is checked afterwards; left RM with right MP ends as "RM".
        If pRight = "RM" Then
            CurDef.Def(41, k) = ""
        End If
        If pRight = "MP" Then
            CurDef.Def(41, k) = ""
        End If
        If pLeft = "RM" Then
            CurDef.Def(41, k) = "RM"
        End If
        If pLeft = "MP" Then
            CurDef.Def(41, k) = "MP"
        End If

        ' ◆図面ファイル区分がRMの場合定義名の1文字目をXに変換する
        If pLeft = "RM" Then
            CurDef.Def(0, k) = "XY" & pRight
        End If

        ' The first character of column 25 moves to column 42 before column 25 is overwritten. The
        ' last character picks a hatch name spelled like a HatchStyle member: "13" gives column 42
        ' "1" and "BackwardDiagonal", while an empty value or any other last digit gives an empty
        ' name.
        CurDef.Def(42, k) = VB.Left(CurDef.Def(25, k), 1)
        Select Case VB.Right(CurDef.Def(25, k), 1)
            Case "0"
                CurDef.Def(25, k) = "Horizontal"
            Case "1"
                CurDef.Def(25, k) = "Vertical"
            Case "2"
                CurDef.Def(25, k) = "ForwardDiagonal"
            Case "3"
                CurDef.Def(25, k) = "BackwardDiagonal"
            Case "4"
                CurDef.Def(25, k) = "Cross"
            Case "5"
                CurDef.Def(25, k) = "DiagonalCross"
            Case Else
                CurDef.Def(25, k) = ""
        End Select

        Dim uTextRect As RectangleF
        Dim strValue As String
        Dim NewValue As String
        Dim uValue1 As String
        Dim uStyle As String

        Select Case pRight
            Case "RM", "MP"
                ' Stretches the end point from the start point by the factors in columns 26 and
                ' 27; with x1=10, x2=30 and factor 1.5, x2 becomes 10+20*1.5=40.
                CurDef.Def(5, k) = CurDef.Def(3, k) + (CurDef.Def(5, k) - CurDef.Def(3, k)) * CurDef.Def(26, k)
                CurDef.Def(6, k) = CurDef.Def(4, k) + (CurDef.Def(6, k) - CurDef.Def(4, k)) * CurDef.Def(27, k)

            Case "TX"
                ' strValue keeps the old column 33 for the alignment test below. Its first two
                ' characters fold into one digit (11→3, 10→1, 01→2, 00→0) and the third is the
                ' alignment, so a value shorter than three characters makes Substring throw.
                strValue = CurDef.Def(33, k)
                NewValue = ""
                If strValue.Substring(0, 1) = "1" Then
                    If strValue.Substring(1, 1) = "1" Then
                        NewValue = NewValue + "3"
                    Else
                        NewValue = NewValue + "1"
                    End If
                Else
                    If strValue.Substring(1, 1) = "1" Then
                        NewValue = NewValue + "2"
                    Else
                        NewValue = NewValue + "0"
                    End If
                End If
                ' Vertical text puts "1" before the alignment digit, and horizontal text puts it
                ' after; "102" becomes "1210" horizontal or "1120" vertical.
                If NVL(CurDef.Def(28, k), "0") = "1" Then
                    '縦書き
                    NewValue = NewValue + "1"
                    NewValue = NewValue + strValue.Substring(2, 1)
                Else
                    NewValue = NewValue + strValue.Substring(2, 1)
                    NewValue = NewValue + "1"
                End If
                NewValue = NewValue + "0"
                CurDef.Def(33, k) = NewValue

                ' Measures the text with the folded flag digit as its style, to learn the room it
                ' needs.
                Dim gsDRAW As New classGDI(pObj)
                gsDRAW.TextInfo.TargetText = NVL(CurDef.Def(36, k), "")
                gsDRAW.TextInfo.FontName = NVL(CurDef.Def(35, k), "")
                gsDRAW.TextInfo.FontSize = NVL(CurDef.Def(34, k), 10)
                gsDRAW.TextInfo.FontTate = NVL(CurDef.Def(28, k), "0")
                gsDRAW.TextInfo.FontStyle = CStr(NVL(CurDef.Def(33, k), "0")).Substring(0, 1)
                uTextRect = gsDRAW.getTextRect(gsDRAW.TextInfo)

                Dim dW As Single
                Dim dH As Single

                dW = Math.Abs(CurDef.Def(5, k) - CurDef.Def(3, k))
                dH = Math.Abs(CurDef.Def(6, k) - CurDef.Def(4, k))

                ' A box narrower than the text is widened. Right alignment "2" moves only x1 left,
                ' centre "1" moves x1 by half the overflow and then sets x2, and other values keep
                ' x1. With x1=100, x2=140, width 60 and centre, the result is x1=90, x2=150.
                If dW < uTextRect.Width Then
                    If strValue.Substring(2, 1) = "2" Then
                        '右寄せ
                        CurDef.Def(3, k) -= (uTextRect.Width - dW)
                    Else
                        If strValue.Substring(2, 1) = "1" Then
                            '中央に移動
                            CurDef.Def(3, k) -= (uTextRect.Width - dW) / 2
                        End If
                        CurDef.Def(5, k) = CurDef.Def(3, k) + uTextRect.Width
                    End If
                End If
                ' Height always grows evenly about the centre, whatever the alignment.
                If dH < uTextRect.Height Then
                    CurDef.Def(4, k) -= (uTextRect.Height - dH) / 2
                    CurDef.Def(6, k) = CurDef.Def(4, k) + uTextRect.Height
                End If

            Case "LI", "RC", "SC"
                ' Builds a four-digit line style. The first digit is 3 for style 2 and 1
                ' otherwise, and styles 3 and 4 set the rest. Style 4 gives "1200", style 2 gives
                ' "3000", and an empty value counts as "0" and gives "1000".
                uStyle = NVL(CurDef.Def(17, k), "0")
                uValue1 = "1" '塗り
                If uStyle = "2" Then
                    uValue1 = "3" '破線
                End If

                If uStyle = "3" Then '中抜線
                    uValue1 = uValue1 & "020"
                ElseIf uStyle = "4" Then  '中抜塗り
                    uValue1 = uValue1 & "200"
                Else
                    uValue1 = uValue1 & "000"
                End If
                CurDef.Def(17, k) = uValue1

                If pRight = "SC" Then
                    ' The text in column 31 moves to column 36, and columns 30 to 32 end as zero.
                    CurDef.Def(36, k) = CurDef.Def(31, k)
                    CurDef.Def(31, k) = """"""
                    CurDef.Def(30, k) = 0
                    CurDef.Def(31, k) = 0
                    CurDef.Def(32, k) = 0
                End If

            Case "RD", "RS", "RZ", "RH", "JR", "DN", "MN", "RV" '廻り線の場合バーストしない
                ' Overwrites the column 42 digit taken from column 25 above.
                CurDef.Def(42, k) = "1"
                CurDef.Def(18, k) = 1
            Case "ST"
                CurDef.Def(34, k) = 8
                CurDef.Def(28, k) = "0"
                CurDef.Def(33, k) = "0000"
            Case "TG"
                CurDef.Def(18, k) = 1
            Case "BW"
                CurDef.Def(28, k) = 0
                CurDef.Def(44, k) = 1
                CurDef.Def(45, k) = 2
            Case "CR"
                Dim pX1 As Integer, pX2 As Integer, aY1 As Integer, aY2 As Integer
                ' Coordinates are read as Integer, so fractional values are rounded and are
                ' written back rounded when swapped.
                pX1 = CurDef.Def(3, k)
                pX2 = CurDef.Def(5, k)
                aY1 = CurDef.Def(4, k)
                aY2 = CurDef.Def(6, k)
                ' Reorders the box so y1 ≤ y2 and x1 ≤ x2, recording the original direction in
                ' column 28: 1 when x and y both rose, 2 when y fell and x rose, 3 when both fell,
                ' 4 when x fell and y did not. (50,80) to (20,30) gives 3 and the box
                ' (20,30)-(50,80); equal x counts as falling.
                If aY1 > aY2 Then
                    CurDef.Def(4, k) = aY2
                    CurDef.Def(6, k) = aY1
                    If pX1 < pX2 Then
                        CurDef.Def(28, k) = "2"
                    Else
                        CurDef.Def(28, k) = "3"
                        CurDef.Def(3, k) = pX2
                        CurDef.Def(5, k) = pX1
                    End If
                Else
                    If pX1 < pX2 Then
                        CurDef.Def(28, k) = "1"
                    Else
                        CurDef.Def(28, k) = "4"
                        CurDef.Def(3, k) = pX2
                        CurDef.Def(5, k) = pX1
                    End If
                End If
            Case "HO"
                Dim ii As Integer, x1 As Single, y1 As Single, x2 As Single, y2 As Single
                Dim ps1 As Single, ps2 As Single, pf1 As Single, pf2 As Single
                Dim src As Integer, pAlign1 As Integer, pAlign2 As Integer
                Dim pat As String
                Dim p() As String
                Dim ScaleR1 As Single, ScaleR2 As Single
                Dim i As Integer

                ' ii keeps the HO row while CurCtr advances over appended rows.
                ii = CurCtr
                x1 = CurDef.Def(3, ii) : y1 = CurDef.Def(4, ii)
                x2 = CurDef.Def(5, ii) : y2 = CurDef.Def(6, ii)
                ScaleR1 = 1
                ScaleR2 = 1
                ' Errors from here to the end of the method are skipped rather than raised, and
                ' the loop below leaves on a nonzero Err.Number.
                On Error Resume Next
                src = FreeFile()
                FileOpen(src, RootPath & "\parts\" & "方位.prt", OpenMode.Binary, OpenAccess.Read)

                ' The first line is discarded; if it is empty, the whole template is skipped.
                pat = LineInput(src)
                If Len(pat) > 0 Then
                    Do
                        pat = LineInput(src)
                        If Err.Number <> 0 Then
                            Exit Do
                        Else
                            p = Split(pat, ",")

                            ' The record whose first field is two spaces plus MK describes the
                            ' template box. It renames the HO row and sets scale factors of target
                            ' size over template size from fields 3 to 6, so a width of 200 over
                            ' 100 gives 2.
                            If p(0) = VB.Space(2) & "MK" Then
                                CurDef.Def(0, ii) = pLeft & "MK"
                                ps1 = p(3) : ps2 = p(4) : pf1 = p(5) : pf2 = p(6)
                                ScaleR1 = Math.Abs(x2 - x1) / Math.Abs(pf1 - ps1)
                                ScaleR2 = Math.Abs(y2 - y1) / Math.Abs(pf2 - ps2)
                                pAlign1 = CurDef.Def(1, ii)
                                pAlign2 = CurDef.Def(2, ii)

                            Else
                                ' Every other record becomes a new row with fields 0 to 59,
                                ' renamed MK plus its right code. It takes its alignment from the
                                ' MK record, so that record must come first or the alignment stays
                                ' 0.
                                CurCtr = CurCtr + 1
                                For i = 0 To 59
                                    CurDef.Def(i, CurCtr) = p(i)
                                Next i
                                CurDef.Def(0, CurCtr) = "MK" & getDefType("R", CurDef.Def, CurCtr)
                                CurDef.Def(1, CurCtr) = pAlign1
                                CurDef.Def(2, CurCtr) = pAlign2
                                If getDefType("R", CurDef.Def, CurCtr) = "TX" Then
                                    '文字列に"が含まれているとエラーになる対策（"を削除）
                                    CurDef.Def(35, CurCtr) = Replace(CurDef.Def(35, CurCtr), """", "")
                                    CurDef.Def(36, CurCtr) = Replace(CurDef.Def(36, CurCtr), """", "")
                                    ' Font size scales by the width factor only; an empty size
                                    ' counts as 1.
                                    CurDef.Def(34, CurCtr) = NVL(CurDef.Def(34, CurCtr), "1") * ScaleR1

                                End If
                            End If
                            ' On the MK record CurCtr still equals ii, so the HO row inherits
                            ' column 41 from itself and gets its own corners here.
                            CurDef.Def(41, CurCtr) = CurDef.Def(41, ii)

                            CurDef.Def(50, CurCtr) = CurDef.Def(3, CurCtr)
                            CurDef.Def(51, CurCtr) = CurDef.Def(4, CurCtr)
                            CurDef.Def(52, CurCtr) = CurDef.Def(5, CurCtr)
                            CurDef.Def(53, CurCtr) = CurDef.Def(6, CurCtr)
                            CurDef.Def(54, CurCtr) = CurDef.Def(3, CurCtr)
                            CurDef.Def(55, CurCtr) = CurDef.Def(6, CurCtr)
                            CurDef.Def(56, CurCtr) = CurDef.Def(5, CurCtr)
                            CurDef.Def(57, CurCtr) = CurDef.Def(4, CurCtr)
                        End If
                    Loop Until EOF(src)
                End If

                FileClose(src)
        End Select

        ' Stores the corners of the row at CurCtr: 50/51 start, 52/53 end, 54/55 start x with end
        ' y, 56/57 end x with start y. After HO this is the last appended row, not k.
        CurDef.Def(50, CurCtr) = CurDef.Def(3, CurCtr)
        CurDef.Def(51, CurCtr) = CurDef.Def(4, CurCtr)
        CurDef.Def(52, CurCtr) = CurDef.Def(5, CurCtr)
        CurDef.Def(53, CurCtr) = CurDef.Def(6, CurCtr)
        CurDef.Def(54, CurCtr) = CurDef.Def(3, CurCtr)
        CurDef.Def(55, CurCtr) = CurDef.Def(6, CurCtr)
        CurDef.Def(56, CurCtr) = CurDef.Def(5, CurCtr)
        CurDef.Def(57, CurCtr) = CurDef.Def(4, CurCtr)

        ' For the WIND category of the starting right code, the third corner becomes the point in
        ' columns 31 and 32.
        If chkPartsCategory(pRight) = "WIND" Then
            CurDef.Def(54, CurCtr) = CurDef.Def(31, CurCtr)
            CurDef.Def(55, CurCtr) = CurDef.Def(32, CurCtr)
        End If

    End Sub

End Class
