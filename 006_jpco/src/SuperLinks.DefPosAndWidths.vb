' Ordering, geometry and width helpers for the canvas's object table Def, a two-dimensional array
' with one column per drawn object, reached through the DefNo list and the selection list
' G_CurParts. setDefPos sorts objects and renumbers their row 1 values, and setPosWall inserts or
' clears a JS column beside selected objects while keeping DefNo and G_CurParts consistent. The
' two width setters rewrite a width row and recompute points through setDrawPoints. getDBColName
' and getDBColBase collect database column names over ODBC. setPosWall reads the canvas's
' iWallWidth, which setDefWallWidth keeps in step.
Imports classActSub
Imports classMentForm
Imports classDB
Imports System.Data.Odbc

Partial Public Class SuperLinks
    Inherits comMDIForm

    '座標から外接する四角形を求める
    Private Function getEdgeRect(ByVal pPoint() As PointF) As PointF()

        ' Returns four corners: index 0 holds the minimum X and Y, 1 the maximum, 2 is (minX,
        ' maxY) and 3 is (maxX, minY); for points (10,5) and (3,20) the result is (3,5), (10,20),
        ' (3,20), (10,5).
        Dim i As Integer
        Dim rPoint() As PointF

        ' The minimum is seeded very high and the maximum at 0, so with no points these seeds come
        ' back unchanged, and the maximum corner never drops below 0.
        rPoint = New PointF() {New PointF(100000000, 100000000), _
                            New PointF(0, 0), _
                            New PointF(0, 0), _
                            New PointF(0, 0)}

        For i = 0 To pPoint.Length - 1

            If rPoint(0).X > pPoint(i).X Then
                rPoint(0).X = pPoint(i).X
            End If

            If rPoint(0).Y > pPoint(i).Y Then
                rPoint(0).Y = pPoint(i).Y
            End If

            If rPoint(1).X < pPoint(i).X Then
                rPoint(1).X = pPoint(i).X
            End If

            If rPoint(1).Y < pPoint(i).Y Then
                rPoint(1).Y = pPoint(i).Y
            End If

        Next

        rPoint(2).X = rPoint(0).X
        rPoint(2).Y = rPoint(1).Y
        rPoint(3).X = rPoint(1).X
        rPoint(3).Y = rPoint(0).Y

        Return rPoint

    End Function

    '初期位置順にソート
    Public Function setDefPos(ByVal pKbn As Short, _
                            ByVal pDefNo() As Integer, _
                            ByVal pDef As Object, _
                            ByVal pTargetNo() As Integer, _
                            ByVal pCbs As Short _
                            ) As Integer()

        ' Builds one SortClass entry per listed row, orders them with SortClass's own comparison,
        ' then hands out group numbers; pDef is an array reached through an Object, so writes to
        ' pDef(1, ...) change the caller's table.
        Dim sortAry As New ArrayList

        Dim i As Integer
        Dim iArrow As Integer
        Dim iData As Integer
        Dim iBuf As Integer
        Dim arrowFlg As Short
        Dim rPosNo() As Integer
        Dim strType As String

        '初期位置を配列に保持
        For iArrow = 0 To UBound(pDefNo) - 1
            '物体が未定義の場合、末端にする
            If IsNothing(pDef(0, pDefNo(iArrow))) Then
                ' Rows with nothing in row 0 get the fixed first value 999999 and -1 for the next
                ' two; typed rows below get -9 to -6 the same way, so their placement rests on
                ' that first value alone.
                sortAry.Add(New SortClass(999999, -1, -1, pDefNo(iArrow)))
            Else
                '物体タイプを取得
                strType = CType(pDef(0, pDefNo(iArrow)), String).Substring(2, 2)
                '送り線の場合、末端にする
                If strType = "SZ" Then
                    ' The type is the third and fourth characters of the row 0 text, so that text
                    ' must be at least four characters long or Substring throws.
                    sortAry.Add(New SortClass(-9, -1, -1, pDefNo(iArrow)))
                ElseIf strType = "UP" Then
                    sortAry.Add(New SortClass(-8, -1, -1, pDefNo(iArrow)))
                ElseIf pCbs = 4 And _
                        (strType = "TG" Or strType = "JS" Or strType = "MK" Or strType = "XY") Then
                    '間仕切り、壁線、連結、マークの場合、一番末端にする
                    sortAry.Add(New SortClass(-7, -1, -1, pDefNo(iArrow)))
                ElseIf pCbs = 4 And strType = "BW" Then
                    'マップ・壁紙ツールバーの場合
                    sortAry.Add(New SortClass(-6, -1, -1, pDefNo(iArrow)))
                Else
                    ' The first value is 0 unless the row's pDef(1) value appears in pTargetNo, in
                    ' which case it is pKbn; e.g. with pKbn 2 and pTargetNo {5, 9, x}, a row whose
                    ' pDef(1) is 9 gets 2.
                    arrowFlg = 0
                    '初期化対象かどうか判定
                    For iData = 0 To UBound(pTargetNo) - 1
                        If pTargetNo(iData) = pDef(1, pDefNo(iArrow)) Then
                            arrowFlg = pKbn
                            Exit For
                        End If
                    Next
                    sortAry.Add(New SortClass(arrowFlg, _
                                            pDef(1, pDefNo(iArrow)), _
                                            pDef(2, pDefNo(iArrow)), _
                                            pDefNo(iArrow)))
                End If
            End If
        Next

        sortAry.Sort()
        ReDim rPosNo(UBound(pDefNo))
        iData = 0
        ' iBuf starts at -999 so the first sorted entry always opens group 1; after that the
        ' number rises only when key2 differs from the previous entry, e.g. key2 values 3, 3, 7 in
        ' sorted order become 1, 1, 2.
        iBuf = -999
        i = 0
        For Each s As SortClass In sortAry

            '重複する座標には同じ番号を振る
            If iBuf <> s.key2 Then
                '異なる場合
                iData += 1
                iBuf = s.key2
            End If
            pDef(1, s.pos) = iData

            ' rPosNo lists row indices in sorted order; it has one more slot than the loop fills,
            ' so its last slot stays 0.
            rPosNo(i) = s.pos
            i += 1
        Next

        Return rPosNo

    End Function

    ''' <summary>
    ''' With pKbn True, each selected object whose right-hand type is LI, RC, CI, CR or ZG gets a
    ''' new JS column at its index and moves one column right; with pKbn False, each selected JS
    ''' column flagged in row 36 is emptied and its follower's type restored.
    ''' </summary>
    Public Function setPosWall(ByVal pObj As MainCanbus, ByVal pKbn As Boolean)

        Dim i As Integer
        Dim iArrow As Integer
        Dim iNo As Integer
        Dim strWallType As String
        Dim ub As Integer
        Dim iNewArrow As Integer
        Dim strType As String

        For i = 0 To UBound(pObj.G_CurParts) - 1
            iNewArrow = pObj.G_CurParts(i)
            strWallType = getDefType("R", pObj.Def, iNewArrow)

            If pKbn = True Then
                Select Case strWallType
                    Case "LI", "RC", "CI", "CR", "ZG"
                        '配列を広げる
                        ub = UBound(pObj.Def, 2)
                        ' Growing Def keeps rows 0 to 60, but the loop copies only rows 0 to 59;
                        ' it walks backwards so no column is overwritten before it is copied one
                        ' place right.
                        ReDim Preserve pObj.Def(60, ub + 1)
                        ReDim Preserve pObj.DefNo(ub + 1)

                        iNo = -1
                        For iArrow = ub To 2 Step -1

                            '１つ後にシフトする
                            If iArrow >= iNewArrow + 1 Then
                                For iData As Integer = 0 To 59
                                    pObj.Def(iData, iArrow) = pObj.Def(iData, iArrow - 1)
                                Next
                            End If
                            ' DefNo entries are copied one slot right until the copied value
                            ' equals iNewArrow; iNo marks the slot before it, which keeps
                            ' iNewArrow and so names the inserted column, e.g. {0,1,2,3,4} with
                            ' iNewArrow 2 becomes {0,1,2,2,3} here and {0,1,2,3,4} after the next
                            ' loop.
                            If iNo = -1 Then
                                pObj.DefNo(iArrow) = pObj.DefNo(iArrow - 1)
                                If iNewArrow = pObj.DefNo(iArrow) _
                                    And iNo = -1 Then
                                    iNo = iArrow - 1
                                End If
                            End If
                        Next
                        '前方の物体も１つシフトする
                        For iArrow = 0 To ub
                            ' Every other reference at or past iNewArrow rises by one so it still
                            ' points at the same object after the shift.
                            If iNewArrow <= pObj.DefNo(iArrow) And _
                                iArrow <> iNo Then
                                '対象を１つシフト
                                pObj.DefNo(iArrow) += 1
                            End If
                        Next

                        '後方の仕切り線も１つシフトする
                        For iNo = i + 1 To UBound(pObj.G_CurParts) - 1
                            ' Later selections move the same way so the outer loop still reaches
                            ' their objects; iNo is reused here as a plain counter.
                            If iNewArrow <= pObj.G_CurParts(iNo) Then
                                '１つシフトする
                                pObj.G_CurParts(iNo) += 1
                            End If
                        Next

                        ' The inserted column gets two leading spaces before JS, the canvas wall
                        ' width in row 33 and "1" in row 36, which is the flag the pKbn False
                        ' branch checks before undoing it.
                        pObj.Def(0, iNewArrow) = Space(2) & "JS"
                        pObj.Def(33, iNewArrow) = pObj.iWallWidth
                        pObj.Def(42, iNewArrow) = "0"
                        pObj.Def(25, iNewArrow) = ""
                        pObj.Def(36, iNewArrow) = "1"
                        '追加する線の始点と終点が同じかを判定
                        If pObj.Def(3, iNewArrow) = pObj.Def(5, iNewArrow) Then
                            pObj.Def(5, iNewArrow) += 8
                        End If
                        If pObj.Def(4, iNewArrow) = pObj.Def(6, iNewArrow) Then
                            pObj.Def(6, iNewArrow) += 8
                        End If

                        '後の線に種別を設定する
                        pObj.Def(0, iNewArrow + 1) = "JS" & strWallType
                        '後の部屋には連番を振らない
                        pObj.Def(2, iNewArrow + 1) += 1
                        pObj.Def(43, iNewArrow + 1) = Nothing

                        If strWallType = "ZG" Then
                            '後の部屋にHDを連結する
                            For iNo = iNewArrow + 2 To UBound(pObj.DefNo) - 1
                                ' Following columns whose left-hand type is ZG become JSHD,
                                ' stopping at the first one that is not.
                                If strWallType <> getDefType("L", pObj.Def, iNo) Then
                                    Exit For
                                Else
                                    pObj.Def(0, iNo) = "JSHD"
                                    pObj.Def(2, iNo) += 1
                                    pObj.Def(43, iNo) = Nothing
                                End If
                            Next
                        End If

                End Select
                '線の座標を算出し直す
                setDrawPoints(pObj.Def, iNewArrow)

            Else
                Select Case strWallType
                    Case "JS"
                        ' Only JS columns carrying the row 36 flag set on insertion are undone:
                        ' the follower gets its right-hand type behind two spaces, and rows 0, 1,
                        ' 2 and 43 of the JS column are cleared while the column itself stays in
                        ' Def.
                        If pObj.Def(36, iNewArrow) = "1" Then
                            strType = getDefType("R", pObj.Def, iNewArrow + 1)
                            pObj.Def(0, iNewArrow + 1) = Space(2) & strType
                            pObj.Def(0, iNewArrow) = Nothing
                            pObj.Def(1, iNewArrow) = Nothing
                            pObj.Def(2, iNewArrow) = Nothing
                            pObj.Def(43, iNewArrow) = Nothing
                            If strType = "ZG" Then
                                '後の部屋にHDを連結する
                                For iNo = iNewArrow + 2 To UBound(pObj.DefNo) - 1
                                    ' Following columns whose right-hand type is HD become ZGHD,
                                    ' stopping at the first one that is not.
                                    If "HD" <> getDefType("R", pObj.Def, iNo) Then
                                        Exit For
                                    Else
                                        pObj.Def(0, iNo) = "ZGHD"
                                    End If
                                Next
                            End If
                        End If

                End Select
                '線の座標を算出し直す
                setDrawPoints(pObj.Def, iNewArrow + 1)
            End If
        Next

    End Function

    'DB列情報を取得
    Public Function getDBColName(ByVal pTblName As String, _
                                ByVal pCONN As OdbcConnection) As String()

        ' rCol starts with one empty slot and getDBColBase appends after the existing length, so
        ' names start at index 1; the 売買_建物 names come before 売買_部屋, and an unknown pTblName
        ' returns only the empty slot.
        Dim rCol(0) As String

        Select Case pTblName
            Case "売買"
                ' The result must be reassigned because ReDim Preserve in getDBColBase builds a
                ' new array rather than growing the one passed in.
                rCol = getDBColBase(rCol, "売買_建物", pCONN)
                rCol = getDBColBase(rCol, "売買_部屋", pCONN)
            Case "賃貸"
                rCol = getDBColBase(rCol, "賃貸_建物", pCONN)
                rCol = getDBColBase(rCol, "賃貸_部屋", pCONN)
            Case "自社"
                rCol = getDBColBase(rCol, "T_自社マスタ", pCONN)
        End Select

        Return rCol

    End Function
    'DB列情報を取得
    Public Function getDBColBase(ByVal pTbl() As String, _
                                ByVal pTblName As String, _
                                ByVal pCONN As OdbcConnection) As String()

        '-----------------------------------------------------------------------------------
        '   機能    :   ＤＢ検索
        '
        '   機能説明:   テーブルの列名を取得するサブルーチン
        '-----------------------------------------------------------------------------------
        Dim strSQL As String
        Dim instSQL As OdbcCommand
        Dim strDr As OdbcDataReader = Nothing

        ' SELECT * runs only to read the result's schema, with FieldCount and GetName giving each
        ' column name; there is no Catch, so ODBC errors reach the caller.
        Try
            'SQL文設定
            strSQL = "SELECT * FROM " & New OdbcCommandBuilder().QuoteIdentifier(pTblName, pCONN)

            'アクセスオブジェクト生成
            instSQL = New OdbcCommand(strSQL, pCONN)
            strDr = CType(instSQL.ExecuteReader(), OdbcDataReader)

            ' Appending starts at pTbl.Length, so existing entries are kept; a one-slot array and
            ' three columns give length 4 with names at 1 to 3.
            Dim col As Integer = pTbl.Length
            For cnt As Integer = 0 To strDr.FieldCount - 1
                ReDim Preserve pTbl(col)
                pTbl(col) = strDr.GetName(cnt)
                col += 1
            Next
            strDr.Close()    'クローズ
            Return pTbl

        Finally
            strDr = Nothing
        End Try
    End Function

    Public Sub setDefWallWidth(ByVal pObj As MainCanbus, ByVal pWidth As Integer)

        If IsNothing(pObj) = True Then
            Exit Sub
        End If

        Dim i As Integer
        Dim ub As Integer
        Dim strDefType As String

        ' Every column up to ub - 1 whose right-hand type is one of the listed line types gets
        ' pWidth in row 33 and has its points recalculated.
        ub = UBound(pObj.Def, 2)
        For i = 0 To ub - 1
            strDefType = getDefType("R", pObj.Def, i)
            If IsNothing(strDefType) = False Then
                If strDefType = "XY" Or _
                    strDefType = "WL" Or _
                    strDefType = "WW" Or _
                    strDefType = "PL" Or _
                    strDefType = "SW" Or _
                    strDefType = "RW" Or _
                    strDefType = "TG" Or _
                    strDefType = "JS" _
                    Then
                    pObj.Def(33, i) = pWidth
                    setDrawPoints(pObj.Def, i)
                End If
            End If
        Next

        ' Storing the width on the canvas too means JS lines that setPosWall inserts later use it;
        ' Refresh redraws with the new points.
        WALL_WIDTH = pWidth
        pObj.iWallWidth = pWidth
        pObj.Refresh()

    End Sub

    Public Sub setDefMapWidth(ByVal pObj As MainCanbus, ByVal pWidth As Integer)

        If IsNothing(pObj) = True Then
            Exit Sub
        End If

        Dim i As Integer
        Dim strDefType As String

        ' Unlike the wall setter, only the selected objects in G_CurParts change, and the width
        ' goes into row 30.
        For i = 0 To UBound(pObj.G_CurParts) - 1
            strDefType = getDefType("R", pObj.Def, pObj.G_CurParts(i))
            If IsNothing(strDefType) = False Then
                If strDefType = "RD" Or _
                    strDefType = "RS" Or _
                    strDefType = "RZ" Or _
                    strDefType = "RH" Or _
                    strDefType = "JR" Or _
                    strDefType = "DN" Or _
                    strDefType = "MN" Or _
                    strDefType = "RV" Or _
                    strDefType = "TN" Or _
                    strDefType = "BR" Or _
                    strDefType = "ST" _
                    Then
                    pObj.Def(30, pObj.G_CurParts(i)) = pWidth
                    setDrawPoints(pObj.Def, pObj.G_CurParts(i))
                End If
            End If
        Next

        ' iMapWidth is set through the MainCanbus type, so it is shared rather than tied to pObj.
        MainCanbus.iMapWidth = pWidth
        pObj.Refresh()

    End Sub

End Class
