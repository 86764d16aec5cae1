' Rescales groups of rows in a two-dimensional definition table, where the first index picks a
' column and the second picks a row. A first pass walks each "TG" group and finds the band set by
' the group's "BW" row. It then flags, in columns 44 and 45, whether each row's values in columns
' 4 and 6 sit on the band's lower edge (1), its upper edge (2) or strictly inside it (3). A second
' pass applies the scale factors stored on each group's header row to the rows that follow. It
' skips the Y update wherever a flag is 1 or 2, so the second pass depends on the first having
' run.
Imports System.Data.SqlClient
Imports System.Drawing.Point
Imports System.Drawing.Printing
Imports jp.co.act.common.COM_FUNC


Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' Edits pDef in place; the "xxxxx" branch writes to CurDef.Def instead.
    ''' </summary>
    Public Sub setTgV3(ByVal pDef As Object) '-----2009/08/28
        Dim ss As String
        Dim uMin As Single
        Dim uMax As Single
        ' uMin and uMax are not reset between groups, so rows tested before any BW row use 4..4 or
        ' the band left over from an earlier group.
        uMin = 4
        uMax = 4
        Dim Di As Integer
        Dim Rcounter As Integer
        Dim s, pM As String
        Dim pMin, pMax As Single
        Dim Len1 As Integer
        ' Both passes stop at Len1 - 1, so the row at the upper bound itself is never visited.
        Len1 = UBound(pDef, 2)
        For Di = 0 To Len1 - 1
            If Not IsNothing(pDef(0, Di)) Then
                ' A header row is recognised by characters 2-3 of column 0; child rows are
                ' recognised by characters 0-1 below.
                pM = CStr(pDef(0, Di)).Substring(2, 2)
                If pM = ("TG") Then
                    For Rcounter = Di + 1 To Len1 - 1
                        ' The values are rounded to two places so that the exact edge comparisons
                        ' below match values stored at that precision.
                        pMin = Math.Round(pDef(4, Rcounter), 2)
                        pMax = Math.Round(pDef(6, Rcounter), 2)
                        If Not IsNothing(pDef(0, Rcounter)) Then
                            s = CStr(pDef(0, Rcounter)).Substring(0, 2)
                            If s = "TG" Then
                                pM = CStr(pDef(0, Rcounter)).Substring(2, 2)


                                ' The flags are cleared first, so a rerun after the band changes
                                ' leaves no stale marks; 0 means outside the band.
                                pDef(44, Rcounter) = 0
                                pDef(45, Rcounter) = 0
                                Select Case pM
                                    ' The BW row defines the band, with its ends ordered; for
                                    ' example, column 4 = 10 and column 6 = 2 give uMin 2 and uMax
                                    ' 10.
                                    Case ("BW")
                                        uMin = pMin
                                        uMax = pMax

                                        If uMin > uMax Then
                                            Dim tMp As Single
                                            tMp = uMin
                                            uMin = uMax
                                            uMax = tMp
                                        End If
                                        ' Marking the BW row itself 1/2 keeps its own columns 4
                                        ' and 6 from being scaled in the second pass.
                                        pDef(44, Rcounter) = 1
                                        pDef(45, Rcounter) = 2
                                    Case Else
                                        If (pMin >= uMin) Then
                                            If (pMin <= uMax) Then

                                                ' Abs(...) <= 0 is exact equality. With band 2..10,
                                                ' pMin 2 gives flag 1, 10 gives 2, 5 gives 3, and 12
                                                ' leaves 0.
                                                If Math.Abs(pMin - uMin) <= 0 Then
                                                    pDef(44, Rcounter) = 1
                                                ElseIf Math.Abs(pMin - uMax) <= 0 Then
                                                    pDef(44, Rcounter) = 2
                                                Else
                                                    pDef(44, Rcounter) = 3
                                                End If
                                            End If
                                        End If

                                        If (pMax >= uMin) Then
                                            If (pMax <= uMax) Then
                                                If Math.Abs(pMax - uMin) <= 0 Then
                                                    pDef(45, Rcounter) = 1
                                                ElseIf Math.Abs(pMax - uMax) <= 0 Then
                                                    pDef(45, Rcounter) = 2
                                                Else
                                                    pDef(45, Rcounter) = 3
                                                End If
                                            End If
                                        End If
                                End Select
                            Else
                                ' The first row whose code does not start with "TG" ends the
                                ' group.
                                Exit For
                            End If
                        End If
                        ' Advancing Di makes the outer loop skip processed children. With a header
                        ' at 5 and children at 6 and 7, Di reaches 7 and Next resumes at 8, the
                        ' row that ended the group.
                        Di = Di + 1
                    Next
                End If
            End If
        Next

        For Di = 0 To Len1 - 1
            ss = getDefType("R", pDef, Di)
            Select Case ss
                Case "xxxxx"
                    Dim Mafs As Single, MafY As Single
                    ' Mafs scales X and defaults to 1; Y follows Mafs only when column 28 is "1".
                    Mafs = NVL(CurDef.Def(26, Di), 1)
                    MafY = 1
                    If NVL(CurDef.Def(28, Di), "0") = "1" Then
                        MafY = Mafs
                    End If
                    If Mafs <> 1 Then
                        Dim Dx As Integer
                        Dx = Di
                        ' Resetting the factors to 1 means a repeated call finds nothing to scale
                        ' for this header.
                        CurDef.Def(26, Dx) = 1
                        CurDef.Def(27, Dx) = 1
                        ' X values scale about the header's column 3: with column 3 = 10, column 5
                        ' = 30 and Mafs 1.5, the result is 10 + 20 * 1.5 = 40.
                        CurDef.Def(5, Dx) = Math.Round(CurDef.Def(3, Dx) + (CurDef.Def(5, Dx) - CurDef.Def(3, Dx)) * Mafs, 2)
                        For Rcounter = Dx + 1 To CurDef.Length
                            ' This group is the run of consecutive rows sharing column 1 with the
                            ' header.
                            If CurDef.Def(1, Dx) <> CurDef.Def(1, Rcounter) Then Exit For
                            CurDef.Def(3, Rcounter) = Math.Round(CurDef.Def(3, Dx) + (CurDef.Def(3, Rcounter) - CurDef.Def(3, Dx)) * Mafs, 2)
                            ' Flags 1 and 2 pin a point to a band edge, so its Y stays; 0 or 3 is
                            ' scaled about the header's column 4.
                            Select Case NVL(CurDef.Def(44, Rcounter), 0)
                                Case 1, 2
                                Case Else
                                    CurDef.Def(4, Rcounter) = Math.Round(CurDef.Def(4, Dx) + (CurDef.Def(4, Rcounter) - CurDef.Def(4, Dx)) * MafY, 2)
                            End Select
                            CurDef.Def(5, Rcounter) = Math.Round(CurDef.Def(3, Dx) + (CurDef.Def(5, Rcounter) - CurDef.Def(3, Dx)) * Mafs, 2)
                            Select Case NVL(CurDef.Def(45, Rcounter), 0)
                                Case 1, 2
                                Case Else
                                    CurDef.Def(6, Rcounter) = Math.Round(CurDef.Def(4, Dx) + (CurDef.Def(6, Rcounter) - CurDef.Def(4, Dx)) * MafY, 2)
                            End Select
                            ' This skips the scaled rows in the outer loop, as in the first pass.
                            Di = Di + 1
                        Next
                    End If
                Case "TG"
                    Dim Mafs As Single, MafY As Single
                    Mafs = NVL(pDef(26, Di), 1)
                    MafY = 1
                    If NVL(pDef(28, Di), "0") = "1" Then
                        MafY = Mafs
                    End If
                    If Mafs <> 1 Or MafY <> 1 Then
                        Dim Dx As Integer
                        Dx = Di
                        pDef(26, Dx) = 1
                        pDef(27, Dx) = 1
                        pDef(5, Dx) = Math.Round(pDef(3, Dx) + (pDef(5, Dx) - pDef(3, Dx)) * Mafs, 2)
                        ' This branch also scales the header's own column 6 about its column 4.
                        pDef(6, Dx) = Math.Round(pDef(4, Dx) + (pDef(6, Dx) - pDef(4, Dx)) * MafY, 2)
                        For Rcounter = Dx + 1 To Len1 - 1
                            ' The group continues while getDefType with "L" still yields "TG" for
                            ' the row.
                            If ss <> getDefType("L", pDef, Rcounter) Then Exit For
                            pDef(3, Rcounter) = Math.Round(pDef(3, Dx) + (pDef(3, Rcounter) - pDef(3, Dx)) * Mafs, 2)
                            ' This reads the edge flags set by the first pass.
                            Select Case NVL(pDef(44, Rcounter), 0)    'TG
                                Case 1, 2
                                Case Else
                                    pDef(4, Rcounter) = Math.Round(pDef(4, Dx) + (pDef(4, Rcounter) - pDef(4, Dx)) * MafY, 2)
                            End Select
                            pDef(5, Rcounter) = Math.Round(pDef(3, Dx) + (pDef(5, Rcounter) - pDef(3, Dx)) * Mafs, 2)
                            Select Case NVL(pDef(45, Rcounter), 0)    'TG
                                Case 1, 2
                                Case Else
                                    pDef(6, Rcounter) = Math.Round(pDef(4, Dx) + (pDef(6, Rcounter) - pDef(4, Dx)) * MafY, 2)
                            End Select
                            ' Keeps the outer loop from treating the scaled children as headers.
                            Di = Di + 1
                        Next
                    End If
            End Select
        Next

    End Sub


End Class
