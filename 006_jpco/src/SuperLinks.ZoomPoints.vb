' Recomputes a part's start and end coordinates after a zoom or resize drag, then applies the
' resulting scale factors to the part and to the rows that follow it. pDef is a two-dimensional
' array addressed as (field, row): fields 3–6 hold the start and end points, 16 the rotation, and
' pMode decides which fields take the dragged points pLoc1 and pLoc2. The old and new extents give
' a horizontal ratio Fin and a vertical ratio Fin2. The part's R type then decides where they go:
' into the part's own scale fields, or, for the X–Y family, into each following row until one with
' a different L type. The return value is the number of following rows walked, or -1 when the part
' was deleted.
Option Strict Off
Option Explicit On
Imports jp.co.act.common

Partial Public Class SuperLinks
    Inherits comMDIForm

    '========================================================
    '   単位：  機能：   実寸倍率の再計算
    '   処理:   拡大・縮小後の座標を部品定義に反映する
    '   引数：  [pMode]     処理モード
    '           [pDef]      部品定義
    '           [pPos]      入力行
    '           [pLoc1,2]   始点、終点座標
    '   戻り:   同調した後続行数（-1: 部品削除）
    '========================================================
    Public Function setZoomPoints(ByVal pMode As String, _
                                ByVal pDef As Object, _
                                ByVal pPos As Integer, _
                                ByVal pLoc1 As System.Drawing.PointF, _
                                ByVal pLoc2 As System.Drawing.PointF) As Integer
        ' cpVal refers to the same array as pDef and is read only for the status check below.
        Dim cpVal As Object = pDef
        Dim vObj As Object
        Dim mdBCP As Single
        Dim mdBCL As Single
        Dim gdi As jp.co.act.graphics.classGDI
        Dim can As MainCanbus
        Dim pAreas() As PointF
        Dim r As Single
        Dim X As Single
        Dim mine As Single
        Dim oldVals() As Object
        Dim rc As RectangleF
        Dim x1 As Single
        Dim y1 As Single
        Dim loc1 As PointF
        Dim loc2 As PointF
        Dim loc3 As PointF
        Dim loc4 As PointF
        Dim edge() As PointF
        Dim m5 As Single
        Dim MS_X As Single
        Dim MS_Y As Single
        Dim m6 As Single
        Dim wScale As Single
        Dim wScaleTrans As Single
        Dim Fin As Single
        Dim Fin2 As Single
        Dim def As Single
        Dim hei As Single
        Dim strTypeR As String
        Dim w2 As Single
        Dim w1 As Single
        Dim sType As String
        Dim sType2 As String
        Dim Angle As Single
        Dim lenOld As Single
        Dim lenNew As Single
        Dim curCanbus As MainCanbus
        Dim def2 As Single
        Dim val As Single
        Dim val2 As Single
        Dim canbus As MainCanbus
        Dim mod1 As Integer


        '対象部品のステータスが非表示又はテキスト以外の場合、終了
        If COM_FUNC.NVL(cpVal(15, pPos), 0) = 1 Then
            Return 0
        End If

        '=時点計算=Temp point calc
        'gdiオブジェクト
        gdi = New jp.co.act.graphics.classGDI

        '=対象部品取得=Caught the targetedparts def
        oldVals = New Object() {pPos}
        ' The selected definition feeds getDefArea. If setSelectDef finds nothing, the function
        ' returns 0 before any field is written.
        vObj = setSelectDef(pDef, oldVals)
        If IsNothing(vObj) Then Return 0

        ' The R type chosen here decides which scaling branch runs after the coordinates are
        ' updated.
        strTypeR = getDefType("R", pDef, pPos)
        '=倍率算出=Caculated zoom
        can = chkOpenCanbus()

        ' pAreas is the part's area before this call changes anything. The corner modes pair
        ' pAreas(0) with pLoc1 and pAreas(1) with pLoc2.
        pAreas = getDefArea(vObj, False, can.getCanbusWidth, can.getCanbusHeight)

        ' Snapshot of the old start and end, taken before the Select below overwrites fields 3–6.
        ' Every ratio and every row remapping later measures from these values.
        mdBCP = pDef(3, pPos)
        mdBCL = pDef(4, pPos)
        m5 = pDef(5, pPos)
        m6 = pDef(6, pPos)
        Angle = COM_FUNC.NVL(pDef(16, pPos), 0)

        ' r and X are the shift offsets for rotated parts. They must start at zero because the
        ' bracket step adds them before the rotation step has computed them.
        r = 0
        X = 0

        Select Case pMode

                              'set cam-point directory
            Case "ZOOM_WD"
                ' ZOOM_WD writes only fields 31/32, yet Fin and Fin2 below are still computed from
                ' the pLoc1 and pLoc2 passed in.
                pDef(31, pPos) = pLoc2.X
                pDef(32, pPos) = pLoc2.Y

            Case "ZOOM_S"
                pDef(3, pPos) = pLoc1.X
                pDef(4, pPos) = pLoc1.Y
            Case "ZOOM_E"
                pDef(5, pPos) = pLoc2.X
                pDef(6, pPos) = pLoc2.Y

            ' For a corner handle, the dragged corner's fields take pLoc1 or pLoc2 directly. The
            ' opposite fields move by the distance between the dragged point and the matching
            ' pAreas corner. At 90 or 270 degrees the X and Y deltas trade places, and some signs
            ' flip, because the part's axes are turned a quarter.
            Case "ZOOM_SW", "ZOOM_SE", "ZOOM_NW", "ZOOM_NE"
                Select Case pMode
                    Case "ZOOM_SW"
                        pDef(5, pPos) = pLoc2.X
                        pDef(4, pPos) = pLoc1.Y
                        ' mine is the absolute remainder, so -90 also gives 90. The test is exact,
                        ' so an angle such as 89.5 takes the unrotated branch.
                        mine = Math.Abs(Angle Mod 360)
                        If mine = 90 Or mine = 270 Then
                            pDef(3, pPos) = pDef(3, pPos) _
                                                                        - (pLoc2.Y - pAreas(1).Y)
                            pDef(6, pPos) = pDef(6, pPos) _
                                                                        - (pLoc1.X - pAreas(0).X)
                        Else
                            ' Example: pLoc1.X = 50 and pAreas(0).X = 40 move field 3 from 100 to
                            ' 110.
                            pDef(3, pPos) = pDef(3, pPos) _
                                                                        + (pLoc1.X - pAreas(0).X)
                            pDef(6, pPos) = pDef(6, pPos) _
                                                                        + (pLoc2.Y - pAreas(1).Y)
                        End If

                    Case "ZOOM_SE"
                        pDef(3, pPos) = pLoc1.X
                        pDef(4, pPos) = pLoc1.Y
                        mine = Math.Abs(Angle Mod 360)
                        If mine = 90 Or mine = 270 Then
                            pDef(5, pPos) = pDef(5, pPos) _
                                                                        + (pLoc2.Y - pAreas(1).Y)
                            pDef(6, pPos) = pDef(6, pPos) _
                                                                        + (pLoc2.X - pAreas(1).X)
                        Else
                            pDef(5, pPos) = pDef(5, pPos) _
                                                                        + (pLoc2.X - pAreas(1).X)
                            pDef(6, pPos) = pDef(6, pPos) _
                                                                        + (pLoc2.Y - pAreas(1).Y)
                        End If

                    Case "ZOOM_NW"
                        pDef(5, pPos) = pLoc2.X
                        pDef(6, pPos) = pLoc2.Y
                        mine = Math.Abs(Angle Mod 360)
                        If mine = 90 Or mine = 270 Then
                            pDef(3, pPos) = pDef(3, pPos) _
                                                                        + (pLoc1.Y - pAreas(0).Y)
                            pDef(4, pPos) = pDef(4, pPos) _
                                                                        + (pLoc1.X - pAreas(0).X)
                        Else
                            pDef(3, pPos) = pDef(3, pPos) _
                                                                        + (pLoc1.X - pAreas(0).X)
                            pDef(4, pPos) = pDef(4, pPos) _
                                                                        + (pLoc1.Y - pAreas(0).Y)
                        End If

                    Case "ZOOM_NE"
                        pDef(3, pPos) = pLoc1.X
                        pDef(6, pPos) = pLoc2.Y
                        mine = Math.Abs(Angle Mod 360)
                        If mine = 90 Or mine = 270 Then
                            pDef(5, pPos) = pDef(5, pPos) _
                                                                        - (pLoc1.Y - pAreas(0).Y)
                            pDef(4, pPos) = pDef(4, pPos) _
                                                                        - (pLoc2.X - pAreas(1).X)
                        Else
                            pDef(5, pPos) = pDef(5, pPos) _
                                                                        + (pLoc2.X - pAreas(1).X)
                            pDef(4, pPos) = pDef(4, pPos) _
                                                                             + (pLoc1.Y - pAreas(0).Y)
                        End If

                End Select
                'braket
                rc = COM_FUNC.swapRect(pDef(3, pPos), pDef(4, pPos), pDef(5, pPos), pDef(6, pPos))
                ' Fields 3–6 are rebuilt from the swapRect result as X..X+Width and Y..Y+Height. r
                ' and X are still zero here.
                pDef(3, pPos) = rc.X + r
                pDef(4, pPos) = rc.Y + X
                pDef(5, pPos) = rc.X + rc.Width + r
                pDef(6, pPos) = rc.Y + rc.Height + X
                ' pLoc1 and pLoc2 are ByVal copies. Updating them lets the rotation step and the
                ' extent ratios use the rebuilt box without changing the caller's points.
                pLoc1.X = pDef(3, pPos)
                pLoc1.Y = pDef(4, pPos)
                pLoc2.X = pDef(5, pPos)
                pLoc2.Y = pDef(6, pPos)

                '=他座標変換
                If Angle Mod 360 <> 0 Then

                    ' Only a rotation that is not a multiple of 360 reaches here. Angle is
                    ' converted with gdi.Rad before GetRotatePoint uses it.
                    Angle = Angle * gdi.Rad

                    'Selected point MidPoint
                    x1 = pLoc1.X + (pLoc2.X - pLoc1.X) / 2
                    y1 = pLoc1.Y + (pLoc2.Y - pLoc1.Y) / 2


                    'Get Rotate point
                    loc1 = gdi.GetRotatePoint(x1, y1, pLoc1.X, pLoc1.Y, Angle)
                    loc2 = gdi.GetRotatePoint(x1, y1, pLoc2.X, pLoc2.Y, Angle)
                    loc3 = gdi.GetRotatePoint(x1, y1, pLoc1.X, pLoc2.Y, Angle)
                    loc4 = gdi.GetRotatePoint(x1, y1, pLoc2.X, pLoc1.Y, Angle)
                    edge = New System.Drawing.PointF() {loc1, loc2, loc3, loc4}
                    edge = getEdgeRect(edge)

                    ' Each mode takes the offset that returns one corner of the rotated box to the
                    ' original area, on the side away from the drag. Example for ZOOM_SW:
                    ' pAreas(1).X = 300 and edge(1).X = 290 give r = 10, so the whole part shifts
                    ' right by 10.
                    Select Case pMode
                        Case "ZOOM_SW"
                            r = pAreas(1).X - edge(1).X
                            X = pAreas(0).Y - edge(0).Y
                        Case "ZOOM_SE"
                            r = pAreas(0).X - edge(0).X
                            X = pAreas(0).Y - edge(0).Y
                        Case "ZOOM_NW"
                            r = pAreas(1).X - edge(1).X
                            X = pAreas(1).Y - edge(1).Y
                        Case "ZOOM_NE"
                            r = pAreas(0).X - edge(0).X
                            X = pAreas(1).Y - edge(1).Y
                    End Select
                End If

                ' The same shift goes to the point copies and to fields 3–6. It is zero when the
                ' part is unrotated.
                pLoc1.X = pLoc1.X + r
                pLoc1.Y = pLoc1.Y + X
                pLoc2.X = pLoc2.X + r
                pLoc2.Y = pLoc2.Y + X

                pDef(3, pPos) = pDef(3, pPos) + r
                pDef(4, pPos) = pDef(4, pPos) + X
                pDef(5, pPos) = pDef(5, pPos) + r
                pDef(6, pPos) = pDef(6, pPos) + X

                ' For the WIND category, fields 31/32 get the same shift, so that extra point
                ' moves with the body.
                Select Case [global].chkPartsCategory(strTypeR)
                    Case "WIND"
                        pDef(31, pPos) = pDef(31, pPos) + r
                        pDef(32, pPos) = pDef(32, pPos) + X
                End Select

            Case Else

                ' Any other mode, "ADD" included, stores both dragged points as they are, with no
                ' normalisation or rotation handling.
                pDef(3, pPos) = pLoc1.X
                pDef(4, pPos) = pLoc1.Y
                pDef(5, pPos) = pLoc2.X
                pDef(6, pPos) = pLoc2.Y
        End Select

        '始点、始点の差分計算
        MS_X = System.Math.Abs(m5 - mdBCP)
        MS_Y = System.Math.Abs(m6 - mdBCL)

        '倍率の差分計算
        wScale = Math.Abs(pLoc2.X - pLoc1.X)
        wScaleTrans = Math.Abs(pLoc2.Y - pLoc1.Y)

        '倍率変数の初期化
        Fin = 1
        Fin2 = 1

        If MS_X > 0 Then
            Fin = wScale / MS_X
        End If
        If MS_Y > 0 Then
            Fin2 = wScaleTrans / MS_Y
        End If

        Select Case strTypeR
            Case "RM", "MP"
                        ' RM and MP scale uniformly. The end Y is rebuilt from the old height
                        ' times Fin, and Fin2 is not used. Example: start Y 20, old height 50, Fin
                        ' 2 gives end Y 120.
                        pDef(26, pPos) = Fin
                        pDef(27, pPos) = Fin
                        pDef(6, pPos) = pDef(4, pPos) + (Fin * System.Math.Abs(m6 - mdBCL))

                        ' MS_Y is reused here as the new height, measured from the start Y held in
                        ' can.Def.
                        MS_Y = System.Math.Abs(pDef(6, pPos) - can.Def(4, pPos))
                        def = 1
                        ' If the end Y passes the canvas height, it is pulled back to the height
                        ' minus 8. def becomes the shrink ratio, and the end X in can.Def is
                        ' reduced by it. Example: MS_Y 200 and clamped height 150 give def = 0.75.
                        ' def stays 1 when the clamped height is zero or not smaller.
                        If can.getCanbusHeight < pDef(6, pPos) Then
                            pDef(6, pPos) = can.getCanbusHeight - 8
                            val = System.Math.Abs(pDef(6, pPos) - can.Def(4, pPos))
                            If val < MS_Y Then
                                If val > 0 Then
                                    def = val / MS_Y
                                End If
                                can.Def(5, pPos) = can.Def(3, pPos) + (Fin * def * MS_X)
                            End If

                        End If

                        ' In ADD mode, a part under 72 on both axes is deleted and -1 is returned.
                        ' The caller must treat the row as gone.
                        If pMode = "ADD" Then
                            If System.Math.Abs(pDef(5, pPos) - pDef(3, pPos)) < 72 And _
                               System.Math.Abs(pDef(6, pPos) - pDef(4, pPos)) < 72 Then

                                Call delDef(pDef, pPos)
                                Return -1
                            End If
                        End If

                        ' The stored scale includes any canvas-height shrink, so it can be less
                        ' than the drag ratio.
                        pDef(26, pPos) = Fin * def
                        pDef(27, pPos) = Fin * def

            Case "XY", "TG", "JS", "MK", "ZG", "SW", "RS", "RZ"
                '=Ｘ－Ｙ
                w1 = 0
                w2 = 0
                ' A null field 33 gives -1 and a zero gives 8. hei only sets the TG band limits w1
                ' and w2.
                hei = COM_FUNC.NVL(pDef(33, pPos), -1)
                If hei = 0 Then hei = 8
                Select Case strTypeR
                    Case "TG"
                        'Ｘの座標計算
                        lenOld = gdi.GetLineLen(mdBCP, mdBCL, m5, m6)
                        lenNew = gdi.GetLineLen(pLoc1, pLoc2)
                        If lenOld <> 0 Then
                            Fin = lenNew / lenOld
                            '基本スケールタイプ(固定_実寸or流動)
                            If COM_FUNC.NVL(pDef(28, pPos), "0") = "1" Then

                                Fin2 = Fin

                            End If
                        End If
                        ' The line is stored horizontally from the start with length lenNew. Its
                        ' direction is moved into field 16 through GetAngle and gdi.RADDO.
                        pDef(5, pPos) = pDef(3, pPos) + lenNew
                        pDef(6, pPos) = pDef(4, pPos)
                        '角度を設定
                        pDef(16, pPos) = gdi.GetAngle(pLoc1, pLoc2, 0) * gdi.RADDO
                        '固定_実寸スケールに対するX,Zのy座標値
                        w1 = pDef(4, pPos) - (hei / 2)
                        w2 = pDef(4, pPos) + (hei / 2)

                    Case "MK"
                        '=マーク
                        curCanbus = chkOpenCanbus()
                        If Not IsNothing(curCanbus) Then
                            If curCanbus.G_CurCbus <> 4 Then '補正をかける:オリジナル
                                Fin2 = Fin
                            End If
                        End If

                        pDef(6, pPos) = pDef(4, pPos) + (Fin2 * System.Math.Abs(m6 - mdBCL))
                End Select

                '隣接部品との座標同調処理
                mod1 = UBound(pDef, 2)
                Dim j As Integer

                For j = pPos + 1 To mod1 - 1

                    ' A row whose L type is Nothing is skipped but does not stop the scan. Under
                    ' ZG, a row with R type HD is kept. Any other L type that differs from
                    ' strTypeR ends the walk.
                    sType = getDefType("L", pDef, j)
                    sType2 = getDefType("R", pDef, j)

                    If IsNothing(sType) = False Then
                        If strTypeR = "ZG" And sType2 = "HD" Then
                        ElseIf sType <> strTypeR Then
                            Exit For
                        End If

                        '値が配置されていた場合
                        '開始点合わせる
                        If strTypeR = "TG" Then
                            ' Each coordinate is remapped relative to the old start: new = new
                            ' start + (old − old start) × ratio. Example: old start X 10, row X
                            ' 60, new start X 10, Fin 2 gives 110.
                            pDef(3, j) = pLoc1.X + (pDef(3, j) - mdBCP) * Fin
                            pDef(5, j) = pLoc1.X + (pDef(5, j) - mdBCP) * Fin

                            ' A selector of 1 or 2 in field 44 pins the start Y to w1 or w2. Field
                            ' 45 does the same for the end Y. Any other value scales by Fin2.
                            Select Case pDef(44, j)
                                Case 1
                                    pDef(4, j) = w1
                                Case 2
                                    pDef(4, j) = w2
                                Case Else
                                    pDef(4, j) = pLoc1.Y + (pDef(4, j) - mdBCL) * Fin2
                            End Select

                            Select Case pDef(45, j)
                                Case 1
                                    pDef(6, j) = w1
                                Case 2
                                    pDef(6, j) = w2
                                Case Else
                                    pDef(6, j) = pLoc1.Y + (pDef(6, j) - mdBCL) * Fin2
                            End Select
                        Else
                            pDef(3, j) = pLoc1.X + (pDef(3, j) - mdBCP) * Fin
                            pDef(4, j) = pLoc1.Y + (pDef(4, j) - mdBCL) * Fin2
                            pDef(5, j) = pLoc1.X + (pDef(5, j) - mdBCP) * Fin
                            pDef(6, j) = pLoc1.Y + (pDef(6, j) - mdBCL) * Fin2
                            ' RW and WD rows carry a third point in fields 31/32, remapped with
                            ' the same formula.
                            If getDefType("R", pDef, j) = "RW" Or _
                                getDefType("R", pDef, j) = "WD" Then

                                '計算値記入より、開始点より書く
                                pDef(31, j) = pLoc1.X + (pDef(31, j) - mdBCP) * Fin
                                pDef(32, j) = pLoc1.Y + (pDef(32, j) - mdBCL) * Fin2
                            End If
                        End If

                        ' An RC child scales fields 37–40 by Fin only, even when Fin2 differs.
                        Select Case sType2
                            Case "RC"
                                ''=　径カム，渦巻きカム
                                pDef(38, j) = COM_FUNC.NVL(pDef(38, j), 0) * Fin
                                pDef(37, j) = COM_FUNC.NVL(pDef(37, j), 0) * Fin
                                pDef(39, j) = COM_FUNC.NVL(pDef(39, j), 0) * Fin
                                pDef(40, j) = COM_FUNC.NVL(pDef(40, j), 0) * Fin
                            Case "TX"
                                '=Ｘ先
                                '座標位置,基本スケールが実寸の場合
                                If strTypeR = "XY" And Not (CStr(COM_FUNC.NVL(pDef(33, j), "0000")).Substring(3, 1) = "1") Then
                                    Continue For
                                End If
                                pDef(34, j) = pDef(34, j) * Fin
                        End Select
                    End If
                Next

                ' After a full run, j equals mod1. After Exit For, j is the row that stopped the
                ' walk. Either way, j − (pPos + 1) is the number of rows passed. SW copies its own
                ' box onto the next row when that count is at most one.
                If strTypeR = "SW" And j - (pPos + 1) <= 1 Then

                    '次の枠を同じ位置に移動する
                    pDef(3, pPos + 1) = pDef(3, pPos)
                    pDef(4, pPos + 1) = pDef(4, pPos)
                    pDef(5, pPos + 1) = pDef(5, pPos)
                    pDef(6, pPos + 1) = pDef(6, pPos)
                End If

                ' Example: pPos 3 with the walk stopped at j 6 returns 2.
                Return j - (pPos + 1)

            Case "RC"
                '=　径カム，渦巻きカム
                pDef(38, pPos) = COM_FUNC.NVL(pDef(38, pPos), 0) * Fin
                pDef(37, pPos) = COM_FUNC.NVL(pDef(37, pPos), 0) * Fin
                pDef(39, pPos) = COM_FUNC.NVL(pDef(39, pPos), 0) * Fin
                pDef(40, pPos) = COM_FUNC.NVL(pDef(40, pPos), 0) * Fin
                Return 0

            Case "PI"
                ' PI uses the RM-style uniform height and canvas clamp, but stores no scale fields
                ' and has no ADD deletion. It leaves the Select and returns the Integer default of
                ' 0.
                Fin2 = Fin

                pDef(6, pPos) = pDef(4, pPos) + _
                                            (Fin2 * System.Math.Abs(m6 - mdBCL))

                MS_Y = System.Math.Abs(pDef(6, pPos) - can.Def(4, pPos))
                If can.getCanbusHeight < pDef(6, pPos) Then
                    pDef(6, pPos) = can.getCanbusHeight - 8
                    val2 = System.Math.Abs(pDef(6, pPos) - can.Def(4, pPos))
                    def2 = 1
                    If val2 < MS_Y Then
                        If val2 > 0 Then
                            def2 = val2 / MS_Y
                        End If
                        can.Def(5, pPos) = can.Def(3, pPos) + (Fin2 * def2 * MS_X)
                    End If
                End If
            ' With no canvas, or with bKeepRatio off, the end Y keeps the value from the mode
            ' handling. The function then returns 0.
            Case "UP"
                '埋込みサイズ変更すると対象部品も変更する
                canbus = chkOpenCanbus()   '基本スケールをキャンバスより読取る
                If IsNothing(canbus) = False Then
                    If [global].bKeepRatio Then 'Chk ratio

                        Fin2 = Fin


                        pDef(6, pPos) = pDef(4, pPos) + _
                                                        (Fin2 * System.Math.Abs(m6 - mdBCL))
                    End If
                End If
            ' Other types keep the coordinates already written, get no scale update, and return 0.
            Case Else
                Return 0
        End Select

    End Function

End Class
