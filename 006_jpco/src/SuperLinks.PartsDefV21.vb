' Rewrites the loaded parts definition table CurDef.Def in place so that older-format data matches
' what later code expects. A first pass handles group header rows and their child rows. MK and JS
' groups get their scale factors folded into the coordinates. RM and MP groups, when sVer is below
' 22, get their child coordinates made relative to the header's origin. For sVer below 22, a
' second pass turns TG groups that point at 90 or 270 degrees back to the horizontal. A final pass
' replaces each stored angle in column 16 by 360 minus itself.
Option Strict Off
Option Explicit On 
Imports jp.co.act.common
Imports jp.co.act.setup
Imports jp.co.act.graphics
Imports jp.co.act.printing
Imports System.Math

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' Works only on shared state (CurDef, sVer, RotateSW), so it must run after CurDef has been
    ''' filled. Each group is a header row followed by child rows; a group ends at the first row
    ''' whose column 0 is not four spaces and whose left type code is two spaces.
    ''' </summary>
    Private Sub getPartsDefV21()
        Dim defArr As String
        Dim x1, y1, x2, y2 As Double
        Dim Def1, Def2 As String
        Dim rtv As PointF
        Dim i, j, k As Integer
        Dim ax, ay As Double
        Dim Gclass As jp.co.act.graphics.classGDI
        Dim dfoff2 As Double
        Dim sg As Single
        Dim sx, sy As Single
        Dim DWGangle As Double

        ' The bound is inclusive of CurDef.Length, so the last index visited is CurDef.Length
        ' itself.
        For i = 0 To CurDef.Length
            defArr = getDefType("R", CurDef.Def, i)
            Select Case defArr
                Case "MK"
                    ' NVL supplies 1 as the fallback, so a row with no scale value is treated as
                    ' unscaled and skipped.
                    sg = NVL(CurDef.Def(26, i), 1)
                    If sg <> 1 Then
                        k = i
                        ' Resetting both scale columns to 1 after folding the factor into the
                        ' coordinates keeps later passes from applying the scale a second time.
                        CurDef.Def(26, k) = 1
                        CurDef.Def(27, k) = 1
                        ' Column 3/4 is the anchor, and the far corner is scaled toward it.
                        ' Example: anchor (10,20), corner (30,40) and sg 0.5 give a corner of
                        ' (10+20*0.5, 20+20*0.5) = (20,30).
                        CurDef.Def(5, k) = Round(CurDef.Def(3, k) + ((CurDef.Def(5, k) - CurDef.Def(3, k)) * sg), 2)
                        CurDef.Def(6, k) = Round(CurDef.Def(4, k) + ((CurDef.Def(6, k) - CurDef.Def(4, k)) * sg), 2)
                        ' Columns 50 to 57 hold the four rectangle corners in the order (3,4),
                        ' (5,6), (3,6), (5,4).
                        CurDef.Def(50, k) = CurDef.Def(3, k)
                        CurDef.Def(51, k) = CurDef.Def(4, k)
                        CurDef.Def(52, k) = CurDef.Def(5, k)
                        CurDef.Def(53, k) = CurDef.Def(6, k)
                        CurDef.Def(54, k) = CurDef.Def(3, k)
                        CurDef.Def(55, k) = CurDef.Def(6, k)
                        CurDef.Def(56, k) = CurDef.Def(5, k)
                        CurDef.Def(57, k) = CurDef.Def(4, k)
                        ' Child rows are scaled about the header's anchor rather than their own.
                        ' Example: child x 14 with anchor x 10 and sg 0.5 becomes 10+4*0.5 = 12.
                        For j = k + 1 To CurDef.Length
                            Def1 = getDefType("L", CurDef.Def, j)
                            If CurDef.Def(0, j) <> Space(4) And Def1 = Space(2) Then Exit For
                            CurDef.Def(3, j) = Round(CurDef.Def(3, k) + ((CurDef.Def(3, j) - CurDef.Def(3, k)) * sg), 2)
                            CurDef.Def(4, j) = Round(CurDef.Def(4, k) + ((CurDef.Def(4, j) - CurDef.Def(4, k)) * sg), 2)
                            CurDef.Def(5, j) = Round(CurDef.Def(3, k) + ((CurDef.Def(5, j) - CurDef.Def(3, k)) * sg), 2)
                            CurDef.Def(6, j) = Round(CurDef.Def(4, k) + ((CurDef.Def(6, j) - CurDef.Def(4, k)) * sg), 2)
                            Def2 = getDefType("R", CurDef.Def, j)
                            ' Only TX rows scale column 34, and only RC rows scale columns 37 to
                            ' 40. Other kinds keep those columns unchanged.
                            If Def2 = "TX" Then
                                CurDef.Def(34, j) = Round(CurDef.Def(34, j) * sg, 2)
                            End If
                            If Def2 = "RC" Then
                                CurDef.Def(38, j) = Round(CurDef.Def(38, j) * sg, 2)
                                CurDef.Def(37, j) = Round(CurDef.Def(37, j) * sg, 2)
                                CurDef.Def(39, j) = Round(CurDef.Def(39, j) * sg, 2)
                                CurDef.Def(40, j) = Round(CurDef.Def(40, j) * sg, 2)
                            End If
                            CurDef.Def(50, j) = CurDef.Def(3, j)
                            CurDef.Def(51, j) = CurDef.Def(4, j)
                            CurDef.Def(52, j) = CurDef.Def(5, j)
                            CurDef.Def(53, j) = CurDef.Def(6, j)
                            CurDef.Def(54, j) = CurDef.Def(3, j)
                            CurDef.Def(55, j) = CurDef.Def(6, j)
                            CurDef.Def(56, j) = CurDef.Def(5, j)
                            CurDef.Def(57, j) = CurDef.Def(4, j)
                            ' For WIND-category parts, columns 31/32 replace the third corner, so
                            ' corners 54/55 come from those columns instead of (3,6).
                            If chkPartsCategory(Def2) = "WIND" Then
                                CurDef.Def(54, j) = CurDef.Def(31, j)
                                CurDef.Def(55, j) = CurDef.Def(32, j)
                            End If
                            ' Advancing the outer index past each child stops children from being
                            ' re-read as headers. Example: a header at 5 with two children leaves
                            ' i at 7, so the outer Next resumes at row 8, the row that ended the
                            ' group.
                            i = i + 1
                        Next
                    End If
                ' The scale value read into sg is not used in this branch; only the sVer check
                ' decides whether the group is rewritten.
                Case "RM", "MP"
                    sg = NVL(CurDef.Def(26, i), 1)
                    If sVer < 22 Then
                        x1 = CurDef.Def(3, i)
                        y1 = CurDef.Def(4, i)
                        ' The header's own origin is saved in columns 39/40 before the child
                        ' coordinates are shifted by it.
                        CurDef.Def(39, i) = x1
                        CurDef.Def(40, i) = y1
                        For j = i + 1 To CurDef.Length
                            Def1 = getDefType("L", CurDef.Def, j)
                            Def2 = getDefType("R", CurDef.Def, j)
                            If CurDef.Def(0, j) <> Space(4) And Def1 = Space(2) Then Exit For
                            ' Columns 3 to 10 are taken as four x/y pairs, and each pair is moved
                            ' so the header origin becomes (0,0).
                            CurDef.Def(3, j) = CurDef.Def(3, j) - x1
                            CurDef.Def(4, j) = CurDef.Def(4, j) - y1
                            CurDef.Def(5, j) = CurDef.Def(5, j) - x1
                            CurDef.Def(6, j) = CurDef.Def(6, j) - y1
                            CurDef.Def(7, j) = CurDef.Def(7, j) - x1
                            CurDef.Def(8, j) = CurDef.Def(8, j) - y1
                            CurDef.Def(9, j) = CurDef.Def(9, j) - x1
                            CurDef.Def(10, j) = CurDef.Def(10, j) - y1
                            ' Any coordinate left of or above the header origin is clamped to 0,
                            ' so the shift can lose information for points outside the header's
                            ' box.
                            If CurDef.Def(3, j) < 0 Then CurDef.Def(3, j) = 0
                            If CurDef.Def(4, j) < 0 Then CurDef.Def(4, j) = 0
                            If CurDef.Def(5, j) < 0 Then CurDef.Def(5, j) = 0
                            If CurDef.Def(6, j) < 0 Then CurDef.Def(6, j) = 0
                            If CurDef.Def(7, j) < 0 Then CurDef.Def(7, j) = 0
                            If CurDef.Def(8, j) < 0 Then CurDef.Def(8, j) = 0
                            If CurDef.Def(9, j) < 0 Then CurDef.Def(9, j) = 0
                            If CurDef.Def(10, j) < 0 Then CurDef.Def(10, j) = 0
                            ' Only these kinds carry an extra point in columns 31/32 that needs
                            ' the same shift and clamp.
                            Select Case Def2
                                Case "RD", "RH", "DN", "JR", "RV", "WD", "WW", "MN"
                                    CurDef.Def(31, j) = CurDef.Def(31, j) - x1
                                    CurDef.Def(32, j) = CurDef.Def(32, j) - y1
                                    If CurDef.Def(31, j) < 0 Then CurDef.Def(31, j) = 0
                                    If CurDef.Def(32, j) < 0 Then CurDef.Def(32, j) = 0
                            End Select
                            i = i + 1
                        Next
                    End If
                Case "JS"
                    '断面図ブロック　スケール変更対応
                    sx = NVL(CurDef.Def(26, i), 1)
                    sy = NVL(CurDef.Def(27, i), 1)
                    If sx <> 1 Or sy <> 1 Then
                        k = i
                        CurDef.Def(26, k) = 1
                        CurDef.Def(27, k) = 1
                        CurDef.Def(5, k) = Round(CurDef.Def(3, k) + ((CurDef.Def(5, k) - CurDef.Def(3, k)) * sx), 2)
                        CurDef.Def(6, k) = Round(CurDef.Def(4, k) + ((CurDef.Def(6, k) - CurDef.Def(4, k)) * sy), 2)
                        CurDef.Def(50, k) = CurDef.Def(3, k)
                        CurDef.Def(51, k) = CurDef.Def(4, k)
                        CurDef.Def(52, k) = CurDef.Def(5, k)
                        CurDef.Def(53, k) = CurDef.Def(6, k)
                        CurDef.Def(54, k) = CurDef.Def(3, k)
                        CurDef.Def(55, k) = CurDef.Def(6, k)
                        CurDef.Def(56, k) = CurDef.Def(5, k)
                        CurDef.Def(57, k) = CurDef.Def(4, k)
                        For j = k + 1 To CurDef.Length
                            Def1 = getDefType("L", CurDef.Def, j)
                            If CurDef.Def(0, j) <> Space(4) And Def1 = Space(2) Then Exit For
                            ' This matches the MK scaling, with x columns using sx and y columns
                            ' using sy. Text and RC size columns are not rescaled here.
                            CurDef.Def(3, j) = Round(CurDef.Def(3, k) + ((CurDef.Def(3, j) - CurDef.Def(3, k)) * sx), 2)
                            CurDef.Def(4, j) = Round(CurDef.Def(4, k) + ((CurDef.Def(4, j) - CurDef.Def(4, k)) * sy), 2)
                            CurDef.Def(5, j) = Round(CurDef.Def(3, k) + ((CurDef.Def(5, j) - CurDef.Def(3, k)) * sx), 2)
                            CurDef.Def(6, j) = Round(CurDef.Def(4, k) + ((CurDef.Def(6, j) - CurDef.Def(4, k)) * sy), 2)
                            CurDef.Def(50, j) = CurDef.Def(3, j)
                            CurDef.Def(51, j) = CurDef.Def(4, j)
                            CurDef.Def(52, j) = CurDef.Def(5, j)
                            CurDef.Def(53, j) = CurDef.Def(6, j)
                            CurDef.Def(54, j) = CurDef.Def(3, j)
                            CurDef.Def(55, j) = CurDef.Def(6, j)
                            CurDef.Def(56, j) = CurDef.Def(5, j)
                            CurDef.Def(57, j) = CurDef.Def(4, j)
                            Def2 = getDefType("R", CurDef.Def, j)
                            If chkPartsCategory(Def2) = "WIND" Then
                                CurDef.Def(54, j) = CurDef.Def(31, j)
                                CurDef.Def(55, j) = CurDef.Def(32, j)
                            End If
                            i = i + 1
                        Next
                    End If
            End Select
        Next
        ' The TG pass depends on the first pass having finished, because it reads coordinates that
        ' may already have been rescaled.
        If sVer < 22 Then
            For i = 0 To CurDef.Length
                If Strings.Right(CurDef.Def(0, i), 2) = "TG" Then
                    Gclass = New jp.co.act.graphics.classGDI
                    x1 = CurDef.Def(3, i)
                    y1 = CurDef.Def(4, i)
                    RotateSW = False
                    ' The angle of the header's line from (3,4) to (5,6) is measured, and CShort
                    ' rounds it to whole degrees before the 90/270 test.
                    DWGangle = Gclass.GetAngle(x1, y1, CDbl(CurDef.Def(5, i)), CDbl(CurDef.Def(6, i)), 0)
                    If CShort(DWGangle * Gclass.RADDO) = 90 Or CShort(DWGangle * Gclass.RADDO) = 270 Then
                        ' The rotation is 360 minus the measured angle. Example: a line at 90
                        ' degrees is turned by 270 degrees about its start point, which brings it
                        ' to 0.
                        dfoff2 = (360 - (DWGangle * Gclass.RADDO)) * Gclass.Rad
                        rtv = Gclass.GetRotatePoint(x1, y1, CDbl(CurDef.Def(5, i)), CDbl(CurDef.Def(6, i)), dfoff2)
                        CurDef.Def(5, i) = rtv.X
                        CurDef.Def(6, i) = rtv.Y
                        ' Column 16 records the applied rotation in degrees, 270 for a 90-degree
                        ' line and 90 for a 270-degree line.
                        CurDef.Def(16, i) = 360 - (DWGangle * Gclass.RADDO)
                        RotateSW = True
                    End If
                    ' RotateSW and dfoff2 carry the header's decision and angle to each child row.
                    ' When the header is not vertical, the children are only walked so that i can
                    ' skip past them.
                    For j = i + 1 To CurDef.Length
                        If (CurDef.Def(0, j) <> Space(4) And Strings.Left(CurDef.Def(0, j), 2) = Space(2)) Then Exit For
                        If RotateSW Then
                            rtv = Gclass.GetRotatePoint(x1, y1, CDbl(CurDef.Def(3, j)), CDbl(CurDef.Def(4, j)), dfoff2)
                            CurDef.Def(3, j) = rtv.X
                            CurDef.Def(4, j) = rtv.Y
                            rtv = Gclass.GetRotatePoint(x1, y1, CDbl(CurDef.Def(5, j)), CDbl(CurDef.Def(6, j)), dfoff2)
                            CurDef.Def(5, j) = rtv.X
                            CurDef.Def(6, j) = rtv.Y
                            ' WD children also carry a point in columns 31/32, which is rotated
                            ' with the same centre and angle.
                            If Strings.Right(CurDef.Def(0, j), 2) = "WD" Then
                                rtv = Gclass.GetRotatePoint(x1, y1, CDbl(CurDef.Def(31, j)), CDbl(CurDef.Def(32, j)), dfoff2)
                                CurDef.Def(31, j) = rtv.X
                                CurDef.Def(32, j) = rtv.Y
                            End If
                        End If
                        i = i + 1
                    Next
                End If
            Next
        End If
        ' The final pass runs for every sVer value and touches column 16 on every row except SZ,
        ' RM and MP rows.
        For i = 0 To CurDef.Length
            defArr = getDefType("R", CurDef.Def, i)
            Select Case defArr
                Case "SZ"
                Case "RM", "MP"
                Case Else
                    ' A nonzero angle a becomes 360-a, so 30 becomes 330 and 270 becomes 90. A
                    ' zero or empty angle is left as it is.
                    If NVL(CurDef.Def(16, i), 0) <> 0 Then CurDef.Def(16, i) = 360 - CurDef.Def(16, i)
            End Select
        Next
    End Sub

End Class
