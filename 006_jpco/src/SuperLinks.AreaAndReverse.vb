' Computes a room's floor area from drawing definitions and writes it into the room's label text.
' getMenseki builds one GDI Region from the polygons of the selected definitions, then counts the
' integer points inside it across the room's bounding box. setRoomM2 finds the room's first text
' definition, keeps that text's leading non-numeric part, and appends the formatted area. Its
' number format and unit depend on roomPresize and pDef column 28, and the font size is capped by
' roomMaxFontsize. setReversePoints forwards to an overload using the object's own Def.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Public Class SuperLinks
    Inherits comMDIForm

    Public Function getMenseki(ByVal pObj As MainCanbus, ByVal pDef As Object, ByVal pPos() As Object) As Double
        Dim wResponse As Object
        Dim wParams() As Object
        Dim wParam As String
        Dim wRegion As Region
        Dim wMenseki As Integer
        Dim x1, x2, y1, y2 As Single
        Dim wClassGDI As New jp.co.act.graphics.classGDI
        Dim i As Integer
        Dim wCnt As Short
        Dim wGetAreas() As Object
        Dim wGetMessage As String
        Dim wPoint() As PointF
        Dim wPoints()() As PointF
        Dim wPoints2() As PointF
        Dim wLength As Short
        Dim lngPox, lngPoy As Integer

        wCnt = 0
        ReDim wGetAreas(0)
        wClassGDI.setPenWidth(0)

        ' The last element of pPos is never examined, so with setRoomM2's two-slot wPos only
        ' pPos(0) is tested.
        For i = 0 To pPos.Length - 2
            wGetMessage = getDefType("R", pDef, pPos(i))
            If wGetMessage = "XY" Then
                ReDim Preserve wGetAreas(wCnt)
                wGetAreas(wCnt) = pPos(i)
                wCnt += 1
            End If
        Next
        ' Adds one empty trailing slot, which is why the next loop stops at Length-2. For example,
        ' two matches give a three-slot array, and the loop visits indexes 0 and 1.
        ReDim Preserve wGetAreas(wCnt)
        wCnt = 0
        For i = 0 To wGetAreas.Length - 2
            Dim wPointF As New PointF(0, 0)
            wPoints = getDefPolygon(wPointF, 1, pDef, wGetAreas(i) + 1)
            ' When getDefPolygon yields no first ring, four corner points are taken from pDef
            ' columns 50–57 in the order (50,51), (54,55), (52,53), (56,57).
            If IsNothing(wPoints(0)) Then
                ReDim wPoints2(3)
                wPoints2(0).X = pDef(50, wGetAreas(i))
                wPoints2(0).Y = pDef(51, wGetAreas(i))
                wPoints2(1).X = pDef(54, wGetAreas(i))
                wPoints2(1).Y = pDef(55, wGetAreas(i))
                wPoints2(2).X = pDef(52, wGetAreas(i))
                wPoints2(2).Y = pDef(53, wGetAreas(i))
                wPoints2(3).X = pDef(56, wGetAreas(i))
                wPoints2(3).Y = pDef(57, wGetAreas(i))
                ' The first shape creates the region. Later shapes are unioned into it, and each
                ' temporary region is disposed by Using.
                If wCnt = 0 Then
                    wRegion = wClassGDI.drawPolygon(True, False, New PointF(0, 0), CType(wPoints2, PointF()))
                Else
                    Using wPart As Region = wClassGDI.drawPolygon(True, False, New PointF(0, 0), CType(wPoints2, PointF()))
                        wRegion.Union(wPart)
                    End Using
                End If
                wCnt += 1
            Else

                For wLength = 0 To wPoints.Length - 1
                    ' Rings of two points or fewer enclose no area and are skipped.
                    If wPoints(wLength).Length > 2 Then
                        If wCnt = 0 Then
                            wRegion = wClassGDI.drawPolygon(True, False, New PointF(0, 0), CType(wPoints(wLength), PointF()))
                        Else
                            Using wPart As Region = wClassGDI.drawPolygon(True, False, New PointF(0, 0), CType(wPoints(wLength), PointF()))
                                wRegion.Union(wPart)
                            End Using
                        End If
                        wCnt += 1
                    End If
                Next
            End If
            wPoints = Nothing
        Next

        '計測する部屋の座標を取得
        wClassGDI = Nothing
        wResponse = setSelectDef(pDef, wGetAreas)
        ' With no selected definition the area is 0, and the region built so far is still
        ' disposed.
        If IsNothing(wResponse) Then
            getMenseki = 0
            If Not IsNothing(wRegion) Then wRegion.Dispose()
            Exit Function
        End If
        '計測する部屋の最大と最少の座標を取得
        wPoint = getDefArea(wResponse)
        x1 = wPoint(0).X
        y1 = wPoint(0).Y
        x2 = wPoint(1).X
        y2 = wPoint(1).Y

        '２点を元に全てのピクセルをカウント（検査）する
        wMenseki = 0
        If Not IsNothing(wRegion) Then

            ' The Single bounds convert implicitly to Integer, and both ends are inclusive, so
            ' bounds 0..9 by 0..9 test 100 points.
            For lngPoy = y1 To y2
                For lngPox = x1 To x2
                    If wRegion.IsVisible(CSng(lngPox), CSng(lngPoy)) = True Then
                        wMenseki = wMenseki + 1
                    End If
                Next lngPox
            Next lngPoy
            wRegion.Dispose()

        End If
        ' The point count is divided by 10368 to give the value returned.
        getMenseki = wMenseki / 10368   '帖面積
    End Function

    '各部屋に帖数を設定する
    Private Sub setRoomM2(ByVal pObj As MainCanbus, ByVal pDef As Object, ByVal pPos As Integer)
        Dim i As Integer
        Dim wMaxF, wMaxL As Integer
        Dim wRmNname, wJoin, wChar As String
        Dim wType As String
        Dim wMessage As String
        Dim wMenseki As Double
        Dim wStr As String
        Dim pStr As String
        Dim wPos(1) As Object
        Dim wFindText As Integer
        Dim wSetText As Integer
        Dim wRoomDist As Integer

        wPos(0) = pPos
        wMaxF = UBound(pDef, 2)
        wFindText = 0
        wSetText = 0
        ' Scans the definitions that follow the room and stops at the first one whose left type is
        ' not "XY". Only the first "TX" found is kept.
        For i = pPos + 1 To wMaxF - 1
            '①まず室内にテキスト定義があるか？を調べる
            wType = getDefType("L", pDef, i)
            wMessage = getDefType("R", pDef, i)
            If Not IsNothing(wMessage) Then
                If wType <> "XY" Then Exit For
                If wMessage = "TX" Then
                    If wSetText = 0 Then
                        wSetText = i
                    End If
                End If
            End If
        Next
        '室内にテキスト定義が無い場合は抜ける
        If wSetText = 0 Then Exit Sub

        wRmNname = CStr(jp.co.act.common.COM_FUNC.NVL(pDef(44, pPos), ""))
        wStr = ""
        pStr = ""
        ' Keeps characters up to the first numeric one, so "洋室6帖" becomes "洋室".
        For i = 0 To CStr(jp.co.act.common.COM_FUNC.NVL(pDef(36, wSetText), "")).Length - 1
            pStr = CStr(pDef(36, wSetText)).Substring(i, 1)
            If IsNumeric(StrConv(pStr, VbStrConv.Lowercase)) Then
                Exit For
            Else
                wStr = wStr & pStr
            End If
        Next

        ' Only these three room names get an area appended. Any other name reduces the text to its
        ' prefix.
        If wRmNname = "和室" Or wRmNname = "洋室" Or wRmNname = "ＬＤＫ" Then
            wJoin = "帖"
            If wRmNname = "和室" Then
                wJoin = "帖"
            End If

            ' roomPresize 0, 1 or 2 gives zero, one or two optional decimals.
            Select Case roomPresize
                Case 0
                    wChar = "0"
                Case 1
                    wChar = "0.#"
                Case 2
                    wChar = "0.##"
            End Select

            wMenseki = getMenseki(pObj, pDef, wPos)
            ' A value of 1 in column 28 switches to ㎡. The factor is wRoomDist² / 1,000,000 × 2,
            ' rounded to one decimal. For example, 910 gives 1.6562, which rounds to 1.7, so an
            ' area of 6 shows as 10.2.
            If jp.co.act.common.COM_FUNC.NVL(pDef(28, pPos), 0) = 1 Then
                wJoin = "㎡"
                wRoomDist = pObj.getRoomDist()
                pDef(36, wSetText) = wStr & StrConv(Format(wMenseki * Math.Round(Math.Pow(wRoomDist, 2) / 1000000 * 2, 1), wChar), VbStrConv.Wide) & wJoin
            Else
                pDef(36, wSetText) = wStr & StrConv(Format(wMenseki, wChar), VbStrConv.Wide) & wJoin
            End If
        Else
            pDef(36, wSetText) = wStr
        End If

        ' The text layout is refreshed from the new string before the font size is capped.
        editTextInfo(pObj, pPos, setTextInfo(pObj, wSetText))

        If pDef(34, wSetText) > roomMaxFontsize Then
            pDef(34, wSetText) = roomMaxFontsize
        End If

    End Sub

    ''' <summary>
    ''' Late-bound overload that supplies pObj.Def as the definition table.
    ''' </summary>
    Public Sub setReversePoints(ByVal pObj As Object, ByVal pMode As String)
        setReversePoints(pObj, pObj.Def, pMode)
    End Sub

End Class
