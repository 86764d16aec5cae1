' Draws one room figure: its outer rectangle first, then every following definition entry that
' belongs to the same room, each drawn by a routine picked from its kind code. Entries are read
' from the two-dimensional pDef (field, entry), optionally through the pDefNo index map. The
' shared field iCount links calls: nested drawers can leave a count of entries to skip, and this
' function sets it on exit to the number of entries it handled, so a caller can skip past the
' room's contents.
Option Strict Off
Option Explicit On
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

    ' 部屋図の描画
    Public Function drawRoom(ByVal pObj As Object, _
                ByVal GDI As jp.co.act.graphics.classGDI, _
                 ByVal RegionSW As Boolean, _
                 ByVal pLoc As PointF, _
                 ByVal pZoom As Single, _
                 ByVal pDef As Object, _
                 ByVal pDefNo() As Integer, _
                 ByVal pPos As Integer) As Region

        ' Highest entry index; pDef holds fields in its first dimension and entries in its second.
        Dim CntX As Int32 = UBound(pDef, 2)
        Dim iWidth As Single
        Dim iHeight As Single

        Dim tCnt As Int32
        Dim tNo As Int32
        Dim tNo2 As Int32
        Dim tADR As String
        Dim tLADR As String
        Dim tKIND As String

        ' 外枠を書いておく
        tNo = pPos
        ' When pDefNo is given, positions are mapped to pDef columns through it; otherwise the
        ' position is the column itself.
        If Not IsNothing(pDefNo) Then
            tNo = pDefNo(pPos)
        End If

        ' Only this frame receives RegionSW; every inner draw below passes False, so the returned
        ' Region comes from drawRect alone.
        drawRoom = drawRect(GDI, RegionSW, pLoc, pZoom, pDef, tNo)

        ' 図面解像度を求める
        iWidth = Math.Abs(pDef(5, tNo) - pDef(3, tNo))
        ' Abs makes the result independent of corner order, e.g. fields 3/5 = 0/400 and 11/13 =
        ' 0/300 give gZoom = 400/300 ≈ 1.333; a zero height leaves gZoom unchanged.
        iHeight = Math.Abs(pDef(13, tNo) - pDef(11, tNo))
        If iHeight > 0 Then
            gZoom = iWidth / iHeight
        End If

        ' 部屋範囲チェック
        tADR = getDefType("R", pDef, tNo)
        ' Scanning starts at the entry right after the room and never reaches index CntX itself.
        tCnt = pPos + 1
        Do While tCnt <= CntX - 1
            ' Cleared each pass so only a count left by this pass's callee causes a skip.
            iCount = 0
            tNo2 = tCnt
            If Not IsNothing(pDefNo) Then
                tNo2 = pDefNo(tCnt)
            End If
            ' Entries with an empty field 0 are passed over without ending the scan.
            If Not IsNothing(pDef(0, tNo2)) Then
                tLADR = getDefType("L", pDef, tNo2)
                tKIND = getDefType("R", pDef, tNo2)

                ' The room's contents must follow it contiguously: the first populated entry whose
                ' field 41 differs from the room's type value ends the scan.
                If NVL(pDef(41, tNo2), "") <> tADR Then
                    Exit Do
                End If
                ' Kind codes not listed here are skipped without drawing.
                Select Case tKIND
                    Case "XY"
                        ' drawHeya receives the position tCnt together with pDefNo, while the
                        ' other drawers receive the already resolved column tNo2.
                        drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                    Case "TG"
                        drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                    Case "JS"
                        drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                    Case "MK"
                        drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                    Case "ZG"
                        ' ZG, SW and RC entries are drawn only when field 49 is empty or not
                        ' positive.
                        If NVL(pDef(49, tNo2), 0) <= 0 Then
                            drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                        End If
                    Case "SW" ' 水勢線追加
                        If NVL(pDef(49, tNo2), 0) <= 0 Then
                            drawHeya(pObj, GDI, False, pLoc, pZoom, pDef, pDefNo, tCnt)
                        End If
                    Case "RW"
                        drawHeyaRound(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "PL"
                        drawPoll(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "WL"
                        drawWallS(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "WW"
                        drawWallW(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "TX"
                        drawText(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "LI"
                        drawLine(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "RC"
                        If NVL(pDef(49, tNo2), 0) <= 0 Then
                            drawRect(GDI, False, pLoc, pZoom, pDef, tNo2)
                        End If
                    Case "SC"
                        drawScale(pObj, GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "PI"
                        drawPict(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "CI"
                        drawCircle(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "CR"
                        drawCurve(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "WD"
                        drawRound(GDI, False, pLoc, pZoom, pDef, tNo2)
                    Case "RD"
                        drawMapRD(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "RH"
                        drawMapRH(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "RS"
                        drawMapRDS(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "RZ"
                        drawMapRDZ(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "JR"
                        drawMapJR(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "DN"
                        drawMapDN(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "MN"
                        drawMapMN(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "ST"
                        drawMapST(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "TN"
                        drawMapTN(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "BR"
                        drawMapBR(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "RV"
                        drawMapRV(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "RT"
                        drawMapRT(GDI, False, pObj, pLoc, pZoom, pDef, tNo2)
                    Case "BW"
                        drawTgBW(GDI, False, pLoc, pZoom, pDef, tNo2)
                End Select
            End If
            ' E.g. a callee leaving iCount = 3 at tCnt = 12 moves the next pass to 16.
            If iCount > 0 Then
                tCnt = tCnt + iCount
            End If
            tCnt += 1
        Loop
        ' Number of entries consumed after the room, e.g. pPos = 10 with the scan stopping at tCnt
        ' = 15 gives 4.
        iCount = tCnt - 1 - pPos
    End Function

End Class
