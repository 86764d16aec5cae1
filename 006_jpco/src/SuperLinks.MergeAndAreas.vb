' Merges several selected room records of a drawing's definition table into one room, and works
' out bounding areas of selected records for redrawing. pObj.Def is an Object table of 61 rows by
' one column per component. Field 0 holds a type code that getDefType reads with an "L" or "R"
' selector. Field 1 holds a number taken from getLastGno and field 2 a running sequence.
' setHeyaMarge appends new columns and blanks fields 0–2 of the old ones instead of removing
' columns, then recomputes draw points and refreshes. setSelectDef gathers a selected record and
' its trailing children, which getRedrawRegion passes to getDefArea to build a padded screen
' rectangle.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports jp.co.act.graphics
Imports jp.co.act.saveImage
Imports jp.co.act.common
Imports jp.co.act.common.COM_FUNC

#Region "SuperLinks"
Partial Public Class SuperLinks
    Inherits comMDIForm

#Region "平面下地を敷く"

    ''' <summary>選択された複数の部屋を一つの部屋に結合する。</summary>
    ''' <param name="pObj">定義／作図されたコンポーネント</param>
    Public Sub setHeyaMarge(ByVal pObj As MainCanbus)
        If IsNothing(pObj) = True Then Exit Sub
        Dim wName() As String = New String() {""}
        Dim wg As classGDI

        Dim wColMsg As String = ""
        Dim selrec As selRoomKind

        Dim i As Integer
        Dim j As Integer
        Dim y As Integer
        Dim l As Integer
        Dim k As Integer
        Dim wUbD1 As Integer
        Dim wUbD2 As Integer
        Dim wUbTo As Integer
        Dim wlgno As Object
        Dim wfl As Boolean = False
        Dim wSelRKind As Integer = 0

        ' The loop stops one short of UBound, so the last slot of G_CurParts is never read as a
        ' selection. Any selected record whose right type is not XY or RW aborts the merge before
        ' anything is changed.
        For i = 0 To UBound(pObj.G_CurParts) - 1
            Dim wd3 As String = getDefType("R", pObj.Def, CInt(pObj.G_CurParts(i)))
            If wd3 = "XY" Or wd3 = "RW" Then
                ' wName starts with one element and grows with i, so a single selection leaves
                ' Length at 1 and is rejected below.
                ReDim Preserve wName(i)
                wName(i) = NVL(pObj.Def(44, pObj.G_CurParts(i)), "不明")
                If i > 0 Then
                    If wName(i - 1) <> wName(i) Then wfl = True
                End If
            Else
                MsgBox("部屋以外が選択されています。", MsgBoxStyle.Exclamation, "部屋の結合")
                Exit Sub
            End If
        Next
        If wName.Length <= 1 Then
            MsgBox("複数の部屋を選択してください。", MsgBoxStyle.Exclamation, "部屋の結合")
            Exit Sub
        End If
        ' When every selected room has the same name, no dialog appears and index 0 is used.
        ' Otherwise the user picks a name, and that index also decides which room's fields 7–59
        ' the merged room takes. A negative result is treated as cancel.
        If wfl = True Then
            selrec = New selRoomKind(wName)
            selrec.ShowInTaskbar = False
            selrec.ShowDialog()
            wSelRKind = selrec.getSelRoomKind()
            If wSelRKind >= 0 Then wColMsg = wName(wSelRKind)
            selrec.Dispose()

        Else
            wSelRKind = 0
            wColMsg = wName(wSelRKind)
        End If
        If wSelRKind < 0 Then Exit Sub

        ' wUbD1 is the current last column, which the scans below stop short of. It is overwritten
        ' with the merged room's header, and each ReDim to k + 1 keeps a new empty column after
        ' the last record written. wlgno is one past the last number in field 1, so all new
        ' records share it.
        wUbD1 = UBound(pObj.Def, 2)
        wUbD2 = 0
        wUbTo = 0
        wlgno = getLastGno(pObj.Def, 1) + 1
        l = 0
        k = wUbD1
        Dim wTHeyaDef(,) As Object

        ReDim wTHeyaDef(60, 1)
        For i = 0 To UBound(pObj.G_CurParts) - 1

            If i = 0 Then

                ' ReDim Preserve may only change the last dimension, so rows stay at 0–60 and only
                ' a column is added.
                ReDim Preserve pObj.Def(60, k + 1)
                ReDim Preserve pObj.DefNo(k + 1)
                pObj.DefNo(k) = k

                For j = 0 To 59
                    pObj.Def(j, k) = pObj.Def(j, pObj.G_CurParts(i))
                Next
                pObj.Def(0, k) = Space(2) & "XY"
                pObj.Def(1, k) = wlgno
                l = l + 1
                pObj.Def(2, k) = l
                k = k + 1
            Else
                '最大領域を計算
                If pObj.Def(3, wUbD1) > pObj.Def(3, pObj.G_CurParts(i)) Then pObj.Def(3, wUbD1) = pObj.Def(3, pObj.G_CurParts(i))
                ' Together with the test above, these eight tests grow the header's box in fields
                ' 3–6 to cover both corners of room i. Minimums go into 3 and 4 and maximums into
                ' 5 and 6. For example, a header of 0,0–100,50 and a room of 80,40–150,90 give
                ' 0,0–150,90.
                If pObj.Def(3, wUbD1) > pObj.Def(5, pObj.G_CurParts(i)) Then pObj.Def(3, wUbD1) = pObj.Def(5, pObj.G_CurParts(i))
                If pObj.Def(4, wUbD1) > pObj.Def(4, pObj.G_CurParts(i)) Then pObj.Def(4, wUbD1) = pObj.Def(4, pObj.G_CurParts(i))
                If pObj.Def(4, wUbD1) > pObj.Def(6, pObj.G_CurParts(i)) Then pObj.Def(4, wUbD1) = pObj.Def(6, pObj.G_CurParts(i))
                If pObj.Def(5, wUbD1) < pObj.Def(3, pObj.G_CurParts(i)) Then pObj.Def(5, wUbD1) = pObj.Def(3, pObj.G_CurParts(i))
                If pObj.Def(5, wUbD1) < pObj.Def(5, pObj.G_CurParts(i)) Then pObj.Def(5, wUbD1) = pObj.Def(5, pObj.G_CurParts(i))
                If pObj.Def(6, wUbD1) < pObj.Def(4, pObj.G_CurParts(i)) Then pObj.Def(6, wUbD1) = pObj.Def(4, pObj.G_CurParts(i))
                If pObj.Def(6, wUbD1) < pObj.Def(6, pObj.G_CurParts(i)) Then pObj.Def(6, wUbD1) = pObj.Def(6, pObj.G_CurParts(i))

                ' Only the chosen room overwrites the header's fields 7–59. For index 0 this
                ' already happened when the header was created.
                If i = wSelRKind Then
                    For y = 7 To 59 '面積以降コピー
                        pObj.Def(y, wUbD1) = pObj.Def(y, pObj.G_CurParts(i))
                    Next
                End If

            End If

            ' RW rooms also stretch the box to the point in fields 31 and 32. They are copied as
            ' XYRW children whose field 44 gets the next value of the counter wUbD2.
            Select Case getDefType("R", pObj.Def, CInt(pObj.G_CurParts(i)))


                Case "RW"
                    If pObj.Def(3, wUbD1) > pObj.Def(31, pObj.G_CurParts(i)) Then pObj.Def(3, wUbD1) = pObj.Def(31, pObj.G_CurParts(i))
                    If pObj.Def(4, wUbD1) > pObj.Def(32, pObj.G_CurParts(i)) Then pObj.Def(4, wUbD1) = pObj.Def(32, pObj.G_CurParts(i))
                    If pObj.Def(5, wUbD1) < pObj.Def(31, pObj.G_CurParts(i)) Then pObj.Def(5, wUbD1) = pObj.Def(31, pObj.G_CurParts(i))
                    If pObj.Def(6, wUbD1) < pObj.Def(32, pObj.G_CurParts(i)) Then pObj.Def(6, wUbD1) = pObj.Def(32, pObj.G_CurParts(i))

                    ReDim Preserve pObj.Def(60, k + 1)
                    ReDim Preserve pObj.DefNo(k + 1)
                    pObj.DefNo(k) = k

                    For j = 0 To 59
                        pObj.Def(j, k) = pObj.Def(j, pObj.G_CurParts(i))
                    Next
                    pObj.Def(0, k) = "XYRW"
                    pObj.Def(1, k) = wlgno
                    l = l + 1
                    pObj.Def(2, k) = l
                    wUbD2 = wUbD2 + 1
                    pObj.Def(44, k) = wUbD2
                    k = k + 1

                Case Else
                    '--- または開口処理
                    Dim tdd As Integer = -999
                    ' Scans the columns after room i, skipping empty ones, up to the first record
                    ' whose left type is not XY, which ends this room's children. tdd holds the
                    ' field-44 value of the last HD child seen in this room. It starts at -999, so
                    ' the first HD always opens a new wUbD2 number, and later HD children with the
                    ' same value share it.
                    For y = pObj.G_CurParts(i) + 1 To wUbD1 - 1
                        If IsNothing(pObj.Def(0, y)) = False Then
                            If getDefType("L", pObj.Def, y) = "XY" Then
                                Dim wLTYPEy As String = getDefType("R", pObj.Def, y)
                                ' In a room named 和室, LI children are retyped by appending DM to
                                ' their left type before any copy is made.
                                If wName(i) = "和室" And wLTYPEy = "LI" Then
                                    pObj.Def(0, y) = getDefType("L", pObj.Def, y) & "DM"
                                End If

                                ' A TX child is held aside rather than copied. If several rooms
                                ' have one, the last one scanned is written once after the loop.
                                If wLTYPEy = "TX" Then
                                    For j = 0 To 59
                                        wTHeyaDef(j, 0) = pObj.Def(j, y)
                                    Next
                                Else
                                    ' Every non-TX child of the last selected room is copied into
                                    ' the merged group, while earlier rooms give only their HD
                                    ' children. In the last room every copy's field 44 is set to
                                    ' wUbD2, and in earlier rooms only the HD copies receive it.
                                    If i = (UBound(pObj.G_CurParts) - 1) Then
                                        '--- 開口ターゲットがHDの時　　段差・建具
                                        If wLTYPEy = "HD" Then
                                            If tdd <> NVL(pObj.Def(44, y), 0) Then
                                                wUbD2 = wUbD2 + 1
                                                tdd = NVL(pObj.Def(44, y), 0)
                                            End If
                                        End If


                                        ReDim Preserve pObj.Def(60, k + 1)
                                        ReDim Preserve pObj.DefNo(k + 1)
                                        pObj.DefNo(k) = k

                                        For j = 0 To 59
                                            pObj.Def(j, k) = pObj.Def(j, y)
                                        Next
                                        pObj.Def(1, k) = wlgno
                                        l = l + 1
                                        pObj.Def(2, k) = l
                                        pObj.Def(44, k) = wUbD2
                                        k = k + 1
                                    Else
                                        If wLTYPEy = "HD" Then

                                            ReDim Preserve pObj.Def(60, k + 1)
                                            ReDim Preserve pObj.DefNo(k + 1)
                                            pObj.DefNo(k) = k

                                            For j = 0 To 59
                                                pObj.Def(j, k) = pObj.Def(j, y)
                                            Next
                                            pObj.Def(1, k) = wlgno
                                            l = l + 1
                                            pObj.Def(2, k) = l

                                            If tdd <> NVL(pObj.Def(44, y), 0) Then
                                                wUbD2 = wUbD2 + 1
                                                tdd = NVL(pObj.Def(44, y), 0)
                                            End If
                                            pObj.Def(44, k) = wUbD2
                                            k = k + 1
                                        End If
                                    End If
                                End If
                                ' Blanking fields 0–2 leaves the column in place but drops it from
                                ' the component. The selected room itself is blanked the same way
                                ' after the Select.
                                pObj.Def(0, y) = Nothing
                                pObj.Def(1, y) = Nothing
                                pObj.Def(2, y) = Nothing

                            Else
                                Exit For
                            End If

                        End If

                    Next

            End Select

            pObj.Def(0, pObj.G_CurParts(i)) = Nothing
            pObj.Def(1, pObj.G_CurParts(i)) = Nothing
            pObj.Def(2, pObj.G_CurParts(i)) = Nothing

        Next
        ' Draw points of the header are recomputed only once its box and attributes are final.
        setDrawPoints(pObj.Def, wUbD1)
        ' The saved label becomes a TX record under number wlgno + 1 with sequence 1. Its field 36
        ' is set to the chosen room name, or to an empty string when the name was missing.
        If IsNothing(wTHeyaDef(0, 0)) = False Then
            ReDim Preserve pObj.Def(60, k + 1)
            ReDim Preserve pObj.DefNo(k + 1)
            pObj.DefNo(k) = k
            For j = 0 To 59
                pObj.Def(j, k) = wTHeyaDef(j, 0)
            Next
            pObj.Def(0, k) = Space(2) & "TX"
            pObj.Def(1, k) = wlgno + 1
            pObj.Def(2, k) = 1
            If wColMsg = "不明" Then wColMsg = ""
            pObj.Def(36, k) = wColMsg

            ' Field 33 keeps its first three characters and ends in 0, with 0000 used when it is
            ' empty. For example, 1234 becomes 1230.
            pObj.Def(33, k) = CStr(NVL(pObj.Def(33, k), "0000")).Substring(0, 3) & "0"

            setDrawPoints(pObj.Def, k)
        End If
        ' setFrontTgJs runs after all records are rewritten, and Refresh then repaints the canvas.
        setFrontTgJs(pObj)

        wg = New classGDI()

        wg = Nothing
        pObj.Refresh()
    End Sub

    ''' <summary>
    ''' When setSelectDef returns Nothing, the function ends and returns an empty RectangleF.
    ''' Otherwise the area's corners are turned into screen coordinates and padded by 10 pixels on
    ''' each side. For example, X corners 100 and 150 at zoom 2 give a width of 50 × 2 + 20 = 120.
    ''' </summary>
    Public Function getRedrawRegion(ByVal pObj As MainCanbus, ByVal pDef As Object, ByVal pPos() As Object, ByVal pZoom As Single) As RectangleF
        Dim wPb1 As Object = setSelectDef(pDef, pPos)

        If IsNothing(wPb1) = True Then Exit Function

        Dim wPa() As PointF = getDefArea(wPb1)
        Dim w1 As Single = getScrPosFromDef_X(pObj, pZoom, wPa(0).X) - 10
        Dim w2 As Single = getScrPosFromDef_Y(pObj, pZoom, wPa(0).Y) - 10
        Dim w3 As Single = Math.Abs(wPa(1).X - wPa(0).X) * pZoom + 20
        Dim w4 As Single = Math.Abs(wPa(1).Y - wPa(0).Y) * pZoom + 20


        Return New RectangleF(w1, w2, w3, w4)
    End Function

    ''' <summary>選択オブジェクトと、それに続く同じ種類の子コンポーネントを抽出して返す。
    ''' </summary>
    Public Function setSelectDef(ByVal pDef As Object, ByVal pPos() As Object) As Object
        ' Positions are read from last to first, skipping Nothing entries. Each selected record is
        ' copied together with the following non-empty records whose left type equals its right
        ' type. Copying stops at the first mismatch or before the last column.
        If pPos.Length < 1 Then Return Nothing
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim wUbD1 As Integer = UBound(pDef, 2)
        Dim wNum As Integer
        Dim wNam As String = ""
        Dim wObj(,) As Object
        ReDim wObj(60, wUbD1)
        wNum = -1

        For i = pPos.Length - 1 To 0 Step -1
            If IsNothing(pPos(i)) = False Then
                wNam = getDefType("R", pDef, CInt(pPos(i)))
                wNum = wNum + 1
                For j = 0 To 59
                    wObj(j, wNum) = pDef(j, CInt(pPos(i)))
                Next
                For k = CInt(pPos(i)) + 1 To wUbD1 - 1
                    If IsNothing(pDef(0, k)) = False Then
                        If wNam <> getDefType("L", pDef, k) Then
                            Exit For
                        Else
                            wNum = wNum + 1
                            For j = 0 To 59
                                wObj(j, wNum) = pDef(j, k)
                            Next

                        End If
                    End If
                Next

            End If
        Next
        ' Trimming to wNum + 1 keeps one empty trailing column after the copies. If every position
        ' is Nothing, wNum stays -1 and a single empty column is returned.
        ReDim Preserve wObj(60, wNum + 1)
        Return wObj
    End Function

    Public Function getDefArea(ByVal pDef As Object) As PointF()
        ' Delegates with the margin on and the two fixed 10000 arguments.
        Return getDefArea(pDef, True, 10000, 10000)
    End Function

    ''' <summary>
    ''' The position comes from the first corner as returned, and the size comes from absolute
    ''' differences. For example, corners 10,20 and 40,5 give X 10, Y 20, width 30 and height 15.
    ''' </summary>
    Public Function getDefAreaR(ByVal pDef As Object, ByVal pMargin As Boolean) As RectangleF
        Dim wa() As PointF = getDefArea(pDef, pMargin, 10000, 10000)
        Dim w As RectangleF
        w.X = wa(0).X
        w.Y = wa(0).Y
        w.Width = Math.Abs(wa(1).X - wa(0).X)
        w.Height = Math.Abs(wa(1).Y - wa(0).Y)
        Return w
    End Function
#End Region


End Class
#End Region
