' Draws a zoom-scaled background grid through the classGDI wrapper, and reads and writes per-part
' default settings in a two-dimensional object table indexed as (column, part). Column 0 holds a
' four-character type code and column 17 a four-digit line-style code. RGB triples sit in columns
' 19–21, 22–24 and 30–32, and widths in columns 30 and 33. The getters fall back to fixed values
' through NVL when a cell is empty. The setters write into the same table for each part index
' listed in a current-parts array.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

    Sub drawGrid(ByVal GDI As jp.co.act.graphics.classGDI, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pInfo As strPaperInfo)
        Dim wPos As Single
        Dim hPos As Single
        Dim docWidth As Single
        Dim docHeight As Single
        Dim i As Integer
        Dim iGridGroupCnt As Short
        Dim fGridSpan As Single

        If pInfo.bGridSW = False Then Exit Sub
        ' CInt rounds to even, so a margin of 10 at zoom 1.25 becomes 12, not 13.
        pInfo.iMaxWidth = CInt(pInfo.iMaxWidth * pZoom)
        pInfo.iMaxHeight = CInt(pInfo.iMaxHeight * pZoom)
        pInfo.iMarginLeft = CInt(pInfo.iMarginLeft * pZoom)
        pInfo.iMarginRight = CInt(pInfo.iMarginRight * pZoom)
        pInfo.iMarginTop = CInt(pInfo.iMarginTop * pZoom)
        pInfo.iMarginBottom = CInt(pInfo.iMarginBottom * pZoom)
        pInfo.fGridSpan = pInfo.fGridSpan * pZoom

        GDI.setPenColor(Color.LightGray)

        iGridGroupCnt = pInfo.iGridGroupCnt
        fGridSpan = pInfo.fGridSpan
        ' For type 2 the span comes from the room group count, e.g. zoom 1 and a count of 4 gives
        ' 72 / 4 = 18 between lines.
        If pInfo.iType = 2 Then    ' ëﬁégópéûÇÕï`ê¸ÇÃï™äÑêîÇéÜÇ…ï∂éöêîÇ…çáÇÌÇπÇÈ
            iGridGroupCnt = pInfo.iGridGroupCntRoom
            fGridSpan = ((72 * pZoom) / pInfo.iGridGroupCntRoom)
        End If

        '=== ogptcat(ê˘ïΩêî) ===
        docWidth = pInfo.iMaxWidth + pInfo.iMarginLeft
        ' The far edges are the scaled extents plus the leading margins; the right and bottom
        ' margins are scaled but not used for drawing.
        docHeight = pInfo.iMaxHeight + pInfo.iMarginTop

        i = 0
        ' The floating-point Step can stop short of docWidth. With left margin 10, width 100 and
        ' span 30, the loop draws at 10, 40, 70 and 100, and the line after the loop closes the
        ' edge at 110.
        For wPos = pInfo.iMarginLeft To docWidth Step fGridSpan
            ' A group count of zero makes Mod throw a DivideByZeroException.
            If (i Mod iGridGroupCnt) = 0 Then
                GDI.setPenWidth(2)
            Else
                GDI.setPenWidth(0.5)
            End If
            GDI.drawLine(False, pLoc, wPos, pInfo.iMarginTop, wPos, docHeight)
            i = i + 1
        Next wPos
        GDI.setPenWidth(2)
        ' The right border is always heavy, whether or not it falls on a group boundary.
        GDI.drawLine(False, pLoc, docWidth, pInfo.iMarginTop, docWidth, docHeight)

        '=== ogptcat(ê^êÖêî) ===
        i = 0
        ' The same stepping as the vertical pass, so the bottom edge may need the closing line
        ' after the loop.
        For hPos = pInfo.iMarginTop To docHeight Step fGridSpan
            If (i Mod iGridGroupCnt) = 0 Then
                GDI.setPenWidth(2)
            Else
                GDI.setPenWidth(0.5)
            End If
            GDI.drawLine(False, pLoc, pInfo.iMarginLeft, hPos, docWidth, hPos)
            i = i + 1
        Next hPos
        GDI.setPenWidth(2)
        ' The bottom border is always heavy, closing the grid when the last step falls short.
        GDI.drawLine(False, pLoc, pInfo.iMarginLeft, docHeight, docWidth, docHeight)
    End Sub

    '-------------------------------------------------------------------------------
    '   ä÷çsñº  : initRegion()
    '   ç\ï∂    : Sub initRegion(ByVal hRgn() As System.Drawing.Region)
    '   à¯êî    : ByVal hRgn() As System.Drawing.Region
    '   ñﬂÇË  : Void
    '-------------------------------------------------------------------------------
    Sub initRegion(ByVal hRgn() As System.Drawing.Region)
        Dim wMax As Integer
        Dim i As Integer

        ' Disposes each non-Nothing region from index 0 to UBound minus 1, so the element at
        ' UBound is not visited. Disposed regions stay in the array.
        wMax = UBound(hRgn)
        For i = 0 To wMax - 1
            If IsNothing(hRgn(i)) = False Then
                hRgn(i).Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the first digit of the column-17 code to a DashStyle. For example "3000" gives 3, which
    ''' gives Dash; digits outside 1–5 give Custom.
    ''' </summary>
    Public Function getDefLineStyle(ByVal pNo As Integer, ByVal pDef As Object) As System.Drawing.Drawing2D.DashStyle
        Dim lValue As Long

        lValue = CType(getDefLineStyles("style", pNo, pDef), Long)

        getDefLineStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Select Case lValue
            Case 1
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.Solid
            Case 2
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.Dot
            Case 3
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Case 4
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            Case 5
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.DashDotDot
            Case Else
                getDefLineStyle = System.Drawing.Drawing2D.DashStyle.Custom
        End Select

    End Function

    Public Function getDefLineStyles(ByVal pKbn As String, ByVal pNo As Integer, ByVal pdef As Object) As Integer
        Dim wValue As String
        ' An empty or wrong-length code becomes "1000". Digit 0 is the style, 1 the start cap and
        ' 2 the end cap, so "2130" with "endCap" returns 3. An unknown kind returns Nothing, which
        ' is 0 as Integer, and a non-digit makes CInt throw.
        wValue = NVL(pdef(17, pNo), "1000")
        If Len(wValue) <> 4 Then
            wValue = "1000"
        End If
        Select Case pKbn
            Case "style"
                Return CInt(wValue.Substring(0, 1))
            Case "startCap"
                Return CInt(wValue.Substring(1, 1))
            Case "endCap"
                Return CInt(wValue.Substring(2, 1))
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Splits the column-0 code: "L" gives the first two characters and any other kind the last
    ''' two, so "0102" gives "01" or "02". An empty or wrong-length code returns Nothing.
    ''' </summary>
    Public Function getDefType(ByVal pKbn As String, ByVal pdef As Object, ByVal pPos As Integer) As String
        If IsNothing(pdef(0, pPos)) = True Then Return Nothing
        If Len(pdef(0, pPos)) <> 4 Then Return Nothing
        If pKbn = "L" Then
            Return CStr(NVL(pdef(0, pPos), Space(4))).Substring(0, 2)
        Else
            Return CStr(NVL(pdef(0, pPos), Space(4))).Substring(2, 2)
        End If
    End Function

    Public Function getDefWallWidth(ByVal pdef As Object, ByVal pPos As Integer) As String
        Dim iWidth As String

        ' Returns "0" when the table's second dimension has upper bound 0 or less, or the part has
        ' no type code. Otherwise it returns column 33, or "0" when that cell is empty.
        If UBound(pdef, 2) <= 0 Then Return 0
        If IsNothing(pdef(0, pPos)) = True Then Return 0
        iWidth = NVL(pdef(33, pPos), 0)
        Return iWidth

    End Function
    Public Function getDefMapWidth(ByVal pdef As Object, ByVal pPos As Integer) As String
        Dim iWidth As String

        ' Column 30 is read here as a width, and getDefColor and setDefColor also use it as the
        ' red of kind "F".
        If UBound(pdef, 2) <= 0 Then Return 0
        If IsNothing(pdef(0, pPos)) = True Then Return 0
        iWidth = NVL(pdef(30, pPos), 0)
        Return iWidth

    End Function
    ''' <summary>
    ''' "B" reads columns 19–21 with missing parts as 255. "L" reads 22–24 and "F" reads 30–32, with
    ''' missing parts as 0. With bSW set, a background is black only when all three are 0, so
    ''' (0,0,1) gives white. Line and other colours are white only when all three are 255. An
    ''' unknown kind returns an empty Color.
    ''' </summary>
    Public Function getDefColor(ByVal pKbn As String, ByVal pNo As Integer, ByVal pdef As Object, ByVal bSW As Boolean) As Color
        Select Case pKbn
            Case "B"
                'îwåiêF
                If bSW Then
                    If CInt(NVL(pdef(19, pNo), 255)) = 0 And CInt(NVL(pdef(20, pNo), 255)) = 0 And CInt(NVL(pdef(21, pNo), 255)) = 0 Then
                        Return Color.Black
                    Else
                        Return Color.White
                    End If
                Else
                    Return Color.FromArgb(CInt(NVL(pdef(19, pNo), 255)), CInt(NVL(pdef(20, pNo), 255)), CInt(NVL(pdef(21, pNo), 255)))
                End If
            Case "L"
                'Ç»ÇÌêF
                If bSW Then
                    If CInt(NVL(pdef(22, pNo), 0)) = 255 And CInt(NVL(pdef(23, pNo), 0)) = 255 And CInt(NVL(pdef(24, pNo), 0)) = 255 Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else
                    Return Color.FromArgb(CInt(NVL(pdef(22, pNo), 0)), CInt(NVL(pdef(23, pNo), 0)), CInt(NVL(pdef(24, pNo), 0)))
                End If
            Case "F"
                'ÇªÇÃëº
                If bSW Then
                    If CInt(NVL(pdef(30, pNo), 0)) = 255 And CInt(NVL(pdef(31, pNo), 0)) = 255 And CInt(NVL(pdef(32, pNo), 0)) = 255 Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else
                    Return Color.FromArgb(CInt(NVL(pdef(30, pNo), 0)), CInt(NVL(pdef(31, pNo), 0)), CInt(NVL(pdef(32, pNo), 0)))
                End If
        End Select
    End Function

    Sub setDefColor(ByVal pKbn As String, ByVal pCurParts As Object, ByVal pdef As Object, ByVal pColor As System.Drawing.Color)
        Dim wPos As Integer

        ' Writes the colour's components into the kind's three columns for each part index in
        ' pCurParts up to UBound minus 1. An unknown kind writes nothing.
        For wPos = 0 To UBound(pCurParts) - 1
            Select Case pKbn
                Case "B"
                    'îwåiêF
                    pdef(19, pCurParts(wPos)) = pColor.R
                    pdef(20, pCurParts(wPos)) = pColor.G
                    pdef(21, pCurParts(wPos)) = pColor.B
                    ' Only the background kind also sets column 42 to "1".
                    pdef(42, pCurParts(wPos)) = "1"
                Case "L"
                    'Ç»ÇÌêF
                    pdef(22, pCurParts(wPos)) = pColor.R
                    pdef(23, pCurParts(wPos)) = pColor.G
                    pdef(24, pCurParts(wPos)) = pColor.B
                Case "F"
                    'ÇªÇÃëº
                    pdef(30, pCurParts(wPos)) = pColor.R
                    pdef(31, pCurParts(wPos)) = pColor.G
                    pdef(32, pCurParts(wPos)) = pColor.B
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Writes pValue into column pCol for each listed part whose type code (characters 2–3 of
    ''' column 0, as getDefType returns for non-"L") is in pType. Column 0 must be at least four
    ''' characters long, or Substring throws.
    ''' </summary>
    Sub setDefAny(ByVal pType() As String, ByVal pCurParts As Object, ByVal pdef As Object, ByVal pCol As Short, ByVal pValue As Object, ByVal pExt As Short)
        Dim wPos As Integer
        Dim wPos1 As Integer
        Dim iIn As Boolean
        Dim wTemp As String

        For wPos = 0 To UBound(pCurParts) - 1
            iIn = False
            For wPos1 = 0 To UBound(pType)
                If CStr(pdef(0, pCurParts(wPos))).Substring(2, 2) = pType(wPos1) Then
                    iIn = True
                    Exit For
                End If
            Next
            If iIn Then
                ' pExt of 0 or less replaces the whole cell, and 1 replaces the first character. A
                ' larger n replaces the character at 1-based position n, e.g. "1000" with pExt 3
                ' and "2" gives "10" & "2" & "0" = "1020".
                If pExt > 0 Then
                    If pExt = 1 Then
                        pdef(pCol, pCurParts(wPos)) = _
                            pValue & CStr(pdef(pCol, pCurParts(wPos))).Substring(1)
                    Else
                        wTemp = pdef(pCol, pCurParts(wPos))
                        wTemp = CStr(pdef(pCol, pCurParts(wPos))).Substring(0, pExt - 1) & pValue & CStr(pdef(pCol, pCurParts(wPos))).Substring(pExt)
                        pdef(pCol, pCurParts(wPos)) = wTemp
                    End If
                Else
                    pdef(pCol, pCurParts(wPos)) = pValue
                End If
            End If
        Next
    End Sub

End Class
