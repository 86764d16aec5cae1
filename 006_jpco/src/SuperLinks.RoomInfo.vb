' Rewrites a drawing-definition table in place for one room row. It scans the rows after the room,
' retags its XY line rows and gives its XY text row a font; for a room whose field 44 is 和室 it
' then overwrites consecutive rows with interior dividing lines laid on a 72-unit grid. pDef is a
' two-dimensional array indexed (field, row): field 0 holds a row type, fields 3 to 6 hold two
' endpoints, field 35 holds a font and field 44 holds a room kind. getDefType reads each row's
' line type and annotation type, and the form-level DrawParts and fontRoom decide the font step.
' pDef is an array passed as an Object reference, so the caller's table receives every change.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

    '---- KANSSを利用して、もともとのSPの配置設定をする
    Private Sub setRoomInfo(ByVal pObj As Object, ByVal pDef As Object, ByVal pPos As Integer)
        ' K1 to K4 take the room's two corner points. K becomes the horizontal extent and K5 the
        ' vertical extent, and together they choose the dividing-line pattern.
        Dim K As Single, K1 As Single, K2 As Single, K3 As Single, K4 As Single, K5 As Single
        ' XYLIP and XYTXP hold the first row index of the XY line/DM run and of the XY text row.
        ' Zero means none was found, which is safe because the scan starts at pPos + 1.
        Dim i As Integer, XYLIP As Integer, XYTXP As Integer
        Dim dBox As Integer
        Dim pDef0 As String, pDef1 As String
        'ここで範囲をなめて、中にデータがあったら、XY座標が同じデータを書き換える。
        dBox = UBound(pDef, 2)

        ' These four reads must happen before any rewrite below. The dividing-line offsets are all
        ' measured from this (K1, K2) corner.
        K1 = pDef(3, pPos)
        K2 = pDef(4, pPos)
        K3 = pDef(5, pPos)
        K4 = pDef(6, pPos)

        XYLIP = 0
        XYTXP = 0
        ' Walks forward from the row after the room and stops at the first annotated row whose
        ' line type is not XY. Rows whose annotation is Nothing are skipped and do not end the
        ' scan.
        For i = pPos + 1 To dBox - 1
            'ピッチがあり？→Noならそこで終了
            pDef0 = getDefType("L", pDef, i)      '線のタイプ
            pDef1 = getDefType("R", pDef, i)      '線用注釈擬似定義
            ' Only rows that carry an annotation take part. A row without one cannot end the run.
            If IsNothing(pDef1) = False Then
                If pDef0 = "XY" Then      'XY座標
                    ' Every LI or DM row in the run is retagged XYDM. XYLIP keeps only the first
                    ' one, and that becomes the base row for the rewrite below.
                    If pDef1 = "LI" Or pDef1 = "DM" Then
                        If XYLIP = 0 Then XYLIP = i
                        pDef(0, i) = "XYDM"
                    End If
                    ' Only the first TX row is remembered. Later TX rows in the run are left as
                    ' they are.
                    If pDef1 = "TX" Then
                        If XYTXP = 0 Then XYTXP = i
                        'XYTXに配置される
                    End If
                Else
                    ' A non-XY annotated row marks the end of this room's child rows, so later
                    ' rooms are not touched.
                    Exit For
                End If
            End If
        Next
        ' The room font is applied only when drawing in XY mode and a text row exists. A room
        ' without a TX row keeps its rows' fonts unchanged.
        If DrawParts = "XY" And XYTXP > 0 Then
            pDef(35, XYTXP) = fontRoom
        End If
        ' Rooms that are not 和室, or that have no XY line row, end here. Their LI/DM rows stay
        ' tagged XYDM and their coordinates are untouched.
        If NVL(pDef(44, pPos), "") <> "和室" Or XYLIP = 0 Then Exit Sub
        ' The extents are absolute differences, but the offsets below are always added to K1 and
        ' K2. The patterns therefore line up only when (K1, K2) is the smaller corner.
        K = Math.Abs(K3 - K1)
        K5 = Math.Abs(K4 - K2)
        ' CInt rounds each extent, so an extent such as 143.6 still matches 144. Any width/height
        ' pair not listed falls through without writing, leaving the rows as XYDM.
        Select Case CInt(K)
            Case Is = 144
                Select Case CInt(K5)
                    Case Is = 144
                        ' For a 144 by 144 room, one vertical line at x = K1 + 72 runs the full
                        ' height. With K1 = 0 and K2 = 0 it goes from (72, 0) to (72, 144) and
                        ' halves the square.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 72 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 72 : pDef(6, XYLIP) = K2 + 144
                    ' For 144 wide by 216 high, two horizontal lines at K2 + 72 and K2 + 144 span
                    ' the width, giving three 144 by 72 bands.
                    Case Is = 216
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 : pDef(4, XYLIP) = K2 + 72 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        ' Each extra line copies row XYLIP's type "XYLI" and writes the row that
                        ' follows. Rows XYLIP + 1 onward are overwritten whatever they held, so
                        ' pDef must have at least that many columns after XYLIP.
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 : pDef(4, XYLIP + 1) = K2 + 144 : pDef(5, XYLIP + 1) = K1 + 144 : pDef(6, XYLIP + 1) = K2 + 144
                End Select
            ' For 216 wide, the 144-high case mirrors the 144 by 216 one. Vertical lines at K1 +
            ' 72 and K1 + 144 give three 72 by 144 strips.
            Case Is = 216
                Select Case CInt(K5)
                    Case Is = 144
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 72 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 72 : pDef(6, XYLIP) = K2 + 144
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 144 : pDef(4, XYLIP + 1) = K2 : pDef(5, XYLIP + 1) = K1 + 144 : pDef(6, XYLIP + 1) = K2 + 144
                    Case Is = 216
                        ' The 216 by 216 pattern writes four lines into rows XYLIP to XYLIP + 3.
                        ' They are a full-height vertical at +72, a half vertical at +144 from y +
                        ' 72, a horizontal from x + 72 to the right edge at y + 72, and a left
                        ' horizontal at y + 144.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 72 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 72 : pDef(6, XYLIP) = K2 + 144
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 72 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 216 : pDef(6, XYLIP + 1) = K2 + 72
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 144 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 144 : pDef(6, XYLIP + 2) = K2 + 216
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 : pDef(4, XYLIP + 3) = K2 + 144 : pDef(5, XYLIP + 3) = K1 + 144 : pDef(6, XYLIP + 3) = K2 + 144
                    Case Is = 288
                        ' The 216 by 288 pattern writes five lines into rows XYLIP to XYLIP + 4.
                        ' Each line keeps either x or y fixed, so every one is axis-aligned.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 72 : pDef(4, XYLIP) = K2 + 72 : pDef(5, XYLIP) = K1 + 72 : pDef(6, XYLIP) = K2 + 216
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 144 : pDef(4, XYLIP + 1) = K2 : pDef(5, XYLIP + 1) = K1 + 144 : pDef(6, XYLIP + 1) = K2 + 288
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 144 : pDef(6, XYLIP + 2) = K2 + 72
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 : pDef(4, XYLIP + 3) = K2 + 216 : pDef(5, XYLIP + 3) = K1 + 144 : pDef(6, XYLIP + 3) = K2 + 216
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 144 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 216 : pDef(6, XYLIP + 4) = K2 + 144
                End Select
            ' Rooms 288 wide have patterns for heights 216, 288, 360 and 432. They need 5, 7, 9
            ' and 11 consecutive rows.
            Case Is = 288
                Select Case CInt(K5)
                    Case Is = 216
                        ' Every 288-wide pattern starts with a short vertical at x + 144 from y to
                        ' y + 72. They differ only in how many lines follow.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 144 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 72 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 72 : pDef(6, XYLIP + 1) = K2 + 216
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 216 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 216 : pDef(6, XYLIP + 2) = K2 + 216
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 288 : pDef(6, XYLIP + 3) = K2 + 72
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 72 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 216 : pDef(6, XYLIP + 4) = K2 + 144
                    Case Is = 288
                        ' The 288 by 288 case repeats the five lines of the 216-high case. It then
                        ' adds a full-width horizontal at y + 216 and a vertical at x + 144 from y
                        ' + 216 to y + 288.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 144 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 72 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 72 : pDef(6, XYLIP + 1) = K2 + 216
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 216 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 216 : pDef(6, XYLIP + 2) = K2 + 216
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 288 : pDef(6, XYLIP + 3) = K2 + 72
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 72 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 216 : pDef(6, XYLIP + 4) = K2 + 144
                        pDef(0, XYLIP + 5) = pDef(0, XYLIP) : pDef(3, XYLIP + 5) = K1 : pDef(4, XYLIP + 5) = K2 + 216 : pDef(5, XYLIP + 5) = K1 + 288 : pDef(6, XYLIP + 5) = K2 + 216
                        pDef(0, XYLIP + 6) = pDef(0, XYLIP) : pDef(3, XYLIP + 6) = K1 + 144 : pDef(4, XYLIP + 6) = K2 + 216 : pDef(5, XYLIP + 6) = K1 + 144 : pDef(6, XYLIP + 6) = K2 + 288
                    Case Is = 360
                        ' The 288 by 360 pattern writes rows XYLIP to XYLIP + 8. As with the other
                        ' cases, every coordinate is K1 or K2 plus a multiple of 72.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 144 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 288 : pDef(6, XYLIP + 1) = K2 + 72
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 72 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 72 : pDef(6, XYLIP + 2) = K2 + 360
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 + 216 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 216 : pDef(6, XYLIP + 3) = K2 + 360
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 144 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 144 : pDef(6, XYLIP + 4) = K2 + 288
                        pDef(0, XYLIP + 5) = pDef(0, XYLIP) : pDef(3, XYLIP + 5) = K1 : pDef(4, XYLIP + 5) = K2 + 216 : pDef(5, XYLIP + 5) = K1 + 72 : pDef(6, XYLIP + 5) = K2 + 216
                        pDef(0, XYLIP + 6) = pDef(0, XYLIP) : pDef(3, XYLIP + 6) = K1 + 72 : pDef(4, XYLIP + 6) = K2 + 144 : pDef(5, XYLIP + 6) = K1 + 216 : pDef(6, XYLIP + 6) = K2 + 144
                        pDef(0, XYLIP + 7) = pDef(0, XYLIP) : pDef(3, XYLIP + 7) = K1 + 72 : pDef(4, XYLIP + 7) = K2 + 288 : pDef(5, XYLIP + 7) = K1 + 216 : pDef(6, XYLIP + 7) = K2 + 288
                        pDef(0, XYLIP + 8) = pDef(0, XYLIP) : pDef(3, XYLIP + 8) = K1 + 216 : pDef(4, XYLIP + 8) = K2 + 216 : pDef(5, XYLIP + 8) = K1 + 288 : pDef(6, XYLIP + 8) = K2 + 216
                    Case Is = 432
                        ' The 288 by 432 case reuses the first nine lines of the 360-high pattern.
                        ' It adds a vertical at x + 144 from y + 360 to the bottom edge and a
                        ' full-width horizontal at y + 360.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 144 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 288 : pDef(6, XYLIP + 1) = K2 + 72
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 72 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 72 : pDef(6, XYLIP + 2) = K2 + 360
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 + 216 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 216 : pDef(6, XYLIP + 3) = K2 + 360
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 144 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 144 : pDef(6, XYLIP + 4) = K2 + 288
                        pDef(0, XYLIP + 5) = pDef(0, XYLIP) : pDef(3, XYLIP + 5) = K1 : pDef(4, XYLIP + 5) = K2 + 216 : pDef(5, XYLIP + 5) = K1 + 72 : pDef(6, XYLIP + 5) = K2 + 216
                        pDef(0, XYLIP + 6) = pDef(0, XYLIP) : pDef(3, XYLIP + 6) = K1 + 72 : pDef(4, XYLIP + 6) = K2 + 144 : pDef(5, XYLIP + 6) = K1 + 216 : pDef(6, XYLIP + 6) = K2 + 144
                        pDef(0, XYLIP + 7) = pDef(0, XYLIP) : pDef(3, XYLIP + 7) = K1 + 72 : pDef(4, XYLIP + 7) = K2 + 288 : pDef(5, XYLIP + 7) = K1 + 216 : pDef(6, XYLIP + 7) = K2 + 288
                        pDef(0, XYLIP + 8) = pDef(0, XYLIP) : pDef(3, XYLIP + 8) = K1 + 216 : pDef(4, XYLIP + 8) = K2 + 216 : pDef(5, XYLIP + 8) = K1 + 288 : pDef(6, XYLIP + 8) = K2 + 216
                        pDef(0, XYLIP + 9) = pDef(0, XYLIP) : pDef(3, XYLIP + 9) = K1 + 144 : pDef(4, XYLIP + 9) = K2 + 360 : pDef(5, XYLIP + 9) = K1 + 144 : pDef(6, XYLIP + 9) = K2 + 432
                        pDef(0, XYLIP + 10) = pDef(0, XYLIP) : pDef(3, XYLIP + 10) = K1 : pDef(4, XYLIP + 10) = K2 + 360 : pDef(5, XYLIP + 10) = K1 + 288 : pDef(6, XYLIP + 10) = K2 + 360
                End Select
            ' A 360-wide room is handled only at height 288, with nine lines. The last two are a
            ' short horizontal at y + 144 toward the right edge and a full-height vertical at x +
            ' 288.
            Case Is = 360
                Select Case CInt(K5)
                    Case Is = 288
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 144 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 144 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 72 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 72 : pDef(6, XYLIP + 1) = K2 + 216
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 216 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 216 : pDef(6, XYLIP + 2) = K2 + 216
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 288 : pDef(6, XYLIP + 3) = K2 + 72
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 72 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 216 : pDef(6, XYLIP + 4) = K2 + 144
                        pDef(0, XYLIP + 5) = pDef(0, XYLIP) : pDef(3, XYLIP + 5) = K1 : pDef(4, XYLIP + 5) = K2 + 216 : pDef(5, XYLIP + 5) = K1 + 288 : pDef(6, XYLIP + 5) = K2 + 216
                        pDef(0, XYLIP + 6) = pDef(0, XYLIP) : pDef(3, XYLIP + 6) = K1 + 144 : pDef(4, XYLIP + 6) = K2 + 216 : pDef(5, XYLIP + 6) = K1 + 144 : pDef(6, XYLIP + 6) = K2 + 288
                        pDef(0, XYLIP + 7) = pDef(0, XYLIP) : pDef(3, XYLIP + 7) = K1 + 288 : pDef(4, XYLIP + 7) = K2 + 144 : pDef(5, XYLIP + 7) = K1 + 360 : pDef(6, XYLIP + 7) = K2 + 144
                        pDef(0, XYLIP + 8) = pDef(0, XYLIP) : pDef(3, XYLIP + 8) = K1 + 288 : pDef(4, XYLIP + 8) = K2 : pDef(5, XYLIP + 8) = K1 + 288 : pDef(6, XYLIP + 8) = K2 + 288
                End Select
            ' A 432-wide room is handled only at height 288, with eleven lines written into rows
            ' XYLIP to XYLIP + 10.
            Case Is = 432
                Select Case CInt(K5)
                    Case Is = 288
                        ' This pattern opens with a short vertical at x + 216 from y to y + 72.
                        ' The following lines are placed at x + 72, x + 144, x + 288 and x + 360.
                        pDef(0, XYLIP) = "XYLI" : pDef(3, XYLIP) = K1 + 216 : pDef(4, XYLIP) = K2 : pDef(5, XYLIP) = K1 + 216 : pDef(6, XYLIP) = K2 + 72
                        pDef(0, XYLIP + 1) = pDef(0, XYLIP) : pDef(3, XYLIP + 1) = K1 + 144 : pDef(4, XYLIP + 1) = K2 + 72 : pDef(5, XYLIP + 1) = K1 + 144 : pDef(6, XYLIP + 1) = K2 + 216
                        pDef(0, XYLIP + 2) = pDef(0, XYLIP) : pDef(3, XYLIP + 2) = K1 + 288 : pDef(4, XYLIP + 2) = K2 + 72 : pDef(5, XYLIP + 2) = K1 + 288 : pDef(6, XYLIP + 2) = K2 + 216
                        pDef(0, XYLIP + 3) = pDef(0, XYLIP) : pDef(3, XYLIP + 3) = K1 + 72 : pDef(4, XYLIP + 3) = K2 + 72 : pDef(5, XYLIP + 3) = K1 + 360 : pDef(6, XYLIP + 3) = K2 + 72
                        pDef(0, XYLIP + 4) = pDef(0, XYLIP) : pDef(3, XYLIP + 4) = K1 + 144 : pDef(4, XYLIP + 4) = K2 + 144 : pDef(5, XYLIP + 4) = K1 + 288 : pDef(6, XYLIP + 4) = K2 + 144
                        pDef(0, XYLIP + 5) = pDef(0, XYLIP) : pDef(3, XYLIP + 5) = K1 + 72 : pDef(4, XYLIP + 5) = K2 + 216 : pDef(5, XYLIP + 5) = K1 + 360 : pDef(6, XYLIP + 5) = K2 + 216
                        pDef(0, XYLIP + 6) = pDef(0, XYLIP) : pDef(3, XYLIP + 6) = K1 + 216 : pDef(4, XYLIP + 6) = K2 + 216 : pDef(5, XYLIP + 6) = K1 + 216 : pDef(6, XYLIP + 6) = K2 + 288
                        pDef(0, XYLIP + 7) = pDef(0, XYLIP) : pDef(3, XYLIP + 7) = K1 + 360 : pDef(4, XYLIP + 7) = K2 + 144 : pDef(5, XYLIP + 7) = K1 + 432 : pDef(6, XYLIP + 7) = K2 + 144
                        pDef(0, XYLIP + 8) = pDef(0, XYLIP) : pDef(3, XYLIP + 8) = K1 + 360 : pDef(4, XYLIP + 8) = K2 : pDef(5, XYLIP + 8) = K1 + 360 : pDef(6, XYLIP + 8) = K2 + 288
                        pDef(0, XYLIP + 9) = pDef(0, XYLIP) : pDef(3, XYLIP + 9) = K1 : pDef(4, XYLIP + 9) = K2 + 144 : pDef(5, XYLIP + 9) = K1 + 72 : pDef(6, XYLIP + 9) = K2 + 144
                        ' The last line is a vertical at x + 72 from y to y + 288. It is the
                        ' highest row this method writes, XYLIP + 10.
                        pDef(0, XYLIP + 10) = pDef(0, XYLIP) : pDef(3, XYLIP + 10) = K1 + 72 : pDef(4, XYLIP + 10) = K2 : pDef(5, XYLIP + 10) = K1 + 72 : pDef(6, XYLIP + 10) = K2 + 288
                End Select
        End Select
    End Sub

End Class
