Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' Mirrors the first selected part in place, together with the rows linked to it, and then
    ''' calls PrcAndo with "SAVE". "REV_H" reflects values of the kind held in fields 4 and 6, and
    ''' "REV_V" those in fields 3 and 5. Any other mode moves no coordinates but still reaches
    ''' setDrawPoints and the save call.
    ''' </summary>
    Public Sub setReversePoints(ByVal pObj As Object, ByVal pDef As Object, ByVal pMode As String)

        Dim lngCurParts As Integer
        Dim lngStartSub As Single
        Dim lngEndSub As Single
        Dim lngStartChg As Single
        Dim lngEndChg As Single
        Dim intSta As Integer
        Dim intEnd As Integer
        Dim strCurParts As String
        Dim lngMaxNo As Integer
        Dim lngLoop As Integer

        Dim RadANG As Single
        Dim clsgdi As jp.co.act.graphics.classGDI

        If IsNothing(pObj) Then Exit Sub

        ' At least two entries are needed, though only entry 0 is used.
        If UBound(pObj.G_CurParts) > 0 Then
        Else
            ' setSelParts always leaves one spare slot at the end of G_CurParts, so an upper bound
            ' of 0 means nothing is selected and there is nothing to mirror.
            Exit Sub
        End If

        strCurParts = getDefType("R", pDef, pObj.G_CurParts(0))

        Select Case strCurParts
            Case "RM"
            Case "MP"
        End Select

        ' clsgdi only supplies the Rad and RADDO factors. RadANG is field 16 times Rad, and the
        ' angle test below multiplies it back by RADDO. A null field 16 counts as 0.
        clsgdi = New jp.co.act.graphics.classGDI

        ' lngCurParts is a row index into pDef, not a position in G_CurParts. Every later read or
        ' write of the parent row uses it.
        lngCurParts = pObj.G_CurParts(0)

        ' The parent row is never written in the loop, so these bounds stay the same for every
        ' linked row.
        lngStartSub = pDef(3, lngCurParts)
        ' Fields 3 and 5 of the parent give the range for REV_V, and fields 4 and 6 give the range
        ' for REV_H. Each value is reflected about the middle of its range.
        lngEndSub = pDef(4, lngCurParts)
        lngStartChg = pDef(5, lngCurParts)
        lngEndChg = pDef(6, lngCurParts)

        'Radの取得
        RadANG = NVL(pDef(16, lngCurParts), 0) * clsgdi.Rad

        '----[Ａ]ピースと[Ｂ]ピースでの向きの関係について
        Dim tmpCurParts As String
        tmpCurParts = getDefType("R", pDef, lngCurParts)

        Select Case tmpCurParts
            Case "RM", "MP", "XY", "TG", "JS", "MK", "ZG", "RS", "RZ"
                ' For TG, JS and XY parts turned between 45 and 135 or 225 and 315 degrees, the
                ' part's own axes lie across the screen's, so a left-right mirror must become
                ' top-bottom and vice versa. The exact values 45, 135, 225 and 315 do not swap.
                If (tmpCurParts = "TG" Or tmpCurParts = "JS" Or tmpCurParts = "XY") AndAlso (RadANG * clsgdi.RADDO > 45 And RadANG * clsgdi.RADDO < 135 Or RadANG * clsgdi.RADDO > 225 And RadANG * clsgdi.RADDO < 315) Then
                    ' pMode is changed here, so setDrawPoints at the end also receives the swapped
                    ' mode.
                    If pMode = "REV_H" Then
                        pMode = "REV_V"
                    Else
                        pMode = "REV_H"
                    End If
                End If

                '※配列番号が1から始まっているので注意が必要！
                lngMaxNo = UBound(pDef, 2)

                ' Linked parts are taken from the rows that follow the current part. The scan
                ' stops at the first row whose link type does not match.
                For lngLoop = lngCurParts + 1 To lngMaxNo - 1
                    Dim strLinkParts As String
                    Dim strChgParts As String

                    '接続部品を取得する
                    strLinkParts = getDefType("L", pDef, lngLoop)

                    '変更部品を取得する
                    strChgParts = getDefType("R", pDef, lngLoop)

                    ' A row with no left type is skipped without ending the scan, so linked rows
                    ' after it can still be mirrored.
                    If Not IsNothing(strLinkParts) Then
                        ' For curve parents, a linked row is recognised by field 41, which
                        ' getPartsDefV2 fills with the left type "RM" or "MP". For other parents,
                        ' the row's left type is compared with the parent's right type.
                        If tmpCurParts = "RM" Or tmpCurParts = "MP" Then
                            '親部品が曲線
                            If NVL(pDef(41, lngLoop), "") <> tmpCurParts Then
                                '連動接続部品は、直線か制御点でなければならない。
                                'なぜなら、曲線と曲線は連動させないため。
                                Exit For
                            End If
                        Else
                            If strLinkParts <> tmpCurParts Then
                                '直線の連動接続の場合
                                '接続部品ではない場合
                                Exit For
                            End If
                        End If

                        ' With an unknown mode the row is left unchanged, but the scan goes on.
                        Select Case pMode
                            Case "REV_H"
                                '反転左右
                                pDef(4, lngLoop) = lngEndChg - (pDef(4, lngLoop) - lngEndSub)
                                pDef(6, lngLoop) = lngEndChg - (pDef(6, lngLoop) - lngEndSub)
                                If tmpCurParts = "RM" Or tmpCurParts = "MP" Then
                                    ' In the corner layout written by getPartsDefV2, fields 51,
                                    ' 53, 55 and 57 hold copies of fields 4 and 6, so they are
                                    ' reflected with the same range. This happens only under curve
                                    ' parents.
                                    pDef(51, lngLoop) = lngEndChg - (pDef(51, lngLoop) - lngEndSub)
                                    pDef(53, lngLoop) = lngEndChg - (pDef(53, lngLoop) - lngEndSub)
                                    pDef(55, lngLoop) = lngEndChg - (pDef(55, lngLoop) - lngEndSub)
                                    pDef(57, lngLoop) = lngEndChg - (pDef(57, lngLoop) - lngEndSub)
                                End If

                                If tmpCurParts = "TG" Then
                                    '左右の連動
                                    If pDef(44, lngLoop) = 1 Then
                                        pDef(44, lngLoop) = 2
                                    ElseIf pDef(44, lngLoop) = 2 Then
                                        pDef(44, lngLoop) = 1
                                    End If

                                    If pDef(45, lngLoop) = 1 Then
                                        pDef(45, lngLoop) = 2
                                    ElseIf pDef(45, lngLoop) = 2 Then
                                        pDef(45, lngLoop) = 1
                                    End If
                                End If
                                If strChgParts = "TX" Then
                                    Dim Start As Single
                                    Start = pDef(4, lngLoop)
                                    ' Mirroring reverses the order of a pair, so TX swaps start
                                    ' and end to keep them in their first order.
                                    pDef(4, lngLoop) = pDef(6, lngLoop)
                                    pDef(6, lngLoop) = Start
                                End If

                                If strChgParts = "RCXXX" Then
                                    Dim tMin As Integer
                                    tMin = NVL(pDef(37, lngLoop), 0)
                                    pDef(37, lngLoop) = NVL(pDef(38, lngLoop), 0)
                                    pDef(38, lngLoop) = tMin
                                    tMin = NVL(pDef(39, lngLoop), 0)
                                    pDef(39, lngLoop) = NVL(pDef(40, lngLoop), 0)
                                    pDef(40, lngLoop) = tMin
                                End If
                            Case "REV_V"

                                ' This is the same reflection across the parent's fields 3 and 5.
                                ' For a parent spanning 0 to 100, a child at 30 moves to 100 - (30
                                ' - 0) = 70.
                                pDef(3, lngLoop) = lngStartChg - (pDef(3, lngLoop) - lngStartSub)
                                pDef(5, lngLoop) = lngStartChg - (pDef(5, lngLoop) - lngStartSub)

                                If tmpCurParts = "RM" Or tmpCurParts = "MP" Then
                                    ' The even-numbered corner fields hold copies of fields 3 and
                                    ' 5, so they follow the REV_V reflection.
                                    pDef(50, lngLoop) = lngStartChg - (pDef(50, lngLoop) - lngStartSub)
                                    pDef(52, lngLoop) = lngStartChg - (pDef(52, lngLoop) - lngStartSub)
                                    pDef(54, lngLoop) = lngStartChg - (pDef(54, lngLoop) - lngStartSub)
                                    pDef(56, lngLoop) = lngStartChg - (pDef(56, lngLoop) - lngStartSub)
                                End If

                                ' As in the REV_H case, the reflected pair is swapped back into
                                ' its first order.
                                If strChgParts = "TX" Then
                                    Dim Start As Single
                                    Start = pDef(3, lngLoop)
                                    pDef(3, lngLoop) = pDef(5, lngLoop)
                                    pDef(5, lngLoop) = Start
                                End If

                                If strChgParts = "RCXXX" Then
                                    Dim tMin As Integer
                                    tMin = NVL(pDef(37, lngLoop), 0)
                                    pDef(37, lngLoop) = NVL(pDef(40, lngLoop), 0)
                                    pDef(40, lngLoop) = tMin

                                    tMin = NVL(pDef(38, lngLoop), 0)
                                    pDef(38, lngLoop) = NVL(pDef(39, lngLoop), 0)
                                    pDef(39, lngLoop) = tMin
                                End If

                        End Select
                    End If
                Next

            ' An RC part is changed only on its own row. No following rows are scanned for it.
            Case "RC"
                Select Case pMode
                    Case "REV_H"
                        ' A left-right mirror trades 37 with 38 and 39 with 40. The top-bottom
                        ' case below pairs 37 with 40 and 38 with 39. A null becomes 0.
                        intSta = NVL(pDef(37, lngCurParts), 0)
                        pDef(37, lngCurParts) = NVL(pDef(38, lngCurParts), 0)
                        pDef(38, lngCurParts) = intSta

                        intSta = NVL(pDef(39, lngCurParts), 0)
                        pDef(39, lngCurParts) = NVL(pDef(40, lngCurParts), 0)
                        pDef(40, lngCurParts) = intSta
                    Case "REV_V"
                        intEnd = NVL(pDef(37, lngCurParts), 0)
                        pDef(37, lngCurParts) = NVL(pDef(40, lngCurParts), 0)
                        pDef(40, lngCurParts) = intEnd

                        intEnd = NVL(pDef(38, lngCurParts), 0)
                        pDef(38, lngCurParts) = NVL(pDef(39, lngCurParts), 0)
                        pDef(39, lngCurParts) = intEnd
                End Select

            Case Else
                ' A WIND part has one extra point in fields 31 and 32, which getPartsDefV2 copies
                ' into corner fields 54 and 55. Only the coordinate that the mode reflects is
                ' moved, using the same parent range as above. Parts of any other category reach
                ' setDrawPoints with their fields unchanged.
                Select Case chkPartsCategory(tmpCurParts)
                    Case "WIND"
                        Select Case pMode
                            Case "REV_H"
                                '反転左右
                                pDef(32, lngCurParts) = lngEndChg - (pDef(32, lngCurParts) - lngEndSub)
                            Case "REV_V"
                                '反転上下
                                pDef(31, lngCurParts) = lngStartChg - (pDef(31, lngCurParts) - lngStartSub)
                        End Select
                End Select
        End Select

        ' setDrawPoints below runs for every part type on the parent row, with the possibly
        ' swapped mode. It runs after the linked rows have been rewritten and before the SAVE
        ' call.
        clsgdi = Nothing
        '描画部品の内容を反転させる
        setDrawPoints(pDef, lngCurParts, pMode)

        ' When bNoSaveTg is set, the mirror is applied but no undo step is recorded.
        If bNoSaveTg = True Then
            Exit Sub
        End If

        ' Any error while saving undo history is dropped, so the mirror stays applied either way.
        Try
            pObj._Owner.PrcAndo(pObj._Owner, pObj, "SAVE")
        Catch ex As Exception
        End Try
    End Sub

End Class
