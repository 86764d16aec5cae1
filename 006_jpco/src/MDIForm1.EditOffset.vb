' Moves selected line parts of a drawing definition table by an X/Y offset, along with the rows
' that follow them in the same link. editOffset first checks every selected part's shifted
' coordinates and their screen positions, using getScrPosFromDef_X/Y and pObj's setCursorPos
' calls. If any check fails, it returns without changing anything. Only after all checks pass does
' it add the offsets to the coordinate columns of each selected row. It then does the same for the
' following rows that getDefType and chkPartsCategory show to be connected.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class MDIForm1
	Inherits SuperLinks

    ''' <summary>
    ''' pDef is indexed as (column, part row), and pCurParts holds the row indexes of the parts to
    ''' move. pDef is an array, so the coordinates changed here are visible to the caller.
    ''' </summary>
    Public Sub editOffset(ByVal pObj As Object, ByVal pCurParts() As Object, ByVal pDef As Object, ByVal pOffsetX As Single, ByVal pOffsetY As Single)
        Dim i As Integer
        Dim curParts_UBound As Integer ' 対象件数
        Dim pDef_PartsCount As Integer ' pDef内の全ての件数
        Dim parts_Right As String ' 右ポートの種類
        Dim parts_Left As String ' 左ポートの種類
        Dim parts_NextRight As String ' 後続ラインの右ポートの種類
        Dim j As Integer
        Dim posX As Single

        ' The last slot of pCurParts is not processed. With UBound 3, the rows at indexes 0 to 2
        ' are moved. With UBound 0, the bound becomes -1 and both loops do nothing.
        curParts_UBound = UBound(pCurParts) - 1 ' bound が -1
        ' This is the last index of pDef's second dimension, used inclusively as the end of the
        ' scan for following rows.
        pDef_PartsCount = UBound(pDef, 2) ' 全ての件数

        posX = 0

        For i = 0 To curParts_UBound
            ' Any negative shifted start-point coordinate ends the sub before the second loop, so
            ' no part is moved at all. For example, pDef(50, row) = 5 with pOffsetX = -8 gives -3
            ' and cancels the move.
            If pDef(50, pCurParts(i)) + pOffsetX < 0 Then Exit Sub
            If pDef(51, pCurParts(i)) + pOffsetY < 0 Then Exit Sub
            If pDef(52, pCurParts(i)) + pOffsetX < 0 Then Exit Sub
            If pDef(53, pCurParts(i)) + pOffsetY < 0 Then Exit Sub

            ' posX holds both X and Y screen values, each converted at pObj.Zoom. The move is
            ' abandoned when the value is greater than what the matching setCursorPos call returns
            ' for it.
            posX = getScrPosFromDef_X(pObj, pObj.Zoom, pDef(50, pCurParts(i)) + pOffsetX)
            If posX > pObj.setCursorPosX(posX) Then Exit Sub
            posX = getScrPosFromDef_X(pObj, pObj.Zoom, pDef(52, pCurParts(i)) + pOffsetX)
            If posX > pObj.setCursorPosX(posX) Then Exit Sub
            posX = getScrPosFromDef_Y(pObj, pObj.Zoom, pDef(51, pCurParts(i)) + pOffsetY)
            If posX > pObj.setCursorPosY(posX) Then Exit Sub
            posX = getScrPosFromDef_Y(pObj, pObj.Zoom, pDef(53, pCurParts(i)) + pOffsetY)
            If posX > pObj.setCursorPosY(posX) Then Exit Sub

            parts_Right = Me.getDefType("R", pDef, pCurParts(i)) ' 右のタイプを取得する

            ' RM and MP parts also have tip coordinates in columns 39 and 40, which must pass the
            ' same checks.
            If parts_Right = "RM" Or parts_Right = "MP" Then
                ' ラインの先端座標
                If pDef(39, pCurParts(i)) + pOffsetX < 0 Then Exit Sub ' ( 先端X座標 )
                If pDef(40, pCurParts(i)) + pOffsetY < 0 Then Exit Sub ' ( 先端Y座標 )

                posX = getScrPosFromDef_X(pObj, pObj.Zoom, pDef(39, pCurParts(i)) + pOffsetX)
                If posX > pObj.setCursorPosX(posX) Then Exit Sub
                posX = getScrPosFromDef_Y(pObj, pObj.Zoom, pDef(40, pCurParts(i)) + pOffsetY)
                If posX > pObj.setCursorPosY(posX) Then Exit Sub
            Else
                ' Other right types get an extra check only when their category is WIND, using
                ' columns 31 and 32.
                Select Case chkPartsCategory(parts_Right)
                    Case "WIND"
                        If pDef(31, pCurParts(i)) + pOffsetX < 0 Then Exit Sub ' ( 終端1X座標 )
                        If pDef(32, pCurParts(i)) + pOffsetY < 0 Then Exit Sub ' ( 終端1Y座標 )

                        posX = getScrPosFromDef_X(pObj, pObj.Zoom, pDef(31, pCurParts(i)) + pOffsetX)
                        If posX > pObj.setCursorPosX(posX) Then Exit Sub
                        posX = getScrPosFromDef_Y(pObj, pObj.Zoom, pDef(32, pCurParts(i)) + pOffsetY)
                        If posX > pObj.setCursorPosY(posX) Then Exit Sub

                End Select
            End If
        Next

        ' This loop is reached only when every selected part passed the checks, so no early exit
        ' can leave the table partly shifted.
        For i = 0 To curParts_UBound
            pDef(3, pCurParts(i)) = pDef(3, pCurParts(i)) + pOffsetX ' 終端１ｘ座標
            pDef(4, pCurParts(i)) = pDef(4, pCurParts(i)) + pOffsetY ' 終端１ｙ座標

            pDef(5, pCurParts(i)) = pDef(5, pCurParts(i)) + pOffsetX ' 終端２ｘ座標
            pDef(6, pCurParts(i)) = pDef(6, pCurParts(i)) + pOffsetY ' 終端２ｙ座標

            pDef(50, pCurParts(i)) = pDef(50, pCurParts(i)) + pOffsetX ' 始点１ｘ座標
            pDef(51, pCurParts(i)) = pDef(51, pCurParts(i)) + pOffsetY ' 始点１ｙ座標

            pDef(52, pCurParts(i)) = pDef(52, pCurParts(i)) + pOffsetX ' 始点２ｘ座標
            pDef(53, pCurParts(i)) = pDef(53, pCurParts(i)) + pOffsetY ' 始点２ｙ座標

            pDef(54, pCurParts(i)) = pDef(54, pCurParts(i)) + pOffsetX ' 最大ｘ座標
            pDef(55, pCurParts(i)) = pDef(55, pCurParts(i)) + pOffsetY ' 最大ｙ座標

            pDef(56, pCurParts(i)) = pDef(56, pCurParts(i)) + pOffsetX ' 最小ｘ座標
            pDef(57, pCurParts(i)) = pDef(57, pCurParts(i)) + pOffsetY ' 最小ｙ座標

            parts_Right = Me.getDefType("R", pDef, pCurParts(i)) ' 右のタイプを取得する

            ' The extra coordinate pair moved here is the same pair that was checked in the first
            ' loop for this right type.
            If parts_Right = "RM" Or parts_Right = "MP" Then
                pDef(39, pCurParts(i)) = pDef(39, pCurParts(i)) + pOffsetX ' 先端ｘ座標
                pDef(40, pCurParts(i)) = pDef(40, pCurParts(i)) + pOffsetY ' 先端ｙ座標
            ElseIf chkPartsCategory(parts_Right) = "WIND" Then ' 矢印端子なら
                pDef(31, pCurParts(i)) = pDef(31, pCurParts(i)) + pOffsetX
                pDef(32, pCurParts(i)) = pDef(32, pCurParts(i)) + pOffsetY
            End If

            ' 2つ目以降について

            For j = pCurParts(i) + 1 To pDef_PartsCount ' 現在のラインから次のラインへ・・・
                ' Empty rows are skipped but do not stop the scan. The scan ends at the first
                ' non-empty row that fails the link tests below, or at the end of pDef.
                If Not IsNothing(pDef(0, j)) Then ' 同一リンク内だけ
                    If parts_Right = "RM" Or parts_Right = "MP" Then ' 直接入力（RM）・曲線（MP）
                        ' For RM and MP, a following row stays in the link while its column 41
                        ' equals the selected part's right type.
                        If parts_Right <> pDef(41, j) Then Exit For ' 同一リンク内だけ（複数ライン）
                        parts_NextRight = Me.getDefType("R", pDef, j) ' (2)先端のタイプ
                    Else
                        parts_Left = Me.getDefType("L", pDef, j)  ' (1)終端のタイプ
                        parts_NextRight = Me.getDefType("R", pDef, j) ' (2)先端のタイプ

                        ' parts_Right stays the selected part's type for the whole scan. A row
                        ' whose right type is HD after a ZG part is moved whatever its left type
                        ' is; otherwise its left type must equal parts_Right.
                        If parts_Right = "ZG" And parts_NextRight = "HD" Then
                        Else
                            If parts_Right <> parts_Left Then Exit For ' 右終端が、左終端と異なるタイプだったらExit
                        End If
                    End If

                    pDef(3, j) = pDef(3, j) + pOffsetX ' 終端１ｘ座標
                    pDef(4, j) = pDef(4, j) + pOffsetY ' 終端１ｙ座標

                    pDef(5, j) = pDef(5, j) + pOffsetX ' 終端２ｘ座標
                    pDef(6, j) = pDef(6, j) + pOffsetY ' 終端２ｙ座標

                    pDef(50, j) = pDef(50, j) + pOffsetX ' 始点１ｘ座標
                    pDef(51, j) = pDef(51, j) + pOffsetY ' 始点１ｙ座標

                    pDef(52, j) = pDef(52, j) + pOffsetX ' 始点２ｘ座標
                    pDef(53, j) = pDef(53, j) + pOffsetY ' 始点２ｙ座標

                    pDef(54, j) = pDef(54, j) + pOffsetX ' 最大ｘ座標
                    pDef(55, j) = pDef(55, j) + pOffsetY ' 最大ｙ座標

                    pDef(56, j) = pDef(56, j) + pOffsetX ' 最小ｘ座標
                    pDef(57, j) = pDef(57, j) + pOffsetY ' 最小ｙ座標

                    ' Following rows have columns 31 and 32 moved according to their own right
                    ' type's category, not the selected part's.
                    If chkPartsCategory(parts_NextRight) = "WIND" Then ' 矢印端子なら
                        pDef(31, j) = pDef(31, j) + pOffsetX
                        pDef(32, j) = pDef(32, j) + pOffsetY
                    End If

                End If ' 同一リンク内だけ
            Next
        Next
    End Sub

End Class
