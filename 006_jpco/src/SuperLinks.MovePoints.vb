' Moves one column of the two-dimensional pDef table by an offset snapped to the grid, then
' adjusts it by the type that getDefType returns. RM and MP columns are shrunk to fit inside the
' canvas and handed to delDef when both sides end under 72. Group types drag the following columns
' of the same type along. WIND category parts also shift rows 31 and 32. The result is the number
' of trailing columns passed over, -1 after a deletion, or 0 otherwise.
Option Strict Off
Option Explicit On 
Imports jp.co.common
Imports jp.co.act.common
Imports jp.co.act.classMaterial
Imports jp.co.act.classStock
Imports jp.co.act.classBusiness
Imports jp.co.act.classGDI
Imports jp.co.act.classMentSys
Imports jp.co.act.classSystem
Imports jp.co.act.classAct
Imports jp.co.act.classUser
Imports System.Reflection.Assembly
Imports VB = Microsoft.VisualBasic

Partial Public Class SuperLinks
	Inherits comMDIForm
    Public Function setMovePoints(ByVal pObj As MainCanbus, ByVal pDef As Object, ByVal pPos As Integer, ByVal pLoc As System.Drawing.PointF) As Integer

        Dim I As Integer
        Dim iAngle As Single
        Dim iX As Single

        Dim strAtype As String

        Dim GridX As Single, GridY As Single
        Dim PartsW As Single, PartsH As Single, cBaiX As Single, cBaiY As Single

        ' A column whose row 15 is 1 is not moved at all and reports 0.
        If NVL(pDef(15, pPos), 0) = 1 Then
            Return 0
        End If

        iAngle = pDef(5, pPos) - pDef(3, pPos)
        iX = pDef(6, pPos) - pDef(4, pPos)
        GridX = OnGridPos(pObj._Owner.mnuOnGrid.Checked, pObj.PaperInfo, pDef(50, pPos) + pLoc.X, 1)
        GridY = OnGridPos(pObj._Owner.mnuOnGrid.Checked, pObj.PaperInfo, pDef(51, pPos) + pLoc.Y, 1)
        ' pLoc is rewritten so the anchor in rows 50 and 51 lands exactly on the snapped point,
        ' and every later shift uses this corrected offset.
        pLoc.X = GridX - pDef(50, pPos)
        pLoc.Y = GridY - pDef(51, pPos)

        ' Both corners get the same offset, so the size does not change here.
        pDef(3, pPos) = pDef(3, pPos) + pLoc.X
        pDef(4, pPos) = pDef(4, pPos) + pLoc.Y
        pDef(5, pPos) = pDef(5, pPos) + pLoc.X
        pDef(6, pPos) = pDef(6, pPos) + pLoc.Y

        ''大小変更先頭座標補正
        strAtype = getDefType("R", pDef, pPos) ''20060308

        Select Case strAtype
            Case "RM", "MP" ''移動

                ' Rows 26 and 27 hold the scale factor, reset to 1 before it is recomputed.
                pDef(26, pPos) = 1
                pDef(27, pPos) = 1

                PartsW = Math.Abs(pDef(5, pPos) - pDef(3, pPos))
                PartsH = Math.Abs(pDef(6, pPos) - pDef(4, pPos))
                cBaiX = Math.Abs(pObj.getCanbusWidth() - pDef(3, pPos))
                cBaiY = Math.Abs(pObj.getCanbusHeight() - pDef(4, pPos))

                Dim cBai As Single
                Dim MAXcBai As Single = 1
                ' The smaller of the two ratios scales both sides evenly. For example, width 200
                ' with 100 free gives 0.5, and height 100 with 400 free gives 1, so 0.5 is used
                ' and the part becomes 100 by 50.
                If (PartsH > cBaiY) Then
                    MAXcBai = cBaiY / PartsH
                End If
                If (PartsW > cBaiX) Then
                    cBai = cBaiX / PartsW
                Else
                    cBai = 1
                End If
                If cBai < MAXcBai Then
                    pDef(5, pPos) = pDef(3, pPos) + (PartsW * cBai)
                    pDef(6, pPos) = pDef(4, pPos) + (PartsH * cBai)
                    pDef(26, pPos) = cBai
                    pDef(27, pPos) = cBai
                Else
                    pDef(5, pPos) = pDef(3, pPos) + (PartsW * MAXcBai)
                    pDef(6, pPos) = pDef(4, pPos) + (PartsH * MAXcBai)
                    pDef(26, pPos) = MAXcBai
                    pDef(27, pPos) = MAXcBai
                End If


                ' This is tested on the already shrunk size, so a part pushed near the canvas edge
                ' can fall under the limit.
                If Math.Abs(pDef(5, pPos) - pDef(3, pPos)) < 72 And Math.Abs(pDef(6, pPos) - pDef(4, pPos)) < 72 Then
                    '移動先と移動元が両方２インチ未満（こうなるパターンは非常にレア）

                    Call delDef(pDef, pPos) 'レイヤーごとのオブジェクト数を減らす

                    Return -1
                End If

            Case "XY", "TG", "JS", "MK", "ZG", "SW", "RS", "RZ" ''が原点、点対称ミラー

                Dim v As String

                ' Scanning stops at the first filled column whose type differs from this one.
                ' Empty columns are skipped but still counted in the result.
                For I = pPos + 1 To UBound(pDef, 2) - 1
                    If Not IsNothing(pDef(0, I)) Then

                        v = getDefType("L", pDef, I)

                        ' A ZG group keeps going through HD columns even when their type differs.
                        If strAtype = "ZG" And getDefType("R", pDef, I) = "HD" Then
                            '流し加工に付いているケース
                            '⇒　上でも、下でも、どちらでもいいです。　20030731
                        Else
                            If v <> strAtype Then
                                Exit For
                            End If
                        End If

                        pDef(3, I) = pDef(3, I) + pLoc.X
                        pDef(4, I) = pDef(4, I) + pLoc.Y
                        pDef(5, I) = pDef(5, I) + pLoc.X
                        pDef(6, I) = pDef(6, I) + pLoc.Y

                        '開始, 終点ポイントの移動
                        If chkPartsCategory(getDefType("R", pDef, I)) = "WIND" Then
                            pDef(31, I) = pDef(31, I) + pLoc.X
                            pDef(32, I) = pDef(32, I) + pLoc.Y
                        End If

                    End If
                Next

                setMovePoints = I - (pPos + 1)

            Case Else
                '開始, 終点ポイントの移動
                If chkPartsCategory(strAtype) = "WIND" Then
                    pDef(31, pPos) = pDef(31, pPos) + pLoc.X
                    pDef(32, pPos) = pDef(32, pPos) + pLoc.Y
                End If

                setMovePoints = 0

        End Select

    End Function

End Class
