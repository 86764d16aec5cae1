' Computes the bounding box of a set of definition entries stored column by column in a late-bound
' two-dimensional array, and returns its top-left and bottom-right corners. Each entry's type
' comes from getDefType and decides how its points are found: getRoundPoint, getDefPolygon with
' getOutlinePoints, classGDI.GetLineRect, or four stored corner fields. Every branch folds its
' points into one shared min/max pair, and a fixed margin may be added at the end. Option Strict
' Off is needed for the late-bound indexing of the Object array and for comparing its cells with
' Single fields.
Option Strict Off
Option Explicit On

Imports System.Management
Imports jp.co.act.log
Imports jp.co.act.common
Imports jp.co.act.luck
Imports jp.co.act.chart
Imports jp.co.act.graphics
Imports jp.co.act.print
Imports jp.co.act.view
Imports jp.co.act.dataName

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' pDef is indexed as (field, entry): the second dimension walks the entries, and the first
    ''' selects fields such as 50 to 57 for coordinates. The result has two elements, with element 0
    ''' holding the running minimum and element 1 the running maximum.
    ''' </summary>
    Public Function getDefArea(ByVal pDef As Object, ByVal pMargin As Boolean, ByVal pMaxWidth As Single, ByVal pMaxHeight As Single) As System.Drawing.PointF()
        Dim i As Integer
        Dim pResult(1) As System.Drawing.PointF
        Dim Match As String
        Dim Rect As System.Drawing.PointF()
        Dim Rect2 As System.Drawing.PointF()
        Dim Rect3 As System.Drawing.PointF()(), Maxinterval As Single
        Dim ii As Integer, jj As Integer
        Dim pRPoints As System.Drawing.PointF()()
        Dim ik As Integer
        Dim isY As Boolean, isX As Boolean
        Dim LineWidth As Single

        '¶¬
        '±íŒ`·ñÀ•W‚ð’l‚Æ‚µ‚Ä‚³‚¢‚ÄŠi”[‚·‚é
        pResult(0) = New System.Drawing.PointF(100000000, 100000000)
        ' The minimum starts very large and the maximum starts at 0. If no entry adds a point, the
        ' result stays inverted at (100000000,100000000)-(0,0). If every coordinate is negative,
        ' the maximum stays at 0.
        pResult(1) = New System.Drawing.PointF(0, 0)

        ' Entries whose field 0 is Nothing are skipped entirely.
        For i = 0 To UBound(pDef, 2)
            If Not IsNothing(pDef(0, i)) Then
                Match = getDefType("R", pDef, i)
                Select Case Match
                    ' SZ entries add nothing to the box.
                    Case "SZ"
                    Case "RT", "RW"
                        ' The three points taken from fields 50 to 55 are expanded by
                        ' getRoundPoint, and every point it returns can extend the box.
                        ReDim Rect(2)
                        Rect(0).X = CSng(pDef(50, i))
                        Rect(0).Y = CSng(pDef(51, i))
                        Rect(1).X = CSng(pDef(52, i))
                        Rect(1).Y = CSng(pDef(53, i))
                        Rect(2).X = CSng(pDef(54, i))
                        Rect(2).Y = CSng(pDef(55, i))
                        Rect2 = getRoundPoint(Rect, False)
                        '‰ŠúÀ¬
                        For jj = 0 To Rect2.Length - 1
                            If pResult(0).X > Rect2(jj).X Then pResult(0).X = Rect2(jj).X
                            If pResult(0).Y > Rect2(jj).Y Then pResult(0).Y = Rect2(jj).Y
                            If pResult(1).X < Rect2(jj).X Then pResult(1).X = Rect2(jj).X
                            If pResult(1).Y < Rect2(jj).Y Then pResult(1).Y = Rect2(jj).Y
                        Next
                    Case "XY", "SW"
                        '“üØÀ•W‚ÍÀÙ¯¸•t‚«‚¾‚©‚ç‚±‚Ì‚Ü‚Ü‚Å‚æ‚¢
                        pRPoints = getDefPolygon(New System.Drawing.PointF(0, 0), 1, pDef, i + 1)
                        ' When no polygon comes back, the entry falls back to the four stored
                        ' corner points, the same way as Case Else.
                        If IsNothing(pRPoints(0)) Then
                            If pResult(0).X > pDef(50, i) Then pResult(0).X = pDef(50, i)
                            If pResult(0).X > pDef(52, i) Then pResult(0).X = pDef(52, i)
                            If pResult(0).X > pDef(54, i) Then pResult(0).X = pDef(54, i)
                            If pResult(0).X > pDef(56, i) Then pResult(0).X = pDef(56, i)
                            If pResult(0).Y > pDef(51, i) Then pResult(0).Y = pDef(51, i)
                            If pResult(0).Y > pDef(53, i) Then pResult(0).Y = pDef(53, i)
                            If pResult(0).Y > pDef(55, i) Then pResult(0).Y = pDef(55, i)
                            If pResult(0).Y > pDef(57, i) Then pResult(0).Y = pDef(57, i)

                            If pResult(1).X < pDef(50, i) Then pResult(1).X = pDef(50, i)
                            If pResult(1).X < pDef(52, i) Then pResult(1).X = pDef(52, i)
                            If pResult(1).X < pDef(54, i) Then pResult(1).X = pDef(54, i)
                            If pResult(1).X < pDef(56, i) Then pResult(1).X = pDef(56, i)
                            If pResult(1).Y < pDef(51, i) Then pResult(1).Y = pDef(51, i)
                            If pResult(1).Y < pDef(53, i) Then pResult(1).Y = pDef(53, i)
                            If pResult(1).Y < pDef(55, i) Then pResult(1).Y = pDef(55, i)
                            If pResult(1).Y < pDef(57, i) Then pResult(1).Y = pDef(57, i)
                        Else
                            ' The outline width depends on the mode. With pMargin set, XY uses 20
                            ' and SW uses 72. Without it the width is 0, except for a single
                            ' straight polyline.
                            LineWidth = 0
                            If pMargin Then
                                If Match = "XY" Then
                                    LineWidth = 20
                                Else
                                    LineWidth = 72
                                End If
                            Else
                                '#2921 xy‚¾‚¯‚ÌÀ•W‚à‘ÎÛ‚É‚µ‚Ä‚·‚Ü‚· 20120731
                                If pRPoints.Length = 1 Then
                                    ' isY stays True only if every point has the same X, which
                                    ' makes a vertical line. isX stays True only if every point
                                    ' has the same Y, which makes a horizontal line.
                                    isY = True : isX = True
                                    For ik = 0 To pRPoints(0).Length - 2
                                        If pRPoints(0)(ik).X <> pRPoints(0)(ik + 1).X Then
                                            isY = False
                                        End If
                                        If pRPoints(0)(ik).Y <> pRPoints(0)(ik + 1).Y Then
                                            isX = False
                                        End If
                                    Next

                                    ' A straight line gets width 1 so that its outline has some
                                    ' extent. For example, points (5,0), (5,10) and (5,30) keep
                                    ' isY True, so LineWidth becomes 1.
                                    If isY Or isX Then
                                        LineWidth = 1
                                    End If
                                End If
                            End If

                            ' Only the first polygon, pRPoints(0), is outlined. A new classGDI
                            ' instance is created for this call.
                            Rect3 = getOutlinePoints(New jp.co.act.graphics.classGDI, pRPoints(0), LineWidth, False)
                            For jj = 0 To UBound(Rect3) - 1
                                '’·•û‰`‚ÅŠO˜g‚ª‚·‚×‚ÄNothing‚Ìê‡AŽ©“®‚ÖÔ‚³‚ê‚é‚Ì‚Å‚»‚Ìê‡‚ÍÏ‚Ü‚È‚¢‚±‚Ì”»’è‚ÍÏ‚Ü‚È‚¢
                                For ii = 0 To Rect3(jj).Length - 1
                                    ' X and Y are checked separately. A negative value never moves
                                    ' the minimum, and only values below 4000 can raise the
                                    ' maximum. So a point at (-3, 4500) changes neither axis.
                                    If Rect3(jj)(ii).X >= 0 Then
                                        If pResult(0).X > Rect3(jj)(ii).X And Rect3(jj)(ii).X >= 0 Then pResult(0).X = Rect3(jj)(ii).X
                                        If pResult(1).X < Rect3(jj)(ii).X And Rect3(jj)(ii).X < 4000 Then pResult(1).X = Rect3(jj)(ii).X
                                    End If
                                    If Rect3(jj)(ii).Y >= 0 Then
                                        If pResult(0).Y > Rect3(jj)(ii).Y And Rect3(jj)(ii).Y >= 0 Then pResult(0).Y = Rect3(jj)(ii).Y
                                        If pResult(1).Y < Rect3(jj)(ii).Y And Rect3(jj)(ii).Y < 4000 Then pResult(1).Y = Rect3(jj)(ii).Y
                                    End If
                                Next
                            Next
                        End If
                    Case "LI"
                        ' The line's half-width comes from field 18, with a null value treated as
                        ' 0. It is doubled before being passed to GetLineRect along with the
                        ' endpoints in fields 50 to 53. Every corner returned then extends the
                        ' box.
                        Maxinterval = CSng(Global.jp.co.act.common.COM_FUNC.NVL(pDef(18, i), 0))
                        '‚UŠp`‚ªì‚ê‚éŒ‹‰Ê‚»‚Ì‚Ü‚Ü‚æ‚³‚»‚¤
                        Dim course As New jp.co.act.graphics.classGDI
                        Rect = course.GetLineRect(pDef(50, i), pDef(51, i), pDef(52, i), pDef(53, i), Maxinterval * 2)
                        For ik = 0 To Rect.Length - 1
                            If pResult(0).X > Rect(ik).X Then pResult(0).X = Rect(ik).X
                            If pResult(0).Y > Rect(ik).Y Then pResult(0).Y = Rect(ik).Y
                            If pResult(1).X < Rect(ik).X Then pResult(1).X = Rect(ik).X
                            If pResult(1).Y < Rect(ik).Y Then pResult(1).Y = Rect(ik).Y
                        Next
                    Case "SC"
                        ' SC works the same way as LI, except that the half-width is read from
                        ' field 34.
                        Maxinterval = CSng(Global.jp.co.act.common.COM_FUNC.NVL(pDef(34, i), 0))
                        '‚UŠp`‚ªì‚ê‚éŒ‹‰Ê‚»‚Ì‚Ü‚Ü‚æ‚³‚»‚¤
                        Dim course As New jp.co.act.graphics.classGDI
                        Rect = course.GetLineRect(pDef(50, i), pDef(51, i), pDef(52, i), pDef(53, i), Maxinterval * 2)
                        For ik = 0 To Rect.Length - 1
                            If pResult(0).X > Rect(ik).X Then pResult(0).X = Rect(ik).X
                            If pResult(0).Y > Rect(ik).Y Then pResult(0).Y = Rect(ik).Y
                            If pResult(1).X < Rect(ik).X Then pResult(1).X = Rect(ik).X
                            If pResult(1).Y < Rect(ik).Y Then pResult(1).Y = Rect(ik).Y
                        Next
                    Case Else
                        ' Any other type uses its four stored corners in fields 50/51, 52/53,
                        ' 54/55 and 56/57. For example, the corners (10,20), (30,20), (30,40) and
                        ' (10,40) give a minimum of (10,20) and a maximum of (30,40).
                        If pResult(0).X > pDef(50, i) Then pResult(0).X = pDef(50, i)
                        If pResult(0).X > pDef(52, i) Then pResult(0).X = pDef(52, i)
                        If pResult(0).X > pDef(54, i) Then pResult(0).X = pDef(54, i)
                        If pResult(0).X > pDef(56, i) Then pResult(0).X = pDef(56, i)
                        If pResult(0).Y > pDef(51, i) Then pResult(0).Y = pDef(51, i)
                        If pResult(0).Y > pDef(53, i) Then pResult(0).Y = pDef(53, i)
                        If pResult(0).Y > pDef(55, i) Then pResult(0).Y = pDef(55, i)
                        If pResult(0).Y > pDef(57, i) Then pResult(0).Y = pDef(57, i)

                        If pResult(1).X < pDef(50, i) Then pResult(1).X = pDef(50, i)
                        If pResult(1).X < pDef(52, i) Then pResult(1).X = pDef(52, i)
                        If pResult(1).X < pDef(54, i) Then pResult(1).X = pDef(54, i)
                        If pResult(1).X < pDef(56, i) Then pResult(1).X = pDef(56, i)
                        If pResult(1).Y < pDef(51, i) Then pResult(1).Y = pDef(51, i)
                        If pResult(1).Y < pDef(53, i) Then pResult(1).Y = pDef(53, i)
                        If pResult(1).Y < pDef(55, i) Then pResult(1).Y = pDef(55, i)
                        If pResult(1).Y < pDef(57, i) Then pResult(1).Y = pDef(57, i)
                End Select
            End If
        Next

        ' With pMargin set, the box grows by 16 on every side. The example above would become
        ' (-6,4)-(46,56). This padding is applied after all entries, on top of any outline width
        ' chosen earlier.
        If pMargin Then
            pResult(0).X = pResult(0).X - 16
            pResult(0).Y = pResult(0).Y - 16
            pResult(1).X = pResult(1).X + 16
            pResult(1).Y = pResult(1).Y + 16
        End If
        Return pResult
    End Function

End Class
