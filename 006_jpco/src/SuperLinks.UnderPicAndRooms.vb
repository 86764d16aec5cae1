' Partial SuperLinks members that work on the open canvas's Def table, a two-dimensional Object
' array in which the second index picks a part and the first index picks a field. Field 0 holds a
' four-character type code, a two-character left part followed by a two-character right part. The
' routines switch the under-picture draw mode, fill room colour and label fields from envRoom, add
' a ㎡/坪 area label, copy texts out of rooms, and link an RC/SW/ZG part to a room number in field
' 49. Most editing routines take the canvas from chkOpenCanbus, stop unless G_CurCbus is 2, and
' end with Refresh so the changes appear. Span buttons keep their selected state in Tag, which
' getSpanBtn reads back.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Imports jp.co.act.graphics
Imports jp.co.act.common
Imports jp.co.act.common.COM_FUNC


Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' True only arms the under-picture mode by setting DrawSW and DrawParts "UP" for a later
    ''' drawing step. False removes the first part whose code ends in "UP", clears bUnderSW and
    ''' repaints; it checks columns 0 to UBound-1.
    ''' </summary>
    Public Sub setUnderPic(ByVal pObj As MainCanbus, ByVal pSW As Boolean)
        If pSW Then
            DrawSW = True
            DrawParts = "UP"
        Else
            Dim iCnt, i As Integer
            Dim pos As String

            iCnt = UBound(pObj.Def, 2)
            For i = 0 To iCnt - 1
                If IsNothing(pObj.Def(0, i)) Then
                Else
                    pos = CType(pObj.Def(0, i), String).Substring(2, 2)
                    If pos = "UP" Then
                        pObj.bUnderSW = False
                        delDef(pObj.Def, i)
                        pObj.Refresh()
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    Public Sub setDefRoomEnv(ByVal pDef As Object)
        Me.setDefRoomEnv(pDef, -1)
    End Sub
    ''' <summary>
    ''' When pPos is 0 or more, only that column is processed; the overload passes -1, which covers
    ''' columns 0 to UBound. Only XY parts with a non-empty field 44 change: field 35 gets fontRoom,
    ''' fields 25 and 58 are emptied, field 42 becomes "1" and the colour defaults to white.
    ''' </summary>
    Public Sub setDefRoomEnv(ByVal pDef As Object, ByVal pPos As Integer)
        Dim i As Integer
        Dim iCnt As Integer
        Dim iMin As Integer
        Dim bgr As String
        Dim col As Color
        Dim fcol As Integer
        Dim font, tmp As String
        Dim st As Integer
        Dim et As Integer

        iMin = 0
        iCnt = UBound(pDef, 2)

        If pPos >= 0 Then
            iMin = pPos
            iCnt = pPos
        End If

        For i = iMin To iCnt
            If IsNothing(pDef(0, i)) Then
            Else
                If getDefType("R", pDef, i) = "XY" Then
                    bgr = NVL(pDef(44, i), "")
                    If bgr.Length > 0 Then
                        pDef(42, i) = "1"
                        pDef(25, i) = ""
                        pDef(58, i) = ""
                        pDef(35, i) = fontRoom
                        fcol = &HFFFFFF
                        font = envRoom(bgr)
                        If IsNothing(font) Or font = "" Then
                        Else
                            ' The envRoom result is read as "colour:text:extra". For "255:ABC:X",
                            ' fcol is 255, field 25 is "ABC", field 58 is "X" and field 42 ends as
                            ' "2", because the extra part is set last. For "255::", field 25 stays
                            ' empty and field 42 stays "1".
                            st = font.IndexOf(":", 0)
                            et = font.IndexOf(":", st + 1)
                            fcol = font.Substring(0, st)

                            tmp = ""
                            If et - st > 1 Then
                                tmp = font.Substring(st + 1, et - (st + 1))
                                pDef(25, i) = tmp
                                pDef(42, i) = "1"
                            End If

                            If et < font.Length - 1 Then
                                pDef(58, i) = font.Substring(et + 1)
                                pDef(42, i) = "2"
                            End If
                        End If

                        ' FromWin32 takes the low byte as red, so 255 gives R=255, G=0, B=0 in
                        ' fields 19–21, and the default &HFFFFFF gives white.
                        col = System.Drawing.ColorTranslator.FromWin32(fcol)

                        pDef(19, i) = col.R
                        pDef(20, i) = col.G
                        pDef(21, i) = col.B
                    End If
                End If
            End If
        Next
    End Sub

    Public Sub addMenseki()
        Dim obj As MainCanbus
        Dim i As Integer
        Dim ary() As Object
        Dim icnt As Integer
        Dim dan As Integer
        Dim men As Double
        obj = chkOpenCanbus()

        If IsNothing(obj) Then
            Exit Sub
        End If

        'グリッド座標データ出ないと処理しません
        If obj.G_CurCbus <> 2 Then
            Exit Sub
        End If

        ReDim ary(0)
        icnt = 0

        '選択部品が一部品の時、印刷するデータは部屋です
        If obj.G_CurParts.Length <= 1 Then
            For i = 1 To UBound(obj.Def, 2) - 1
                If obj.Def(0, i) = "  XY" Then
                    ary(icnt) = i
                    icnt = icnt + 1
                    ReDim Preserve ary(icnt)
                End If
            Next
        Else
            ary = obj.G_CurParts
        End If

        men = 0
        men = getMenseki(obj, obj.Def, ary)

        ' getMenseki signals failure with zero; DrawParts is cleared so no text mode is left
        ' armed.
        If men = 0 Then
            MsgBox("選択した部品は面積を計算できません", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
            DrawParts = ""
            Exit Sub
        End If

        dan = obj.getRoomDist()

        ' For dan=910: 910²/1,000,000×2 = 1.6562, rounded to 1.66. With men=4 this gives
        ' "6.64㎡／2坪". Format "0.##" drops trailing zeros.
        TextInfo.TargetText = Format(men * Math.Round(dan ^ 2 / 1000000 * 2, 2), "0.##") & "㎡／" & Format(men / 2, "0.##") & "坪"
        TextInfo.FontName = [global].font
        TextInfo.FontSize = fontSize
        TextInfo.FontColor = fontColor
        TextInfo.FontTate = "0"
        TextInfo.FontStyle = "0"
        TextInfo.TextAlign = CType(textHpos, String)
        TextInfo.TextValign = CType(textVpos, String)
        TextInfo.TextPos = "0"
        TextInfo.TextAngle = 0
        TextInfo.DbCol = ""
        TextInfo.DbFormat = ""
        TextInfo.DbColChk = ""
        ' The label is placed in a fixed rectangle. DrawParts is "TX" only during setCanbusInfo,
        ' so the ADD creates a text part.
        X1 = 72
        Y1 = 72
        X2 = 144
        Y2 = 88
        DrawParts = "TX"
        setCanbusInfo(obj, "ADD", True)
        DrawParts = ""
        obj.Refresh()
    End Sub

    Public Sub divHeyaName()
        Dim obj As MainCanbus
        Dim i, j, k, m, icnt, icnt2, icnt3, col As Integer
        Dim str1, lStr As String
        obj = chkOpenCanbus()

        If IsNothing(obj) Then
            Exit Sub
        End If

        'グリッド座標データ出ないと処理しません
        If obj.G_CurCbus <> 2 Then
            Exit Sub
        End If
        icnt3 = getLastGno(obj.Def, 1)
        icnt2 = 1
        icnt = UBound(obj.Def, 2)
        'TXの位置から座標データをさかのぼり名称を求める
        For i = 0 To obj.G_CurParts.Length - 2
            m = obj.G_CurParts(i)
            str1 = getDefType("R", obj.Def, m)
            If str1 = "XY" Then
                ' The walk follows the rows just after a selected room whose left code is "XY" and
                ' stops at the first other row. icnt is taken before the loop, so appended copies
                ' are not scanned again.
                For j = m + 1 To icnt - 1
                    lStr = getDefType("L", obj.Def, j)
                    If lStr <> "XY" Then
                        Exit For
                    End If
                    str1 = getDefType("R", obj.Def, j)
                    If str1 = "TX" Then
                        k = UBound(obj.Def, 2)
                        ' The array grows by one column, but the copy goes into the old last
                        ' column k. This leaves the new last column empty, which matches the loops
                        ' here that stop before UBound.
                        ReDim Preserve obj.Def(60, k + 1)
                        ReDim Preserve obj.DefNo(k + 1)
                        For col = 0 To 60
                            obj.Def(col, k) = obj.Def(col, j)
                        Next
                        ' The copy becomes a standalone "  TX" part with the next group number in
                        ' field 1 and 1 in field 2. The last character of field 33 (default
                        ' "0000") is set to "0".
                        icnt3 = icnt3 + 1
                        obj.Def(0, k) = Space(2) & "TX"
                        obj.Def(1, k) = icnt3
                        obj.Def(2, k) = icnt2
                        obj.DefNo(k) = k
                        obj.Def(33, k) = CType(NVL(obj.Def(33, k), "0000"), String).Substring(0, 3) & "0"
                        ' The source row stays in place but is retyped to "XYDM", and its field 36
                        ' is emptied.
                        obj.Def(36, j) = ""
                        obj.Def(0, j) = lStr & "DM"
                    End If
                Next
            End If
        Next

        obj.Refresh()
    End Sub

    Public Sub conDrawToHeya(ByVal pSW As Boolean)
        Dim obj As MainCanbus
        Dim pHead, LB As String
        Dim iCol, iCnt, iRgn, iHeya, iGno As Integer
        Dim r1 As Region
        Dim selPos(1) As Object

        obj = chkOpenCanbus()

        If IsNothing(obj) Then
            Exit Sub
        End If

        'グリッド座標データ出ないと処理しません
        If obj.G_CurCbus <> 2 Then
            Exit Sub
        End If

        ' Only an RC, SW or ZG part in the first selection slot is handled. Its drawn area becomes
        ' the region used for the room test.
        iRgn = CInt(obj.G_CurParts(0))
        pHead = getDefType("R", obj.Def, iRgn)

        If pHead <> "RC" And pHead <> "SW" And pHead <> "ZG" Then
            Exit Sub
        End If

        selPos(0) = iRgn
        r1 = New Region(getDefAreaR(setSelectDef(obj.Def, selPos), False))

        iCol = UBound(obj.Def, 2)
        iHeya = NVL(obj.Def(49, iRgn), 0)

        If pSW = True Then
            'オブジェクト化
            For iCnt = iCol - 1 To 0 Step -1
                iGno = obj.DefNo(iCnt)
                LB = getDefType("L", obj.Def, iGno)
                pHead = getDefType("R", obj.Def, iGno)

                If LB = Space(2) AndAlso pHead = "XY" Then
                    selPos(0) = iGno
                    If r1.IsVisible(getDefAreaR(setSelectDef(obj.Def, selPos), False)) Then
                        '部屋カウントをふる
                        If NVL(obj.Def(49, iGno), 0) <> 0 Then
                            obj.Def(49, iRgn) = obj.Def(49, iGno)
                        Else
                            iHeya = getLastGno(obj.Def, 49) + 1
                            obj.Def(49, iGno) = iHeya
                            obj.Def(49, iRgn) = iHeya
                        End If
                        Exit For
                    End If
                End If
            Next
        Else
            'オブジェクト解除
            obj.Def(49, iRgn) = 0
        End If
        ' The Region holds a GDI+ resource, so it is disposed before the repaint.
        r1.Dispose()

        obj.Refresh()
    End Sub

    ''' <summary>
    ''' pId is 1-based. pId 10 lights button index 6, and so does pId 7. Lit buttons are marked with
    ''' Tag "1".
    ''' </summary>
    Public Sub setSpanBtn(ByVal btn As System.Windows.Forms.Button(), ByVal pId As Integer)
        Dim i As Integer

        For i = 0 To btn.Length - 1
            If i = pId - 1 Or (i = 6 And pId = 10) Then
                btn(i).BackColor = Color.RoyalBlue
                btn(i).ForeColor = Color.White
                btn(i).Tag = "1"
            Else
                btn(i).BackColor = Color.Silver
                btn(i).ForeColor = Color.Black
                btn(i).Tag = ""
            End If
        Next
    End Sub

    Public Function getSpanBtn(ByVal btn As System.Windows.Forms.Button()) As Integer
        Dim i As Integer

        For i = 0 To btn.Length - 1
            If btn(i).Tag = "1" Then
                ' Index 6 reports 10, so a span set with 7 reads back as 10. The result is 0 when
                ' no button is tagged.
                If i = 6 Then
                    i = 9
                End If
                Return i + 1
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' pObj is late-bound, so anything with an Items collection that supports Clear and Add works.
    ''' The entries are added in this fixed order.
    ''' </summary>
    Public Sub setGridDistList(ByVal pObj As Object)
        pObj.Items.Clear()
        pObj.Items.Add("1000")
        pObj.Items.Add("910")
        pObj.Items.Add("909")
        pObj.Items.Add("900")
    End Sub

    ''' <summary>
    ''' The pivot depends on the part type, and the angle from the pivot to pPoint is returned
    ''' scaled by gdi.RADDO. Finally releases gdi even when an error occurs.
    ''' </summary>
    Public Function getRotateAngle(ByVal pDef As Object, ByVal pPos As Integer, ByVal pPoint As PointF) As Single
        Dim ret As Single
        Dim head As String
        Dim gdi As New classGDI
        Dim ix, iy As Single

        ret = 0
        Try
            head = getDefType("R", pDef, pPos)

            If head = "TG" Then
                '文字列の場合、文字の基点が回転の起点になる
                ix = pDef(3, pPos)
                iy = pDef(4, pPos)
            ElseIf head = "TN" OrElse head = "ST" OrElse head = "BR" Then
                '数量位置にて回転
                ix = pDef(3, pPos)
                iy = pDef(4, pPos)
                ' For TN, ST and BR, the angle of the part's own line is passed as the last
                ' argument of the final GetAngle call.
                ret = gdi.GetAngle(pDef(3, pPos), pDef(4, pPos), pDef(5, pPos), pDef(6, pPos), 0)
            Else
                '座標の中心が回転の起点になる
                ix = pDef(3, pPos) + ((pDef(5, pPos) - pDef(3, pPos)) / 2)
                iy = pDef(4, pPos) + ((pDef(6, pPos) - pDef(4, pPos)) / 2)
            End If
            ret = gdi.GetAngle(ix, iy, pPoint.X, pPoint.Y, ret)

            Return CType(ret * gdi.RADDO, Single)
        Finally
            gdi = Nothing
        End Try
    End Function
End Class
