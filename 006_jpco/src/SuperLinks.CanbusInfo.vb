' Turns the rectangle last dragged on a canvas (the screen corners held in [global].X1..Y2) into
' records of the canvas's part table pObj.Def, or adjusts existing records, depending on pMode.
' Def is a two-dimensional Object array: each record is one index of the second dimension, with 61
' fields in the first. Field 0 holds a four-character type whose left and right halves getDefType
' reads, fields 3–6 hold the X1, Y1, X2, Y2 drawing coordinates, and field 1 ties the records of
' one shape together; DefNo is grown in step with Def. "ADD" either loads a stored part file and
' moves or scales it into place, or builds a new shape from DrawParts, while "MOVE" and the ZOOM
' modes act on the records listed in G_CurParts. After any change of geometry, setDrawPoints runs
' per record, with setRoomInfo, setRoomM2, setFrontTgJs or setFrontSt following for rooms, walls
' and posts, and the function returns an empty string on success or a message for the user when a
' placement fails.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports jp.co.common
Imports jp.co.canbas
Imports system.drawing
Imports system.io
Imports jp.co.act.graphics
Imports system.Windows.forms
Imports System.Globalization
Imports System.Data.OleDb
Imports System.Management
Imports classAct.classAct
Imports jp.co.common.CAD_FUNC
Imports jp.co.act.common.COM_FUNC
Imports jp.co.common.CLASS_FUNC
Imports jp.co.canbas.CANBUS_FUNC
Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' pObj is the target canvas, pMode selects the action and bGridOn decides whether OnGridPos
    ''' snaps coordinates to the paper grid. Besides its arguments it reads shared state such as
    ''' DrawParts, sVer, TGNo, bInpRenzoku and the [global] settings, and it writes into pObj.Def,
    ''' pObj.DefNo and pObj.G_CurParts and, on the move path of ADD, back into [global].X1..Y2.
    ''' </summary>
    Function setCanbusInfo(ByVal pObj As MainCanbus, ByVal pMode As String, ByVal bGridOn As Boolean) As String

        ' The four screen corners are converted to drawing coordinates once, before any mode runs;
        ' the ZOOM modes use these unsnapped values, while ADD and MOVE use the grid-snapped
        ' copies made below.
        Dim DefX1 As Single = getDefFromScrPos_X(pObj, pObj.Zoom, [global].X1)
        Dim DefX2 As Single
        Dim DefY1 As Single = getDefFromScrPos_Y(pObj, pObj.Zoom, [global].Y1)
        DefX2 = getDefFromScrPos_X(pObj, pObj.Zoom, [global].X2)
        Dim DefY2 As Single = getDefFromScrPos_Y(pObj, pObj.Zoom, [global].Y2)
        Dim i As Integer
        Dim j As Integer
        Dim s As String
        Dim sLeft As String
        Dim P1 As PointF
        Dim P2 As PointF
        Dim OnGridX1 As Single
        Dim OnGridY1 As Single
        Dim OnGridX2 As Single
        Dim OnGridY2 As Single
        Dim iEndNo As Integer
        Dim DefNo As Object
        Dim iNo As Integer
        Dim l As Integer
        Dim TxNo As Integer
        Dim XH() As Single
        Dim MinNo As Integer
        Dim MinNo_X As Integer
        Dim MinNo_Y As Integer
        Dim MaxNo_X As Integer
        Dim MaxNo_Y As Integer
        Dim iDistX As Single
        Dim iDistY As Single
        Dim iDistX1 As Single
        Dim iDistY1 As Single
        Dim ScrX As Single
        Dim ScrY As Single
        Dim CurX As Single
        Dim CurY As Single

        Dim PartsImage As Image
        Dim pic As PictureBox
        Dim ImagePath As String
        Dim pW As Single
        Dim pH As Single
        Dim Image As Image
        Dim iFlg() As Integer
        Dim objG As classGDI
        Dim ptBa As PointF
        Dim bFlg As Boolean
        Dim bFlg2 As Boolean
        Dim pT As String

        Dim ScaleKakudai As Integer
        ' Distance factor used only by the scale-line length computation; when the canvas reports
        ' 0, the ini default is used instead of multiplying the length by zero.
        ScaleKakudai = pObj.getRoomDist()
        If ScaleKakudai = 0 Then
            ScaleKakudai = [global].iniRoomDist
        End If

        ' Snapped corners: ADD places new records at these, and MOVE uses their difference as the
        ' shift.
        OnGridX1 = OnGridPos(bGridOn, pObj.PaperInfo, DefX1, 1)
        OnGridY1 = OnGridPos(bGridOn, pObj.PaperInfo, DefY1, 1)
        OnGridX2 = OnGridPos(bGridOn, pObj.PaperInfo, DefX2, 1)
        OnGridY2 = OnGridPos(bGridOn, pObj.PaperInfo, DefY2, 1)

        Select Case pMode

            Case "ADD"
                ' The last index of the record dimension is the insertion slot: each insertion
                ' below writes there and then extends Def and DefNo by one, so an empty record is
                ' kept at the end, which is why later loops check IsNothing or stop at UBound - 1.
                iEndNo = UBound(pObj.Def, 2)
                'パーツの始めのポイント（座標）をセット
                'パーツの取得
                Select Case DrawParts
                    ' Stored part kinds: their records come from the file named in
                    ' [global].sFilename, and the drag only decides where and how large they are
                    ' placed.
                    Case "RM", "MP", "XY", "TG", "JS", "MK", "TP"
                        '----------追加されたパーツのロード
                        getPartsDef(pObj, [global].sFilename)

                        '未パーツ選択の場合
                        If DrawParts = "RM" Or DrawParts = "MP" Then
                            ' Room and map files below version 30 are refused with a message
                            ' asking the user to open and save them in their own canvas first;
                            ' this happens before any record is added here.
                            If sVer < 30 Then
                                If DrawParts = "RM" Then
                                    Return "選択した間取図は旧バージョンです。いったん間取図キャンバスで開き、保存してください。"
                                Else
                                    Return "選択した案内図は旧バージョンです。いったん案内図キャンバスで開き、保存してください。"
                                End If
                            End If
                            ' Every loaded record is tagged in field 41 with the part kind before
                            ' the records are copied, so the copies carry the kind they were
                            ' loaded as.
                            For i = 0 To [global].CurDef.Length - 1
                                [global].CurDef.Def(41, i) = DrawParts
                            Next

                            ' Rooms and maps get a header record at the old insertion slot;
                            ' AddCurParts then appends the loaded records after it.
                            ReDim Preserve pObj.Def(60, iEndNo + 1)
                            ReDim Preserve pObj.DefNo(iEndNo + 1)

                            ' DefNo gets the slot's own index, as it does for every insertion in
                            ' this function.
                            pObj.DefNo(iEndNo) = iEndNo

                            Dim arr() As PointF
                            ' getDefArea returns the loaded records' bounding corners, arr(0) the
                            ' first and arr(1) the second, measured against the canvas width and
                            ' height.
                            arr = getDefArea([global].CurDef.Def, False, pObj.getCanbusWidth, pObj.getCanbusHeight)

                            ' The header type is two spaces followed by the kind, the same layout
                            ' that drawn shapes use; fields 1 and 2 start at 0 until field 1 is
                            ' taken over from the appended records.
                            pObj.Def(0, iEndNo) = Space(2) & DrawParts
                            pObj.Def(1, iEndNo) = 0
                            pObj.Def(2, iEndNo) = 0
                            If (sVer < 30) Then
                                pObj.Def(26, iEndNo) = Math.Abs(OnGridX2 - OnGridX1) / Math.Abs(arr(1).X - arr(0).X)
                                pObj.Def(27, iEndNo) = pObj.Def(26, iEndNo)

                                pObj.Def(3, iEndNo) = OnGridX1
                                pObj.Def(4, iEndNo) = OnGridY1
                                pObj.Def(5, iEndNo) = OnGridX2
                                pObj.Def(6, iEndNo) = OnGridY1 + Math.Abs(arr(1).Y - arr(0).Y) * pObj.Def(26, iEndNo)
                                pObj.Def(11, iEndNo) = arr(0).X
                                pObj.Def(12, iEndNo) = arr(0).Y
                                pObj.Def(13, iEndNo) = arr(1).X
                                pObj.Def(14, iEndNo) = arr(1).Y

                                pObj.Def(39, iEndNo) = OnGridX1
                                pObj.Def(40, iEndNo) = OnGridY1
                            Else
                                ' For current-version files the header keeps the part's own
                                ' bounding box in fields 3–6 and again in 11–14, with its origin
                                ' in 39–40; the actual placement happens later, by moving or
                                ' scaling.
                                pObj.Def(3, iEndNo) = arr(0).X
                                pObj.Def(4, iEndNo) = arr(0).Y
                                pObj.Def(5, iEndNo) = arr(1).X
                                pObj.Def(6, iEndNo) = arr(1).Y

                                pObj.Def(11, iEndNo) = arr(0).X
                                pObj.Def(12, iEndNo) = arr(0).Y
                                pObj.Def(13, iEndNo) = arr(1).X
                                pObj.Def(14, iEndNo) = arr(1).Y

                                pObj.Def(39, iEndNo) = arr(0).X
                                pObj.Def(40, iEndNo) = arr(0).Y

                                ' Fields 26 and 27 hold one uniform factor, dragged width over
                                ' part width, so both axes scale alike: a drag 720 units wide over
                                ' a part 360 wide gives 2 for each.
                                pObj.Def(26, iEndNo) = Math.Abs(OnGridX2 - OnGridX1) / Math.Abs(arr(1).X - arr(0).X)
                                pObj.Def(27, iEndNo) = pObj.Def(26, iEndNo)

                            End If
                            ' Starting values for the header; fields 17, 25 and 42 match those
                            ' given to new drawn shapes, while field 18 is 0 here instead of 1.
                            pObj.Def(17, iEndNo) = "1000"
                            pObj.Def(18, iEndNo) = 0
                            pObj.Def(25, iEndNo) = ""
                            pObj.Def(42, iEndNo) = "0"
                        End If
                        ' AddCurParts returns the enlarged table as Object, so the result is cast
                        ' back to the two-dimensional array; the loaded records now follow the
                        ' header.
                        pObj.Def = CType(AddCurParts(pObj, pObj.Def, 1), Object(,))
                        If DrawParts = "RM" Or DrawParts = "MP" Then
                            ' The header takes over field 1 from the first appended record, so
                            ' both share that value and belong to one shape.
                            pObj.Def(1, iEndNo) = pObj.Def(1, iEndNo + 1)
                        End If

                        '外壁つなぎ確認用パーツの作成
                        bFlg = False
                        'パーツの高さ、幅が1/1では小さい場合、１パーツ単位とする（MP、RMの場合は除く）
                        If Math.Abs(OnGridX2 - OnGridX1) < 72 And Math.Abs(OnGridY2 - OnGridY1) < 72 Then
                            ' A drag shorter than 72 units on both axes counts as a click: bFlg
                            ' True sends the part down the move path below, where it keeps its
                            ' stored size, instead of being stretched into the tiny rectangle.
                            bFlg = True
                        End If
                        ' Canvas type 4 always takes the move path and also skips the size caps
                        ' further down.
                        If pObj.G_CurCbus = 4 Then
                            'ルームテンプレートの場合は１単位にしない
                            bFlg = True
                        End If

                        ' When the record at the old slot is not itself of the inserted kind, the
                        ' new records are gathered: each header record (left type two spaces) from
                        ' the slot onward is added to G_CurParts and given a fresh shared field-43
                        ' value, and the move path is forced. G_CurParts is sized one past its
                        ' filled count, which is why the later loops stop at UBound - 1.
                        If getDefType("R", pObj.Def, iEndNo) <> DrawParts Then
                            Dim dbcNo As Object
                            ' One above the value getLastGno reports for field 43, shared by all
                            ' headers gathered in this pass.
                            dbcNo = getLastGno(pObj.Def, 43) + 1
                            bFlg = True
                            ' With TGNo reset to 0, the transform loop below applies no reversal
                            ' or rotation to the gathered TG parts.
                            TGNo = 0
                            i = 0
                            For j = iEndNo To UBound(pObj.Def, 2)
                                If Not IsNothing(pObj.Def(0, j)) Then
                                    sLeft = getDefType("L", pObj.Def, j)
                                    If sLeft = Space(2) Then
                                        '部屋情報の場合
                                        '外壁つなぎ確認用パーツの作成
                                        ReDim Preserve pObj.G_CurParts(i + 1)
                                        pObj.G_CurParts(i) = j
                                        pObj.Def(43, j) = dbcNo

                                        i = i + 1
                                    End If
                                End If
                            Next
                        End If


                        ' Size caps for the move path outside canvas type 4; each cap that
                        ' triggers clears bFlg and sets a new far corner, which turns the
                        ' insertion into a scale.
                        If pObj.G_CurCbus <> 4 Then
                            If bFlg Then
                                Select Case DrawParts
                                    Case "RM", "MP"
                                        ' Rooms and maps: the far corner of the first selected
                                        ' part is mapped to the screen and passed through
                                        ' setCursorPosX and setCursorPosY; if either coordinate
                                        ' comes back changed, the part is instead scaled to end
                                        ' 288 units inside the returned point on each axis.
                                        ScrX = pObj.getScrPosFromDef_X(pObj, pObj.Zoom, pObj.Def(5, pObj.G_CurParts(0)))
                                        ScrY = pObj.getScrPosFromDef_Y(pObj, pObj.Zoom, pObj.Def(6, pObj.G_CurParts(0)))
                                        CurX = pObj.setCursorPosX(ScrX)
                                        CurY = pObj.setCursorPosY(ScrY)
                                        If ScrX <> CurX Or ScrY <> CurY Then
                                            bFlg = False
                                            OnGridX2 = getDefFromScrPos_X(pObj, pObj.Zoom, CurX) - 288
                                            OnGridY2 = getDefFromScrPos_Y(pObj, pObj.Zoom, CurY) - 288
                                        End If
                                    Case "JS"
                                        ' Parts wider than 288 units are scaled down to exactly
                                        ' that width, keeping their proportions: a part 576 by 288
                                        ' becomes 288 by 144.
                                        iDistX = Math.Abs(pObj.Def(5, pObj.G_CurParts(0)) - pObj.Def(3, pObj.G_CurParts(0)))
                                        iDistY = Math.Abs(pObj.Def(6, pObj.G_CurParts(0)) - pObj.Def(4, pObj.G_CurParts(0)))
                                        If iDistX > 72 * 4 Then
                                            bFlg = False
                                            OnGridX2 = OnGridX1 + 72 * 4
                                            OnGridY2 = OnGridY1 + iDistY * (72 * 4 / iDistX)
                                        End If
                                    Case "MK"
                                        ' The same kind of cap at 72 units: a part 144 by 72
                                        ' becomes 72 by 36.
                                        iDistX = Math.Abs(pObj.Def(5, pObj.G_CurParts(0)) - pObj.Def(3, pObj.G_CurParts(0)))
                                        iDistY = Math.Abs(pObj.Def(6, pObj.G_CurParts(0)) - pObj.Def(4, pObj.G_CurParts(0)))
                                        If iDistX > 72 Then
                                            bFlg = False
                                            OnGridX2 = OnGridX1 + 72
                                            OnGridY2 = OnGridY1 + iDistY * (72 / iDistX)
                                        End If
                                End Select
                            End If
                        End If

                        If bFlg Then
                            ' Move path: a single offset, from the first selected part's X1,Y1
                            ' corner to the snapped start point, is applied to every selected
                            ' part, so their layout relative to each other is kept.
                            P1.X = OnGridX1 - pObj.Def(3, pObj.G_CurParts(0))
                            P1.Y = OnGridY1 - pObj.Def(4, pObj.G_CurParts(0))
                            For j = 0 To UBound(pObj.G_CurParts) - 1
                                i = pObj.G_CurParts(j)
                                s = getDefType("R", pObj.Def, i)
                                Select Case s
                                    ' Room and map headers need no field changes before the move.
                                    Case "RM", "MP"
                                    ' TG parts are replayed through the stored transform count:
                                    ' TxNo runs from 0 to TGNo and each step after 0 adds one
                                    ' reversal or rotation, so a TGNo of 3 applies REV_V, ROT_90
                                    ' and REV_H in that order. bNoSaveTg stays True for the whole
                                    ' sequence.
                                    Case "TG"
                                        pObj.Def(33, i) = pObj.iWallWidth
                                        bNoSaveTg = True
                                        For TxNo = 0 To TGNo
                                            Select Case TxNo
                                                Case 1
                                                    setReversePoints(pObj, "REV_V")
                                                Case 2
                                                    setRotatePoints(pObj, "ROT_90")
                                                Case 3
                                                    setReversePoints(pObj, "REV_H")
                                                Case 4
                                                    setRotatePoints(pObj, "ROT_90")
                                                Case 5
                                                    setReversePoints(pObj, "REV_V")
                                                Case 6
                                                    setRotatePoints(pObj, "ROT_90")
                                                Case 7
                                                    setReversePoints(pObj, "REV_H")
                                            End Select
                                        Next
                                        bNoSaveTg = False
                                    ' Room outlines take the canvas wall width and refresh their
                                    ' room info before they are moved.
                                    Case "XY"
                                        pObj.Def(33, i) = pObj.iWallWidth
                                        setRoomInfo(pObj, pObj.Def, i)
                                    Case "JS"
                                        pObj.Def(33, i) = pObj.iWallWidth
                                End Select

                                ' Canvas type 4 overrides any wall width set above with 0.
                                If pObj.G_CurCbus = 4 Then
                                    pObj.Def(33, i) = 0
                                End If

                                ' A negative result from setMovePoints aborts with the retry
                                ' message; records processed before this one stay moved.
                                If setMovePoints(pObj, pObj.Def, i, P1) < 0 Then
                                    Return "挿入位置を変更してもう一度挿入してください。"
                                End If
                                ' Points are rebuilt after each move, and room outlines then have
                                ' their area recomputed by setRoomM2.
                                setDrawPoints(pObj.Def, i)
                                If s = "XY" Then setRoomM2(pObj, pObj.Def, i)
                                ' The global screen rectangle is rewritten for each part, so after
                                ' the loop it frames the last part moved.
                                [global].X1 = getScrPosFromDef_X(pObj, pObj.Zoom, pObj.Def(3, i))
                                [global].Y1 = getScrPosFromDef_Y(pObj, pObj.Zoom, pObj.Def(4, i))
                                [global].X2 = getScrPosFromDef_X(pObj, pObj.Zoom, pObj.Def(5, i))
                                [global].Y2 = getScrPosFromDef_Y(pObj, pObj.Zoom, pObj.Def(6, i))
                            Next
                        Else
                            ' Scale path: the part set is stretched into the snapped rectangle.
                            P1.X = OnGridX1
                            P1.Y = OnGridY1
                            P2.X = OnGridX2
                            P2.Y = OnGridY2
                            ' Except for TG, setSwap reorders the corners and returns them as X1,
                            ' X2, Y1, Y2, which is why indices 1 and 2 cross over here; TG keeps
                            ' the drag direction as drawn.
                            If DrawParts <> "TG" Then
                                XH = pObj.setSwap(OnGridX1, OnGridX2, OnGridY1, OnGridY2)
                                P1.X = XH(0)
                                P1.Y = XH(2)
                                P2.X = XH(1)
                                P2.Y = XH(3)
                            End If
                            For j = 0 To UBound(pObj.G_CurParts) - 1
                                i = pObj.G_CurParts(j)

                                ' On this path the scale is applied before the field updates, the
                                ' reverse of the move path; a negative result aborts with the
                                ' retry message.
                                If setZoomPoints(pMode, pObj.Def, i, P1, P2) < 0 Then
                                    Return "挿入位置を変更してもう一度挿入してください。"
                                End If

                                ' After scaling, XY, TG and JS parts take the canvas wall width,
                                ' and XY rooms also refresh their room info and, after
                                ' setDrawPoints, their area.
                                s = getDefType("R", pObj.Def, i)
                                Select Case s
                                    Case "XY"
                                        pObj.Def(33, i) = pObj.iWallWidth
                                        setRoomInfo(pObj, pObj.Def, i)
                                    Case "TG", "JS"
                                        pObj.Def(33, i) = pObj.iWallWidth
                                End Select

                                setDrawPoints(pObj.Def, i)
                                If s = "XY" Then setRoomM2(pObj, pObj.Def, i)
                            Next
                        End If

                        ' A stored room also gets its grid settings from setDefRoomEnv on the
                        ' header record, after which setFrontTgJs runs over the canvas.
                        If DrawParts = "XY" Then
                            'グリッド数等をセット
                            setDefRoomEnv(pObj.Def, iEndNo)

                            '２重外壁の検索
                            setFrontTgJs(pObj)
                        End If

                    ' Drawn shapes: a header record at the slot, with field 2 = 1 and field 1 one
                    ' above the value getLastGno reports for field 1; every further record of the
                    ' same shape repeats that field-1 value and counts field 2 upward.
                    Case Else
                        'パーツの始めのポイント（座標）をセット
                        'パーツの取得
                        DefNo = getLastGno(pObj.Def, 1) + 1

                        '情報
                        ReDim Preserve pObj.Def(60, iEndNo + 1)
                        ReDim Preserve pObj.DefNo(iEndNo + 1)

                        pObj.DefNo(iEndNo) = iEndNo
                        pObj.Def(0, iEndNo) = Space(2) & DrawParts
                        pObj.Def(1, iEndNo) = DefNo
                        pObj.Def(2, iEndNo) = 1

                        pObj.Def(3, iEndNo) = OnGridX1
                        pObj.Def(4, iEndNo) = OnGridY1
                        pObj.Def(5, iEndNo) = OnGridX2
                        pObj.Def(6, iEndNo) = OnGridY2

                        'ロックON
                        pObj.Def(17, iEndNo) = "1000"
                        pObj.Def(18, iEndNo) = 1
                        pObj.Def(25, iEndNo) = ""
                        pObj.Def(42, iEndNo) = "0"

                        Select Case DrawParts
                            ' Rectangle room: after the corners are ordered, four XYHD wall
                            ' records trace the rectangle as a closed loop and an XYTX record
                            ' holds its label, with field 2 numbering them 2 to 6. Dragging
                            ' (0,0)-(720,360) gives walls (0,0)-(0,360), (0,360)-(720,360),
                            ' (720,360)-(720,0) and (720,0)-(0,0).
                            Case "RR" '長方
                                'パーツの向きをもとに戻す（上下左右を正常化）
                                XH = pObj.setSwap(OnGridX1, OnGridX2, OnGridY1, OnGridY2)
                                OnGridX1 = XH(0)
                                OnGridY1 = XH(2)
                                OnGridX2 = XH(1)
                                OnGridY2 = XH(3)

                                pObj.Def(3, iEndNo) = OnGridX1
                                pObj.Def(4, iEndNo) = OnGridY1
                                pObj.Def(5, iEndNo) = OnGridX2
                                pObj.Def(6, iEndNo) = OnGridY2

                                ' iNo keeps the header's slot so the header can be retyped after
                                ' the extra records are appended.
                                iNo = iEndNo
                                iEndNo = iEndNo + 1
                                ReDim Preserve pObj.Def(60, iEndNo + 1)
                                ReDim Preserve pObj.DefNo(iEndNo + 1)

                                pObj.DefNo(iEndNo) = iEndNo
                                pObj.Def(0, iEndNo) = "XYHD"
                                pObj.Def(1, iEndNo) = DefNo
                                pObj.Def(2, iEndNo) = 2

                                pObj.Def(3, iEndNo) = OnGridX1
                                pObj.Def(4, iEndNo) = OnGridY1
                                pObj.Def(5, iEndNo) = OnGridX1
                                pObj.Def(6, iEndNo) = OnGridY2
                                'ロックＯＦＦ
                                pObj.Def(18, iEndNo) = 1
                                pObj.Def(25, iEndNo) = ""
                                pObj.Def(42, iEndNo) = "0"

                                pObj.Def(19, iEndNo) = 0
                                pObj.Def(20, iEndNo) = 0
                                pObj.Def(21, iEndNo) = 0

                                iEndNo = iEndNo + 1
                                ReDim Preserve pObj.Def(60, iEndNo + 1)
                                ReDim Preserve pObj.DefNo(iEndNo + 1)

                                pObj.DefNo(iEndNo) = iEndNo
                                pObj.Def(0, iEndNo) = "XYHD"
                                pObj.Def(1, iEndNo) = DefNo
                                pObj.Def(2, iEndNo) = 3

                                pObj.Def(3, iEndNo) = OnGridX1
                                pObj.Def(4, iEndNo) = OnGridY2
                                pObj.Def(5, iEndNo) = OnGridX2
                                pObj.Def(6, iEndNo) = OnGridY2
                                'ロックＯＦＦ
                                pObj.Def(18, iEndNo) = 1
                                pObj.Def(25, iEndNo) = ""
                                pObj.Def(42, iEndNo) = "0"

                                pObj.Def(19, iEndNo) = 0
                                pObj.Def(20, iEndNo) = 0
                                pObj.Def(21, iEndNo) = 0

                                iEndNo = iEndNo + 1
                                ReDim Preserve pObj.Def(60, iEndNo + 1)
                                ReDim Preserve pObj.DefNo(iEndNo + 1)
                                pObj.DefNo(iEndNo) = iEndNo
                                pObj.Def(0, iEndNo) = "XYHD"
                                pObj.Def(1, iEndNo) = DefNo
                                pObj.Def(2, iEndNo) = 4

                                pObj.Def(3, iEndNo) = OnGridX2
                                pObj.Def(4, iEndNo) = OnGridY2
                                pObj.Def(5, iEndNo) = OnGridX2
                                pObj.Def(6, iEndNo) = OnGridY1
                                'ロックＯＦＦ
                                pObj.Def(18, iEndNo) = 1
                                pObj.Def(25, iEndNo) = ""
                                pObj.Def(42, iEndNo) = "0"

                                pObj.Def(19, iEndNo) = 0
                                pObj.Def(20, iEndNo) = 0
                                pObj.Def(21, iEndNo) = 0

                                iEndNo = iEndNo + 1
                                ReDim Preserve pObj.Def(60, iEndNo + 1)
                                ReDim Preserve pObj.DefNo(iEndNo + 1)
                                pObj.DefNo(iEndNo) = iEndNo
                                pObj.Def(0, iEndNo) = "XYHD"
                                pObj.Def(1, iEndNo) = DefNo
                                pObj.Def(2, iEndNo) = 5

                                pObj.Def(3, iEndNo) = OnGridX2
                                pObj.Def(4, iEndNo) = OnGridY1
                                pObj.Def(5, iEndNo) = OnGridX1
                                pObj.Def(6, iEndNo) = OnGridY1
                                'ロックＯＦＦ
                                pObj.Def(18, iEndNo) = 1
                                pObj.Def(25, iEndNo) = ""
                                pObj.Def(42, iEndNo) = "0"

                                pObj.Def(19, iEndNo) = 0
                                pObj.Def(20, iEndNo) = 0
                                pObj.Def(21, iEndNo) = 0

                                iEndNo = iEndNo + 1
                                ReDim Preserve pObj.Def(60, iEndNo + 1)
                                ReDim Preserve pObj.DefNo(iEndNo + 1)
                                pObj.DefNo(iEndNo) = iEndNo
                                ' The label record spans the whole rectangle and gets the room
                                ' font at size 20, field 33 set to "0111", and empty text, info
                                ' and name fields.
                                pObj.Def(0, iEndNo) = "XYTX"
                                pObj.Def(1, iEndNo) = DefNo
                                pObj.Def(2, iEndNo) = 6

                                pObj.Def(3, iEndNo) = OnGridX1
                                pObj.Def(4, iEndNo) = OnGridY1
                                pObj.Def(5, iEndNo) = OnGridX2
                                pObj.Def(6, iEndNo) = OnGridY2
                                'ロックＯＦＦ
                                pObj.Def(18, iEndNo) = 0
                                pObj.Def(25, iEndNo) = ""
                                pObj.Def(42, iEndNo) = "0"

                                pObj.Def(19, iEndNo) = 0
                                pObj.Def(20, iEndNo) = 0
                                pObj.Def(21, iEndNo) = 0

                                pObj.Def(35, iEndNo) = fontRoom
                                pObj.Def(34, iEndNo) = 20

                                pObj.Def(28, iEndNo) = "0"

                                pObj.Def(33, iEndNo) = "0111"
                                pObj.Def(36, iEndNo) = ""
                                pObj.Def(47, iEndNo) = "" '部屋情報
                                pObj.Def(48, iEndNo) = "" '部屋名称

                                ' Back at the header, the record is retyped from RR to XY, so from
                                ' here on the shape is stored and handled as a room outline, and
                                ' it takes the canvas wall width.
                                iEndNo = iNo

                                pObj.Def(0, iEndNo) = Space(2) & "XY"
                                pObj.Def(33, iEndNo) = pObj.iWallWidth
                                setFrontTgJs(pObj)

                            ' Polyline walls built from the clicked points in pObj.PointH: each
                            ' consecutive pair becomes one record typed sLeft & "HD", and the
                            ' header is widened to the bounding box of all the segments.
                            Case "HD", "SW", "ZG", "RS", "RZ" '壁、ＳＷ、繰り返し壁
                                l = pObj.PointH.Length
                                ' MinNo remembers the header slot while iEndNo advances through
                                ' the segment records.
                                MinNo = iEndNo
                                ' The bounding box starts from the sentinels 999999 and 0; because
                                ' these variables are Integer, each Single coordinate is rounded
                                ' when it is stored in them.
                                MinNo_X = 999999
                                MinNo_Y = 999999
                                MaxNo_X = 0
                                MaxNo_Y = 0
                                s = "HD"
                                Select Case DrawParts
                                    ' HD is a room wall: its segments become XYHD, a label record
                                    ' is added after them, and field 28 records bTochi as 1 or 0.
                                    Case "HD"
                                        sLeft = "XY"
                                        pObj.Def(33, iEndNo) = pObj.iWallWidth
                                        If bTochi Then
                                            pObj.Def(28, iEndNo) = 1
                                        Else
                                            pObj.Def(28, iEndNo) = 0
                                        End If
                                    Case "SW"
                                        sLeft = "SW"
                                        pObj.Def(33, iEndNo) = pObj.iWallWidth
                                    Case "ZG"
                                        sLeft = "ZG"
                                    ' Repeat walls take field 42 = "1", a width in field 30
                                    ' (MainCanbus.iMapWidth when bInpRenzoku is set, MAP_WIDTH
                                    ' otherwise) and 192 in each of fields 19–21.
                                    Case "RS", "RZ"
                                        '繰り返し壁
                                        sLeft = DrawParts
                                        pObj.Def(42, iEndNo) = "1"
                                        If bInpRenzoku Then
                                            pObj.Def(30, iEndNo) = MainCanbus.iMapWidth
                                        Else
                                            pObj.Def(30, iEndNo) = MAP_WIDTH
                                        End If
                                        pObj.Def(18, iEndNo) = 1 'ロックＯＮにする
                                        pObj.Def(19, iEndNo) = 192
                                        pObj.Def(20, iEndNo) = 192
                                        pObj.Def(21, iEndNo) = 192
                                End Select

                                ' PointH(0) is never read: segments run from PointH(1)-PointH(2)
                                ' up to the last pair, so four points give two segment records,
                                ' numbered 2 and 3 in field 2.
                                For i = 2 To l - 1
                                    OnGridX1 = getDefFromScrPos_X(pObj, pObj.Zoom, pObj.PointH(i - 1).X)
                                    OnGridY1 = getDefFromScrPos_Y(pObj, pObj.Zoom, pObj.PointH(i - 1).Y)
                                    OnGridX2 = getDefFromScrPos_X(pObj, pObj.Zoom, pObj.PointH(i).X)
                                    OnGridY2 = getDefFromScrPos_Y(pObj, pObj.Zoom, pObj.PointH(i).Y)

                                    If MinNo_X > OnGridX1 Then MinNo_X = OnGridX1
                                    If MinNo_X > OnGridX2 Then MinNo_X = OnGridX2
                                    If MinNo_Y > OnGridY1 Then MinNo_Y = OnGridY1
                                    If MinNo_Y > OnGridY2 Then MinNo_Y = OnGridY2

                                    If MaxNo_X < OnGridX1 Then MaxNo_X = OnGridX1
                                    If MaxNo_X < OnGridX2 Then MaxNo_X = OnGridX2
                                    If MaxNo_Y < OnGridY1 Then MaxNo_Y = OnGridY1
                                    If MaxNo_Y < OnGridY2 Then MaxNo_Y = OnGridY2

                                    iEndNo = iEndNo + 1
                                    ReDim Preserve pObj.Def(60, iEndNo + 1)
                                    ReDim Preserve pObj.DefNo(iEndNo + 1)
                                    pObj.DefNo(iEndNo) = iEndNo
                                    pObj.Def(0, iEndNo) = sLeft & s
                                    pObj.Def(1, iEndNo) = DefNo
                                    pObj.Def(2, iEndNo) = i

                                    pObj.Def(3, iEndNo) = OnGridX1
                                    pObj.Def(4, iEndNo) = OnGridY1
                                    pObj.Def(5, iEndNo) = OnGridX2
                                    pObj.Def(6, iEndNo) = OnGridY2

                                    'ロックＯＦＦ
                                    pObj.Def(18, iEndNo) = 1
                                    pObj.Def(25, iEndNo) = ""
                                    pObj.Def(42, iEndNo) = "0"
                                    pObj.Def(19, iEndNo) = 0
                                    pObj.Def(20, iEndNo) = 0
                                    pObj.Def(21, iEndNo) = 0
                                Next
                                ' Room walls also get a label record. After the For loop, i equals
                                ' l, so with four points the label is numbered 4, following
                                ' segments 2 and 3; it spans the bounding box and has field 33 set
                                ' to "0110".
                                If sLeft = "XY" Then
                                    iEndNo = iEndNo + 1
                                    ReDim Preserve pObj.Def(60, iEndNo + 1)
                                    ReDim Preserve pObj.DefNo(iEndNo + 1)
                                    pObj.DefNo(iEndNo) = iEndNo
                                    pObj.Def(0, iEndNo) = sLeft & "TX"
                                    pObj.Def(1, iEndNo) = DefNo
                                    pObj.Def(2, iEndNo) = i

                                    pObj.Def(3, iEndNo) = MinNo_X
                                    pObj.Def(4, iEndNo) = MinNo_Y
                                    pObj.Def(5, iEndNo) = MaxNo_X
                                    pObj.Def(6, iEndNo) = MaxNo_Y
                                    'ロックＯＦＦ

                                    pObj.Def(18, iEndNo) = 0
                                    pObj.Def(25, iEndNo) = ""
                                    pObj.Def(42, iEndNo) = "0"
                                    pObj.Def(19, iEndNo) = 0
                                    pObj.Def(20, iEndNo) = 0
                                    pObj.Def(21, iEndNo) = 0

                                    pObj.Def(35, iEndNo) = fontRoom
                                    pObj.Def(34, iEndNo) = 20

                                    pObj.Def(28, iEndNo) = "0"
                                    pObj.Def(33, iEndNo) = "0110"
                                    pObj.Def(36, iEndNo) = ""
                                    pObj.Def(47, iEndNo) = "" '部屋情報
                                    pObj.Def(48, iEndNo) = "" '部屋名称
                                End If

                                ' The header, at the saved slot, is retyped to sLeft (XY for HD)
                                ' and resized to the bounding box; only room walls then run
                                ' setFrontTgJs.
                                iEndNo = MinNo
                                pObj.Def(0, iEndNo) = Space(2) & sLeft
                                pObj.Def(3, iEndNo) = MinNo_X
                                pObj.Def(4, iEndNo) = MinNo_Y
                                pObj.Def(5, iEndNo) = MaxNo_X
                                pObj.Def(6, iEndNo) = MaxNo_Y
                                If DrawParts = "HD" Then
                                    setFrontTgJs(pObj)
                                End If
                            Case "LI"

                            Case "SC"
                                iScaleWidth = 0
                                P1.X = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(3, iEndNo), 0))
                                P1.Y = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(4, iEndNo), 0))
                                P2.X = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(5, iEndNo), 0))
                                P2.Y = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(6, iEndNo), 0))

                                iDistX = (Math.Abs(P2.X - P1.X) / pObj.Zoom / 72) * ScaleKakudai
                                iDistY = (Math.Abs(P2.Y - P1.Y) / pObj.Zoom / 72) * ScaleKakudai

                                ' The single-axis cases take the other axis directly, and the
                                ' diagonal case uses Pythagoras.
                                If iDistX = 0 And iDistY <> 0 Then
                                    iScaleWidth = iDistY
                                End If
                                If iDistY = 0 And iDistX <> 0 Then
                                    iScaleWidth = iDistX
                                End If
                                If iDistX <> 0 And iDistY <> 0 Then
                                    iScaleWidth = Math.Sqrt((iDistX ^ 2) + (iDistY ^ 2))
                                End If

                                pObj.Def(36, iEndNo) = Format(iScaleWidth, "0.0")
                                pObj.Def(35, iEndNo) = [global].font
                                pObj.Def(34, iEndNo) = 24
                                pObj.Def(28, iEndNo) = "0"
                                pObj.Def(33, iEndNo) = "0100"
                            Case "RC"
                                '引継用外壁終了指定
                                pObj.Def(37, iEndNo) = 0
                                pObj.Def(39, iEndNo) = 0
                                pObj.Def(38, iEndNo) = 0
                                pObj.Def(40, iEndNo) = 0
                            ' A text record with a fixed caption and font, size 16 and field 33
                            ' set to "1111".
                            Case "DB"
                                '玄関外壁用ダブルクリック操作
                                pObj.Def(36, iEndNo) = "ダブルクリック"
                                pObj.Def(35, iEndNo) = "ＭＳ ゴシック"
                                pObj.Def(34, iEndNo) = 16
                                pObj.Def(28, iEndNo) = 0
                                pObj.Def(33, iEndNo) = "1111"
                            ' Text takes its content through editTextInfo, and the font colour,
                            ' held as a Win32 colour value, is split by ColorTranslator.FromWin32
                            ' into its R, G and B parts in fields 30–32.
                            Case "TX"
                                editTextInfo(pObj, iEndNo, [global].TextInfo)

                                pObj.Def(30, iEndNo) = ColorTranslator.FromWin32(fontColor).R
                                pObj.Def(31, iEndNo) = ColorTranslator.FromWin32(fontColor).G
                                pObj.Def(32, iEndNo) = ColorTranslator.FromWin32(fontColor).B

                            ' CR records are stored with ordered corners (Y1 ≤ Y2, X1 ≤ X2), and
                            ' field 28 keeps the drag direction: 1 for X rising and Y not falling,
                            ' 2 for X rising and Y falling, 3 for X not rising and Y falling, 4
                            ' for X not rising and Y not falling. Dragging from (300,100) to
                            ' (100,400) gives 4, with X stored as 100 to 300.
                            Case "CR"
                                OnGridX1 = pObj.Def(3, iEndNo)
                                OnGridY1 = pObj.Def(4, iEndNo)
                                OnGridX2 = pObj.Def(5, iEndNo)
                                OnGridY2 = pObj.Def(6, iEndNo)

                                If OnGridY1 > OnGridY2 Then
                                    pObj.Def(4, iEndNo) = OnGridY2
                                    pObj.Def(6, iEndNo) = OnGridY1
                                    If OnGridX1 < OnGridX2 Then
                                        pObj.Def(28, iEndNo) = "2"
                                    Else
                                        pObj.Def(28, iEndNo) = "3"
                                        pObj.Def(3, iEndNo) = OnGridX2
                                        pObj.Def(5, iEndNo) = OnGridX1
                                    End If
                                Else
                                    If OnGridX1 < OnGridX2 Then
                                        pObj.Def(28, iEndNo) = "1"
                                    Else
                                        pObj.Def(28, iEndNo) = "4"
                                        pObj.Def(3, iEndNo) = OnGridX2
                                        pObj.Def(5, iEndNo) = OnGridX1
                                    End If
                                End If

                            ' Picture import: an image larger than the import limit in either
                            ' dimension is resampled to exactly ImageImportX by ImageImportY,
                            ' without keeping its proportions, and saved as a timestamp-named JPEG
                            ' under RootPath\Temp, whose path goes into field 30; smaller images
                            ' are referenced at their own path.
                            Case "PI"
                                PartsImage = Image.FromFile([global].sFilename)
                                If PartsImage.Width > [global].ImageImportX Or PartsImage.Height > [global].ImageImportY Then
                                    'リサイズする
                                    ImagePath = IO.Path.Combine(RootPath, "Temp", "_getimg" & Format(Now, "yyyyMMddHHmmss") & ".tmp")
                                    ' The PictureBox only carries the resized bitmap for saving;
                                    ' PartsImage itself stays the original image and is the one
                                    ' used for sizing below.
                                    pic = New PictureBox
                                    pic.Image = PartsImage
                                    pic.Image = New System.Drawing.Bitmap(pic.Image, [global].ImageImportX, [global].ImageImportY)
                                    pic.Image.Save(ImagePath, Imaging.ImageFormat.Jpeg)
                                    pic.Image.Dispose()
                                    pic.Dispose()
                                    pObj.Def(30, iEndNo) = ImagePath
                                Else
                                    pObj.Def(30, iEndNo) = [global].sFilename
                                End If

                                If pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) And pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) Then
                                    pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) + PartsImage.Width
                                    pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) + PartsImage.Height
                                End If

                                ' The image is then fitted into the space from its first corner to
                                ' the canvas's far edges, using the smaller of the two ratios on
                                ' both axes so its proportions stay: a 400 by 200 image with 1000
                                ' by 300 of room gets ratios 2.5 and 1.5 and becomes 600 by 300. A
                                ' zero image dimension leaves its ratio at 1.
                                pW = Math.Abs(pObj.getCanbusWidth - pObj.Def(3, iEndNo))
                                pH = Math.Abs(pObj.getCanbusHeight - pObj.Def(4, iEndNo))

                                iDistY = 1
                                iDistX = 1
                                If PartsImage.Height > 0 Then
                                    iDistY = pH / PartsImage.Height

                                End If
                                If PartsImage.Width > 0 Then
                                    iDistX = pW / PartsImage.Width
                                End If

                                If iDistX < iDistY Then
                                    pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) + PartsImage.Width * iDistX
                                    pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) + PartsImage.Height * iDistX
                                Else
                                    pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) + PartsImage.Width * iDistY
                                    pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) + PartsImage.Height * iDistY
                                End If

                                '変更 2008/06/18
                                If Math.Abs(pObj.Def(5, iEndNo) - pObj.Def(3, iEndNo)) < 72 And Math.Abs(pObj.Def(6, iEndNo) - pObj.Def(4, iEndNo)) < 72 Then
                                    '小さ過ぎる場合エラー
                                    Call delDef(pObj.Def, iEndNo)
                                    ' When the result is under 72 units on both axes, the new
                                    ' record is removed with delDef, the image is released and the
                                    ' retry message is returned.
                                    PartsImage.Dispose()
                                    Return "挿入位置を変更してもう一度挿入してください。"
                                End If

                                PartsImage.Dispose()

                            ' Uploaded image: field 30 keeps the original path, and fitting to the
                            ' canvas as for PI happens only when [global].bKeepRatio is set or the
                            ' drag was a click; otherwise the dragged rectangle is kept as it is.
                            Case "UP"
                                pObj.Def(30, iEndNo) = [global].sFilename

                                Image = Image.FromFile([global].sFilename)

                                pW = Math.Abs(pObj.getCanbusWidth - pObj.Def(3, iEndNo))
                                pH = Math.Abs(pObj.getCanbusHeight - pObj.Def(4, iEndNo))

                                iDistY = 1
                                iDistX = 1
                                If Image.Height > 0 Then
                                    iDistY = pH / Image.Height

                                End If
                                If Image.Width > 0 Then
                                    iDistX = pW / Image.Width
                                End If

                                If [global].bKeepRatio Or (pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) And pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo)) Then
                                    If iDistX < iDistY Then
                                        pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) + Image.Width * iDistX
                                        pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) + Image.Height * iDistX
                                    Else
                                        pObj.Def(5, iEndNo) = pObj.Def(3, iEndNo) + Image.Width * iDistY
                                        pObj.Def(6, iEndNo) = pObj.Def(4, iEndNo) + Image.Height * iDistY
                                    End If
                                End If

                                '変更 2008/06/18
                                If Math.Abs(pObj.Def(5, iEndNo) - pObj.Def(3, iEndNo)) < 72 And Math.Abs(pObj.Def(6, iEndNo) - pObj.Def(4, iEndNo)) < 72 Then
                                    '小さ過ぎる場合エラー
                                    Call delDef(pObj.Def, iEndNo)
                                    ' The same minimum size applies as for PI: under 72 units both
                                    ' ways removes the record and returns the retry message.
                                    Image.Dispose()
                                    Return "挿入位置を変更してもう一度挿入してください。"
                                End If

                                Image.Dispose()

                                '図形下に配置するか？
                                pObj.bUnderSW = True

                                ' setDefPos receives mode 1, the current DefNo array, a
                                ' one-element flag array and the canvas type, and its result
                                ' replaces pObj.DefNo.
                                ReDim iFlg(0)
                                pObj.DefNo = setDefPos(1, pObj.DefNo, pObj.Def, iFlg, pObj.G_CurCbus)

                            ' Fields 31–32 take the point that classGDI.GetRotatePoint returns for
                            ' the rectangle's centre, its first corner and an angle of objG.Rad *
                            ' 90.
                            Case "RW"
                                '回転計測は隠し(?)
                                pObj.Def(33, iEndNo) = pObj.iWallWidth

                                objG = New classGDI
                                ptBa = objG.GetRotatePoint(OnGridX1 + ((OnGridX2 - OnGridX1) / 2), OnGridY1 + ((OnGridY2 - OnGridY1) / 2), OnGridX1, OnGridY1, objG.Rad * 90)
                                objG = Nothing

                                pObj.Def(31, iEndNo) = ptBa.X
                                pObj.Def(32, iEndNo) = ptBa.Y
                                setFrontTgJs(pObj)

                            Case "PL"
                                pObj.Def(42, iEndNo) = "1"
                                pObj.Def(33, iEndNo) = pObj.iWallWidth
                                setFrontTgJs(pObj)

                            Case "WL"
                                pObj.Def(33, iEndNo) = pObj.iWallWidth
                                setFrontTgJs(pObj)

                            ' WW and WD store the rectangle's centre in fields 31–32:
                            ' (100,100)-(300,200) gives (200,150).
                            Case "WW"
                                pObj.Def(33, iEndNo) = pObj.iWallWidth
                                pObj.Def(31, iEndNo) = OnGridX1 + ((OnGridX2 - OnGridX1) / 2)
                                pObj.Def(32, iEndNo) = OnGridY1 + ((OnGridY2 - OnGridY1) / 2)
                                setFrontTgJs(pObj)

                            Case "WD"
                                pObj.Def(31, iEndNo) = OnGridX1 + ((OnGridX2 - OnGridX1) / 2)
                                pObj.Def(32, iEndNo) = OnGridY1 + ((OnGridY2 - OnGridY1) / 2)

                            ' Posts and similar fixed items get field 42 = "1", a width in field
                            ' 30 chosen as for repeat walls, the centre in fields 31–32, and
                            ' fields 19–21 set per kind (192 for RD and RT, 255 otherwise); RT
                            ' replaces the centre with its rotated point as RW does, and
                            ' setFrontSt runs last.
                            Case "RD", "RS", "RZ", "RT", "RH", "JR", "DN", "MN", "RV" '柱・シャフト・棚
                                pObj.Def(42, iEndNo) = "1"
                                If bInpRenzoku Then              '繰り返しの場合
                                    pObj.Def(30, iEndNo) = MainCanbus.iMapWidth
                                Else
                                    pObj.Def(30, iEndNo) = MAP_WIDTH
                                End If
                                pObj.Def(18, iEndNo) = 1 'ロックＯＦＦ

                                pObj.Def(31, iEndNo) = OnGridX1 + ((OnGridX2 - OnGridX1) / 2)
                                pObj.Def(32, iEndNo) = OnGridY1 + ((OnGridY2 - OnGridY1) / 2)
                                Select Case DrawParts
                                    Case "RD"
                                        pObj.Def(19, iEndNo) = 192
                                        pObj.Def(20, iEndNo) = 192
                                        pObj.Def(21, iEndNo) = 192
                                    Case "RH"
                                        pObj.Def(19, iEndNo) = 255
                                        pObj.Def(20, iEndNo) = 255
                                        pObj.Def(21, iEndNo) = 255
                                    Case "RT"
                                        objG = New classGDI
                                        ptBa = objG.GetRotatePoint(OnGridX1 + ((OnGridX2 - OnGridX1) / 2), OnGridY1 + ((OnGridY2 - OnGridY1) / 2), OnGridX1, OnGridY1, objG.Rad * 90)
                                        objG = Nothing
                                        pObj.Def(31, iEndNo) = ptBa.X
                                        pObj.Def(32, iEndNo) = ptBa.Y

                                        pObj.Def(19, iEndNo) = 192
                                        pObj.Def(20, iEndNo) = 192
                                        pObj.Def(21, iEndNo) = 192
                                    Case Else
                                        pObj.Def(19, iEndNo) = 255
                                        pObj.Def(20, iEndNo) = 255
                                        pObj.Def(21, iEndNo) = 255
                                End Select
                                setFrontSt(pObj)

                            ' Tags take the same field 42, 18 and 30 settings as posts but store
                            ' no centre.
                            Case "TN", "BR" '柱タグ・折り曲げ文字記号
                                pObj.Def(42, iEndNo) = "1"
                                pObj.Def(18, iEndNo) = 1
                                If bInpRenzoku Then              '繰り返しの場合
                                    pObj.Def(30, iEndNo) = MainCanbus.iMapWidth
                                Else
                                    pObj.Def(30, iEndNo) = MAP_WIDTH
                                End If

                                setFrontSt(pObj)

                            ' Rectangle tags also start with empty text in field 36, the global
                            ' font at size 17 and field 33 set to "0111"; no setFrontSt call
                            ' follows.
                            Case "ST" '長方形タグ
                                pObj.Def(42, iEndNo) = "1"
                                pObj.Def(18, iEndNo) = 1
                                If bInpRenzoku Then
                                    pObj.Def(30, iEndNo) = MainCanbus.iMapWidth
                                Else
                                    pObj.Def(30, iEndNo) = MAP_WIDTH
                                End If
                                pObj.Def(36, iEndNo) = ""
                                pObj.Def(35, iEndNo) = [global].font
                                pObj.Def(34, iEndNo) = 17
                                pObj.Def(28, iEndNo) = "0"
                                pObj.Def(33, iEndNo) = "0111"

                        End Select

                        ' Every drawn shape gets its points built from the final header corners;
                        ' RR, RW and HD then have their area computed, with RR and HD by now typed
                        ' as XY rooms.
                        setDrawPoints(pObj.Def, iEndNo)
                        Select Case DrawParts
                            Case "RR", "RW", "HD" '壁・長方形洋室・回転計測
                                setRoomM2(pObj, pObj.Def, iEndNo)
                        End Select
                End Select

            ' The shift is the current snapped point minus the start snapped point; it is applied
            ' to each selected record, whose points are then rebuilt.
            Case "MOVE"
                '移動パーツカーソル
                P1.X = OnGridX2 - OnGridX1
                P1.Y = OnGridY2 - OnGridY1
                For j = 0 To UBound(pObj.G_CurParts) - 1
                    i = pObj.G_CurParts(j)
                    setMovePoints(pObj, pObj.Def, i, P1)
                    setDrawPoints(pObj.Def, i)
                Next

            ' Resizing uses the unsnapped corners and runs only when exactly one record is
            ' selected: with the trailing empty slot, UBound(G_CurParts) = 1 means one entry, and
            ' any other count changes nothing.
            Case "ZOOM_NW", "ZOOM_SW", "ZOOM_SE", "ZOOM_NE", "ZOOM_S", "ZOOM_E", "ZOOM_WD"
                '伸縮（８箇所）（外壁は除く）
                P1.X = DefX1
                P1.Y = DefY1
                P2.X = DefX2
                P2.Y = DefY2

                If UBound(pObj.G_CurParts) <> 1 Then
                Else
                    'UPOD202/0517 修正 2010/05/19
                    'グループ移動ができなかった
                    For j = 0 To UBound(pObj.G_CurParts) - 1
                        i = pObj.G_CurParts(j)

                        ' setZoomPoints fits the selected record to the unsnapped rectangle P1–P2
                        ' before its type-specific fields are updated.
                        setZoomPoints(pMode, pObj.Def, i, P1, P2)

                        s = getDefType("R", pObj.Def, i)

                        Select Case s
                            ' Text and rectangle tags re-run editTextInfo with the text info that
                            ' setTextInfo reads back from the record.
                            Case "TX", "ST"
                                editTextInfo(pObj, i, setTextInfo(pObj, i))
                            ' The orientation code in field 28 (1 when missing) is flipped when
                            ' the drag crossed an edge: a vertical flip swaps 1↔4 and 2↔3, a
                            ' horizontal flip swaps 1↔2 and 3↔4, with the vertical flip applied
                            ' first. Code 1 dragged past both edges becomes 4 and then 3.
                            Case "CR"
                                'サイズの変更
                                bFlg = False
                                bFlg2 = False
                                pT = NVL(pObj.Def(28, i), "1")
                                If OnGridX1 > OnGridX2 Then
                                    bFlg = True
                                End If
                                If OnGridY1 > OnGridY2 Then
                                    bFlg2 = True
                                End If
                                If bFlg2 Then
                                    '上下の入替
                                    pObj.Def(4, i) = OnGridY2
                                    pObj.Def(6, i) = OnGridY1
                                    Select Case pT
                                        Case "1"
                                            pT = "4"
                                        Case "2"
                                            pT = "3"
                                        Case "3"
                                            pT = "2"
                                        Case "4"
                                            pT = "1"
                                    End Select
                                End If
                                If bFlg Then
                                    '左右の入替
                                    pObj.Def(3, i) = OnGridX2
                                    pObj.Def(5, i) = OnGridX1
                                    Select Case pT
                                        Case "1"
                                            pT = "2"
                                        Case "2"
                                            pT = "1"
                                        Case "3"
                                            pT = "4"
                                        Case "4"
                                            pT = "3"
                                    End Select
                                End If

                                pObj.Def(28, i) = pT
                            ' Scale lines recompute their length into field 36 the same way as
                            ' when they were added.
                            Case "SC"
                                iScaleWidth = 0

                                P1.X = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(3, i), 0))
                                P1.Y = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(4, i), 0))
                                P2.X = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(5, i), 0))
                                P2.Y = getScrPosFromDef_X(pObj, pObj.Zoom, NVL(pObj.Def(6, i), 0))

                                iDistX1 = (Math.Abs(P2.X - P1.X) / pObj.Zoom / 72) * ScaleKakudai
                                iDistY1 = (Math.Abs(P2.Y - P1.Y) / pObj.Zoom / 72) * ScaleKakudai

                                If iDistX1 = 0 And iDistY1 <> 0 Then
                                    iScaleWidth = iDistY1
                                End If
                                If iDistY1 = 0 And iDistX1 <> 0 Then
                                    iScaleWidth = iDistX1
                                End If
                                If iDistX1 <> 0 And iDistY1 <> 0 Then
                                    iScaleWidth = Math.Sqrt((iDistX1 ^ 2) + (iDistY1 ^ 2))
                                End If

                                pObj.Def(36, i) = Format(iScaleWidth, "0.0")

                            ' Room outlines refresh their room info; every record then rebuilds
                            ' its points, and rooms also recompute their area.
                            Case "XY"
                                setRoomInfo(pObj, pObj.Def, i)
                        End Select
                        setDrawPoints(pObj.Def, i)
                        If s = "XY" Then setRoomM2(pObj, pObj.Def, i)
                    Next
                End If
            Case "REV_H", "REV_V", "ROT_90", "ROT_180", "ROT_270"
                '反転・回転
                Select Case pMode
                    Case "REV_H", "REV_V"
                        For j = 0 To UBound(pObj.G_CurParts) - 1
                            i = pObj.G_CurParts(j)
                        Next
                    Case "ROT_90", "ROT_180", "ROT_270"
                        For j = 0 To UBound(pObj.G_CurParts) - 1
                            i = pObj.G_CurParts(j)
                        Next
                End Select
        End Select

        ' Canvas type 4 retypes every record except the trailing slot: HD records whose left half
        ' is not XY get the left half ZG (SWHD becomes ZGHD), XYHD walls stay as they are, and
        ' every non-HD record has its left half blanked (XYTX becomes "  TX"). The Substring call
        ' needs at least four characters in field 0.
        If pObj.G_CurCbus = 4 Then
            'ルームの外壁を”ＲＧ”から”ＺＧ”にする
            For i = 0 To UBound(pObj.Def, 2) - 1
                If Not IsNothing(pObj.Def(0, i)) Then
                    If getDefType("R", pObj.Def, i) = "HD" Then
                        If getDefType("L", pObj.Def, i) <> "XY" Then
                            pObj.Def(0, i) = "ZG" & CStr(NVL(pObj.Def(0, i), Space(4))).Substring(2, 2)
                        End If
                    Else
                        pObj.Def(0, i) = Space(2) & CStr(NVL(pObj.Def(0, i), Space(4))).Substring(2, 2)
                    End If
                End If
            Next
        End If

        ' An empty string signals success to the caller; every failure path above returns a
        ' message instead.
        Return ""
    End Function
End Class
