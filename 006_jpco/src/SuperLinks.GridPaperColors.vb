' Snaps a dragged position to the paper's grid, sizes the page from a paper name, and builds color
' tables. OnGridPos takes its step from getSpan, which depends on the paper type and the zoom.
' setBaseColor has to fill DfltColor before setChooseColor runs, because setChooseColor drops any
' color already among those 48 defaults and keeps up to 16 others.
Imports Microsoft.Win32
Imports System.io
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class SuperLinks
Inherits comMDIForm


    ''' <summary>
    ''' 做您要拉動座標符合自動事的格線座標
    ''' </summary>
    ''' <param name="SW">開關</param>
    ''' <param name="pInfo">紙張資料</param>
    ''' <param name="pPos">位置</param>
    ''' <returns>回傳要移動至的位置</returns>
    Public Function OnGridPos(ByRef SW As Boolean, ByVal pInfo As strPaperInfo, ByVal pPos As Single, ByRef pZoom As Single) As Single
        ' With snapping off, the position is returned unchanged.
        If SW = False Then OnGridPos = pPos : Exit Function

        Dim tmp As Integer, point As Single, Span As Single
        Span = getSpan(pInfo, pZoom)
        point = Math.Abs(pPos)
        tmp = 0
        ' Repeated subtraction leaves the remainder of |pPos| divided by the span in point and the
        ' whole-span count in tmp. The sign is restored afterwards, so negative positions snap the
        ' same way as positive ones.
        Do Until (point - Span) < 0
            point = point - Span
            tmp = tmp + 1
        Loop
        Dim PN As Single = 1
        If pPos < 0 Then PN = -1
        ' A remainder over half a span rounds up, and exactly half rounds down. For example, with
        ' span 12, pPos -20 gives remainder 8 and tmp 1, so the result is -24, while pPos 18 gives
        ' remainder 6 and the result is 12.
        If point > Span / 2 Then
            OnGridPos = (Span * (tmp + 1)) * PN
        Else
            OnGridPos = (Span * tmp) * PN
        End If
    End Function
    ''' <summary>
    ''' 取得單格寬
    ''' </summary>
    Public Function getSpan(ByVal pInfo As strPaperInfo, ByRef pZoom As Single) As Single
        Dim CC As Short = pInfo.iGridGroupCnt, PP As Short
        PP = pInfo.iType
        ' Type 2 divides 72 by iGridGroupCntRoom, and other types use half of fGridSpan; both are
        ' scaled by zoom. For example, a count of 6 at zoom 1.5 gives 18.
        If PP = 2 Then
            CC = pInfo.iGridGroupCntRoom
            getSpan = 72 / CC * pZoom
        Else
            getSpan = pInfo.fGridSpan / 2 * pZoom
        End If
    End Function
    ''' <summary>
    ''' One grid span of the paper in canvas units (zoom 1), the step of a keyboard move.
    ''' </summary>
    Public Function getSpan(ByVal pInfo As strPaperInfo) As Single
        Return getSpan(pInfo, 1)
    End Function
    Public Function getPaperSize(ByVal pSize As String, ByVal pRand As Boolean) As System.Drawing.Size
        ' Sizes are stored with the width larger than the height, and an unknown name falls back
        ' to the A4 pair.
        Select Case pSize
            Case "A5" : getPaperSize.Width = 780 : getPaperSize.Height = 550
            Case "A4" : getPaperSize.Width = 1120 : getPaperSize.Height = 780
            Case "A3" : getPaperSize.Width = 1560 : getPaperSize.Height = 1120
            Case "B5" : getPaperSize.Width = 960 : getPaperSize.Height = 690
            Case "B4" : getPaperSize.Width = 1380 : getPaperSize.Height = 960
            Case Else : getPaperSize.Width = 1120 : getPaperSize.Height = 780
        End Select
        ' When pRand is False the pair is swapped, so A4 becomes 780 wide and 1120 high.
        If pRand = False Then
            Dim a As Integer
            a = getPaperSize.Width
            getPaperSize.Width = getPaperSize.Height
            getPaperSize.Height = a
        End If
    End Function

    ''' <summary>
    ''' pObj is late bound and must expose an indexable ChooseTbl with at least 16 slots. Each slot
    ''' gets the same padding value setChooseColor uses.
    ''' </summary>
    Public Sub clearChooseColor(ByVal pObj As Object)
        Dim i As Integer
        For i = 0 To 15
            pObj.ChooseTbl(i) = &HFFFFFF
        Next
    End Sub

    ''' <summary>
    ''' Fills indexes 0 to 47, which setChooseColor scans to reject default colors; the values share
    ''' the layout of RGB() results.
    ''' </summary>
    Public Sub setBaseColor()
        DfltColor(0) = &H8080FF
        DfltColor(1) = &HFF
        DfltColor(2) = &H404080
        DfltColor(3) = &H80
        DfltColor(4) = &H40
        DfltColor(5) = &H0

        DfltColor(6) = &H80FFFF
        DfltColor(7) = &HFFFF
        DfltColor(8) = &H4080FF
        DfltColor(9) = &H80FF
        DfltColor(10) = &H4080
        DfltColor(11) = &H8080

        DfltColor(12) = &H80FF80
        DfltColor(13) = &HFF80
        DfltColor(14) = &HFF00
        DfltColor(15) = &H8000
        DfltColor(16) = &H4000
        DfltColor(17) = &H408080

        DfltColor(18) = &H80FF00
        DfltColor(19) = &H40FF00
        DfltColor(20) = &H808000
        DfltColor(21) = &H408000
        DfltColor(22) = &H404000
        DfltColor(23) = &H808080

        DfltColor(24) = &HFFFF80
        DfltColor(25) = &HFFFF00
        DfltColor(26) = &H804000
        DfltColor(27) = &HFF0000
        DfltColor(28) = &H800000
        DfltColor(29) = &H808040

        DfltColor(30) = &HFF8000
        DfltColor(31) = &HC08000
        DfltColor(32) = &HFF8080
        DfltColor(33) = &HA00000
        DfltColor(34) = &H400000
        DfltColor(35) = &HC0C0C0

        DfltColor(36) = &HC080FF
        DfltColor(37) = &HC08080
        DfltColor(38) = &H400080
        DfltColor(39) = &H800080
        DfltColor(40) = &H400040
        DfltColor(41) = &H400040

        DfltColor(42) = &HFF80FF
        DfltColor(43) = &HFF00FF
        DfltColor(44) = &H8000FF
        DfltColor(45) = &HFF0080
        DfltColor(46) = &H800040
        DfltColor(47) = &HFFFFFF

    End Sub

    Public Function setChooseColor(ByVal pDef As Object) As Integer()
        ' Slots 0 to 15 are pre-padded, and c counts how many distinct non-default colors have
        ' been stored.
        Dim tblTime(16) As Integer
        ' The return variable first serves as scratch space for the current column's three colors,
        ' at indexes 0 to 2.
        setChooseColor = New Integer(3) {}
        Dim i, i2, c, Cn As Object
        Dim mFlags As Boolean
        c = 0
        For i = 0 To 15 : tblTime(i) = &HFFFFFF : Next
        For Cn = 0 To UBound(pDef, 2)
            ' Columns whose row 0 value ends in "SZ" are skipped; every other column supplies
            ' colors from rows 19–21, 22–24 and 30–32.
            If Strings.Right(pDef(0, Cn), 2) <> "SZ" Then
                ' Issuing On Error Resume Next again before each RGB call clears Err, so each
                ' check sees only its own failure and a failing color becomes 0.
                On Error Resume Next
                setChooseColor.SetValue(RGB(pDef(19, Cn), pDef(20, Cn), pDef(21, Cn)), 0)
                If Err.Number <> 0 Then setChooseColor.SetValue(0, 0)
                On Error Resume Next
                setChooseColor.SetValue(RGB(pDef(22, Cn), pDef(23, Cn), pDef(24, Cn)), 1)
                If Err.Number <> 0 Then setChooseColor.SetValue(0, 1)
                On Error Resume Next
                setChooseColor.SetValue(RGB(pDef(30, Cn), pDef(31, Cn), pDef(32, Cn)), 2)
                If Err.Number <> 0 Then setChooseColor.SetValue(0, 2)
                For i = 0 To 2
                    mFlags = True
                    ' A color is kept only if it matches none of the 48 defaults and none of the c
                    ' colors already stored, so repeats across columns are stored once.
                    For i2 = 0 To 47
                        If setChooseColor.GetValue(i) = DfltColor(i2) Then mFlags = False : Exit For
                    Next
                    If mFlags = True Then
                        For i2 = 0 To c - 1
                            If setChooseColor.GetValue(i) = tblTime(i2) Then
                                mFlags = False : Exit For
                            End If
                        Next
                    End If
                    If mFlags = True Then
                        tblTime(c) = setChooseColor.GetValue(i)
                        c = c + 1
                        If c >= 16 Then Exit For
                    End If
                Next
            End If
        Next
        ' The caller receives tblTime, not the scratch array.
        setChooseColor = tblTime
    End Function

End Class
