' Draws and measures the square selection handles for the parts selected on a canvas. drawSelecter
' walks the selected columns of the Def table and turns each part's stored coordinates into two,
' three or four handles. It then either paints them, keeping each painted handle's region in
' G_CurRegion, or unions a padded rectangle per handle into a region for invalidation. iniCurParts
' runs the measuring mode before clearing the selection. getDefChildCount decides whether a switch
' part gets line-style handles.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports jp.co.act.graphics
Imports jp.co.act.graphics.Def
Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' With bDraw set it paints the handles and returns Nothing; otherwise it returns pRegion grown
    ''' by every handle. The last slot of G_CurParts is never visited, so a one-element array yields
    ''' no handles.
    ''' </summary>
    Public Function drawSelecter(ByVal bDraw As Boolean, ByVal GDI As jp.co.act.graphics.classGDI, ByVal pObj As Object, ByVal pDef As Object, ByVal pRegion As Region) As Region

        Dim sPos As New PointF(0, 0)
        Dim sZoom As Single = pObj.Zoom
        Dim pG_CurParts(0) As RectangleF

        Dim pGraphicsPath As System.Drawing.Drawing2D.GraphicsPath
        Dim tLen As Single

        ' Screen origin is the scroll position plus the zoomed page offset plus the zoomed left
        ' and top margins. Handle rectangles stay in zoomed page units until this origin is added
        ' when drawing or unioning.
        sPos.X = CType(pObj, MainCanbus).AutoScrollPosition.X
        sPos.Y = CType(pObj, MainCanbus).AutoScrollPosition.Y

        sPos.X += pObj.OffsetP.X * sZoom
        sPos.Y += pObj.OffsetP.Y * sZoom

        sPos.X += pObj.PaperInfo.iMarginLeft * sZoom
        sPos.Y += pObj.PaperInfo.iMarginTop * sZoom

        ' The handle side shrinks with zoom but never exceeds 12: zoom 0.5 gives 6, while zoom 2
        ' gives 24, which is clamped to 12.
        tLen = 12 * sZoom

        If tLen > 12 Then tLen = 12

        ' With no selection array the function ends before touching G_CurRegion and returns
        ' Nothing in both modes.
        If IsNothing(pObj.G_CurParts) Then Exit Function

        If bDraw Then
            GDI.setPenColor(Color.Black)
            GDI.setPenStyle(Drawing2D.DashStyle.Solid)
            GDI.setPenCap(1, 1, 1)
            GDI.setPenWidth(1)


        Else
            ' A tiny seed region gives Union something to grow when the caller passes none.
            If IsNothing(pRegion) Then
                pGraphicsPath = New Drawing2D.GraphicsPath
                pGraphicsPath.AddRectangle(New Rectangle(1, 1, 2, 2))
                pRegion = New Region(pGraphicsPath)
                pGraphicsPath.Dispose()

            End If

        End If
        Dim pG_CurRegion As Object

        ' Regions from the previous paint are disposed before the table is replaced.
        If Not IsNothing(pObj.G_CurRegion) Then
            For Each pOldRegion As Object In pObj.G_CurRegion
                If Not IsNothing(pOldRegion) Then pOldRegion.Dispose()
            Next
        End If

        ' The row index is the handle number (0 to 3 are used) and the column index is the
        ' position in the selection.
        ReDim pG_CurRegion(8, UBound(pObj.G_CurParts))
        pObj.G_CurRegion = pG_CurRegion

        Dim pDef1 As Integer

        Dim d, u, r, b As Single
        Dim p() As PointF
        Dim bW As Boolean
        Dim bL As Boolean
        Dim lPartsCode As String
        Dim dCenterX, dCenterY As Single
        Dim dL, dU As Single

        pDef1 = 0
        For pCur As Integer = 0 To UBound(pObj.G_CurParts) - 1
            ' Rows 50 to 57 of the part's Def column hold four coordinate pairs, scaled here by
            ' zoom.
            d = pObj.Def(50, pObj.G_CurParts(pCur)) * sZoom
            u = pObj.Def(51, pObj.G_CurParts(pCur)) * sZoom
            r = pObj.Def(52, pObj.G_CurParts(pCur)) * sZoom
            b = pObj.Def(53, pObj.G_CurParts(pCur)) * sZoom

            dCenterX = pObj.Def(54, pObj.G_CurParts(pCur)) * sZoom
            dCenterY = pObj.Def(55, pObj.G_CurParts(pCur)) * sZoom

            dL = pObj.Def(56, pObj.G_CurParts(pCur)) * sZoom
            dU = pObj.Def(57, pObj.G_CurParts(pCur)) * sZoom

            ReDim p(3)
            p(0).X = d
            p(0).Y = u

            p(1).X = r
            p(1).Y = b

            p(2).X = dCenterX
            p(2).Y = dCenterY

            p(3).X = dL
            p(3).Y = dU

            ' Only the four-handle case reads the points that getEdgeRect returns.
            p = Me.getEdgeRect(p)


            bW = False
            bL = False

            lPartsCode = Me.getDefType("R", pObj.Def, pObj.G_CurParts(pCur))


            ' LINE parts get two end handles, WIND parts get three with the centre between the
            ' ends, and an SW part with at most one matching child is handled as a line.
            Select Case chkPartsCategory(lPartsCode)
                Case "WIND"
                    bW = True
                Case "LINE"
                    bL = True
                Case Else
                    If lPartsCode = "SW" Then
                        If Me.getDefChildCount(pObj.Def, pObj.G_CurParts(pCur)) <= 1 Then
                            bL = True
                        End If
                    End If
            End Select


            ' A WIND part stops after cnt 2, giving handles at (d,u), the centre and (r,b). Other
            ' parts use p(0), p(2), p(1) and p(3) in that order.
            For cnt As Integer = 0 To 3
                If bL And cnt > 1 Then Exit For
                If bW And cnt > 2 Then Exit For


                ' pDef1 counts handles across all parts, so the local array grows by one slot per
                ' handle.
                ReDim Preserve pG_CurParts(pDef1 + 1)
                pG_CurParts(pDef1).Width = tLen
                pG_CurParts(pDef1).Height = tLen
                Select Case cnt
                    Case 0
                        If bL Then
                            pG_CurParts(pDef1).X = d
                            pG_CurParts(pDef1).Y = u
                        Else
                            If bW Then
                                pG_CurParts(pDef1).X = d
                                pG_CurParts(pDef1).Y = u
                            Else
                                pG_CurParts(pDef1).X = p(0).X
                                pG_CurParts(pDef1).Y = p(0).Y
                            End If
                        End If
                    Case 1
                        If bL Then
                            pG_CurParts(pDef1).X = r
                            pG_CurParts(pDef1).Y = b
                        Else
                            If bW Then
                                pG_CurParts(pDef1).X = dCenterX
                                pG_CurParts(pDef1).Y = dCenterY
                            Else
                                pG_CurParts(pDef1).X = p(2).X
                                pG_CurParts(pDef1).Y = p(2).Y
                            End If
                        End If
                    Case 2
                        If bW Then
                            pG_CurParts(pDef1).X = r
                            pG_CurParts(pDef1).Y = b
                        Else
                            pG_CurParts(pDef1).X = p(1).X
                            pG_CurParts(pDef1).Y = p(1).Y

                        End If
                    Case 3
                        pG_CurParts(pDef1).X = p(3).X
                        pG_CurParts(pDef1).Y = p(3).Y

                End Select


                ' Subtracting half the side centres the square on its anchor point.
                pG_CurParts(pDef1).X -= tLen / 2
                pG_CurParts(pDef1).Y -= tLen / 2

                If bDraw Then
                    ' The WIND centre handle is yellow; all other handles are white.
                    If bW And cnt = 1 Then
                        GDI.setBrush(Color.Yellow)

                    Else
                        GDI.setBrush(Color.White)

                    End If

                    pObj.G_CurRegion(cnt, pCur) = GDI.drawRect(True, True, sPos, pG_CurParts(pDef1))

                Else

                    ' The rectangle pads the handle by (tLen+4)/2 on every side. With tLen 12, a
                    ' handle at X covers X-8 to X+20.
                    pRegion.Union(New RectangleF(pG_CurParts(pDef1).X + sPos.X - (tLen + 4) / 2, pG_CurParts(pDef1).Y + sPos.Y - (tLen + 4) / 2, pG_CurParts(pDef1).Width + (tLen + 4), pG_CurParts(pDef1).Height + (tLen + 4)))

                End If
                pDef1 += 1

            Next


        Next


        ' The wrapper passed in is freed here, so callers cannot reuse it after a draw call.
        If Not IsNothing(GDI) Then
            GDI.freeGDI()
            GDI = Nothing

        End If

        If Not bDraw Then
            drawSelecter = pRegion
        End If
        sPos = Nothing

    End Function

    ''' <summary>
    ''' Returns the area the old handles covered so the caller can repaint it. Measuring runs first
    ''' because it needs G_CurParts still filled.
    ''' </summary>
    Public Function iniCurParts(ByVal pObj As Object) As Region

        Dim pRegion As Region = Me.drawSelecter(False, Nothing, pObj, pObj.Def, Nothing)
        Dim i, y As Integer

        For y = 0 To UBound(pObj.G_CurRegion, 2) - 1
            For i = 0 To 7
                If Not IsNothing(pObj.G_CurRegion(i, y)) Then
                    pObj.G_CurRegion(i, y).Dispose()

                End If
            Next
        Next


        ' One-element arrays mean an empty selection, because drawSelecter's loop to UBound-1 then
        ' runs zero times.
        Dim pTemp As Object = New Object(0) {}
        pObj.G_CurParts = pTemp

        ReDim pTemp(8, 0)
        pObj.G_CurRegion = pTemp

        iniCurParts = pRegion


    End Function

    ''' <summary>
    ''' Counts the columns right after pPos whose L type equals pPos's R type. Columns with no type
    ''' are skipped, the count stops at the first mismatch, and the final column is never checked.
    ''' Example: R type X at 5, then L types X, Nothing, X, Y gives 2.
    ''' </summary>
    Public Function getDefChildCount(ByVal pDef As Object, ByVal pPos As Integer) As Integer


        Dim lCount As Integer
        Dim lLast As Integer = UBound(pDef, 2)
        Dim bStr, str As String
        Dim i As Integer

        lCount = 0


        bStr = Me.getDefType("R", pDef, pPos)


        For i = pPos + 1 To lLast - 1
            str = Me.getDefType("L", pDef, i)


            If Not IsNothing(str) Then
                If str <> bStr Then Exit For

                lCount += 1

            End If

        Next

        getDefChildCount = lCount


    End Function


    ''' <summary>
    ''' Opens the text settings dialog modally for the child canvas, owned by pObj and kept out of
    ''' the taskbar.
    ''' </summary>
    Public Sub getTextInfo(ByVal pObj As Object, ByVal pObjChild As Object)

        Dim dialogSetMessage As New setTextInfo(CType(pObjChild, MainCanbus))
        dialogSetMessage.ShowInTaskbar = False
        dialogSetMessage.ShowDialog(pObj)

    End Sub


End Class
