' Turns a link's definition rows and point lists into polygon outlines for collision testing and
' into drawn shapes. getOutlinePoints widens a polyline into one rectangle per segment and mitres
' neighbouring rectangles together. getDefPolygon gathers consecutive definition rows from pPos
' into rings of absolute points. drawTgBW, drawPolygonWall and drawPolyLine set pen and brush on
' the shared classGDI before drawing. pDef is a two-dimensional array indexed as (column, row).
Option Strict Off
Option Explicit On
Imports jp.co.act.graphics
Imports jp.co.act.common
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region "2007.02.06 衝突判定用"
#Region "ポリゴンの頂点を取得する"
    ''' <remarks>ポリゴンの頂点を取得する</remarks>
    Public Function getOutlinePoints(ByVal GDI As classGDI, ByVal pPoint() As PointF, ByVal pWidth As Single, ByVal bSW As Boolean) As PointF()()
        ' Holds the crossing point of two rectangle edges, used to join neighbouring rectangles.
        Dim Kouten As PointF
        Dim iEnd As Integer = pPoint.Length - 1
        Dim idx As Integer
        ' One slot per input point, but only the first iEnd slots get a rectangle, one per
        ' segment, so slot iEnd stays Nothing; a single point yields no rectangle.
        Dim ret(iEnd)() As PointF
        Dim stPos As Int16
        Dim edPos As Int16
        ' 座標軸に対して平行に囲む四角を取得
        For idx = 1 To iEnd '# Ch 0 => 1 ' 2007.02.01 
            stPos = idx - 1
            edPos = idx
            ' Below, corners 1–2 and 0–3 of each rectangle form the two edges that are intersected
            ' with the matching edges of the neighbouring rectangle.
            ret(idx - 1) = GDI.GetLineRect(pPoint(stPos), pPoint(edPos), pWidth)

        Next
        ' 線の方向が同じの場合、or 結合する(でない場合、尖る)
        For idx = 0 To iEnd - 1


            ' The first rectangle has no predecessor, so it is joined to the last rectangle only
            ' when bSW is set; for points A,B,C,A this mitres rectangle 0 to rectangle 2 at A.
            If idx = 0 Then


                ' スペースがあったら結合する

                If bSW = True Then ' 2007.02.01

                    Kouten = GDI.getKouten(ret(idx)(1), ret(idx)(2), ret(iEnd - 1)(1), ret(iEnd - 1)(2)) ' 2007.02.01 
                    If Kouten.IsEmpty = False Then ' 2007.02.01 
                        ' Both rectangles take the same crossing point so their edges meet
                        ' exactly; an empty result from getKouten leaves the corners as
                        ' GetLineRect made them.
                        ret(idx)(1) = Kouten : ret(iEnd - 1)(2) = Kouten ' 2007.02.01 
                    End If

                    Kouten = GDI.getKouten(ret(idx)(0), ret(idx)(3), ret(iEnd - 1)(0), ret(iEnd - 1)(3)) ' 2007.02.01 
                    If Kouten.IsEmpty = False Then ' 2007.02.01 
                        ret(idx)(0) = Kouten : ret(iEnd - 1)(3) = Kouten ' 2007.02.01 
                    End If


                End If

            Else

                ' Each later rectangle is mitred to the previous one; for A,B,C, idx 1 moves
                ' corner 1 of the B–C rectangle and corner 2 of the A–B rectangle onto their
                ' crossing near B.
                Kouten = GDI.getKouten(ret(idx)(1), ret(idx)(2), ret(idx - 1)(1), ret(idx - 1)(2)) ' 2007.02.01 
                If Kouten.IsEmpty = False Then ' 2007.02.01 
                    ret(idx)(1) = Kouten : ret(idx - 1)(2) = Kouten ' 2007.02.01 
                End If

                ' Same join for the opposite edge, updating corner 0 here and corner 3 of the
                ' previous rectangle.
                Kouten = GDI.getKouten(ret(idx)(0), ret(idx)(3), ret(idx - 1)(0), ret(idx - 1)(3)) ' 2007.02.01 
                If Kouten.IsEmpty = False Then ' 2007.02.01 
                    ret(idx)(0) = Kouten : ret(idx - 1)(3) = Kouten ' 2007.02.01 
                End If


            End If
        Next

        Return ret


    End Function
#End Region
#End Region

#Region "DEFのタイプに合わせたポイントに応じたポリゴンを作る"
    ''' <summary>
    ''' Draws a black-outlined, white-filled quadrilateral from columns 50–57 of row pPos, scaled by
    ''' pZoom and placed at pLoc, and returns the Region from drawPolygon.
    ''' </summary>
    Function drawTgBW(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As Drawing.Region
        Dim Rc() As PointF

        GDI.setPenColor(Color.Black)
        GDI.setPenStyle(DashStyle.Solid)
        GDI.setPenCap(1, 1, 1)
        GDI.setBrush(Color.White)
        ' Width comes from column 18 through getPenWidth, 0 when the column is null, then scaled
        ' by pZoom.
        GDI.setPenWidth(getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom)


        ReDim Rc(3)
        ' The ring order is (50,51), (54,55), (52,53), (56,57), so columns 54/55 come second, not
        ' 52/53.
        Rc(0).X = pDef(50, pPos) * pZoom : Rc(0).Y = pDef(51, pPos) * pZoom
        Rc(1).X = pDef(54, pPos) * pZoom : Rc(1).Y = pDef(55, pPos) * pZoom
        Rc(2).X = pDef(52, pPos) * pZoom : Rc(2).Y = pDef(53, pPos) * pZoom
        Rc(3).X = pDef(56, pPos) * pZoom : Rc(3).Y = pDef(57, pPos) * pZoom
        drawTgBW = GDI.drawPolygon(RegionSW, True, pLoc, Rc)
    End Function
#End Region

#Region "ポリゴンに円の部分を含んでいる場合、基点複数のポリゴンを作る"
    ''' <summary>
    ''' Each run of HD rows sharing a column 44 value becomes one ring, and each RW row becomes one
    ''' ring built by getRoundPoint. Scanning stops at the first row whose L type is outside the
    ''' listed set or whose R type is neither HD nor RW; rows with a null column 0 are skipped.
    ''' </summary>
    Public Function getDefPolygon(ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer) As PointF()()
        ' Starts with one empty slot, so when no row matches the caller gets a one-element array
        ' holding Nothing.
        Dim ret(0)() As PointF
        Dim RetIdx As Integer = 0
        Dim idx As Integer
        Dim jdx As Integer
        Dim iEnd As Integer
        Dim Rc(0) As PointF
        Dim buff() As PointF
        Dim stPoint1 As String
        Dim stPoint2 As String
        ' The -999 start makes the first HD row open a new group unless its column 44 is also
        ' -999.
        Dim HD As Short = -999
        Dim x2 As Single, y2 As Single

        iEnd = UBound(pDef, 2)
        jdx = 0

        stPoint1 = getDefType("R", pDef, pPos)

        For idx = pPos To iEnd
            If IsNothing(pDef(0, idx)) = False Then
                stPoint1 = getDefType("L", pDef, idx)
                stPoint2 = getDefType("R", pDef, idx)

                If stPoint1 <> "XY" And stPoint1 <> "ZG" And stPoint1 <> "TG" And stPoint1 <> "JS" And stPoint1 <> "MK" And stPoint1 <> "SW" Then Exit For


                If stPoint2 = "HD" Then
                    ' A changed column 44 value closes the running ring. Example: HD rows with
                    ' column 44 = 1, 1, 2 give [start1, start2, end2] when row 3 arrives; row 3
                    ' then starts [start3], closed with end3 after the loop.
                    If NVL(pDef(44, idx), 0) <> HD Then
                        ' 円のポイントが終わった場合
                        If jdx > 0 Then
                            ReDim Preserve Rc(jdx)
                            ' The last row's end point is appended so the ring ends where its
                            ' final segment ends.
                            Rc(jdx).X = Round(pLoc.X + x2, 2)
                            Rc(jdx).Y = Round(pLoc.Y + y2, 2)
                            ReDim Preserve ret(RetIdx)
                            ret(RetIdx) = Rc
                            RetIdx = RetIdx + 1
                        End If

                        jdx = 0
                        HD = NVL(pDef(44, idx), 0)
                    End If

                    ReDim Preserve Rc(jdx)
                    ' HD points are rounded to two decimals; RW points are not.
                    Rc(jdx).X = Round(pLoc.X + pDef(50, idx) * pZoom, 2)
                    Rc(jdx).Y = Round(pLoc.Y + pDef(51, idx) * pZoom, 2)
                    ' Only the latest end point is kept; earlier rows' end points are never added
                    ' to the ring.
                    x2 = pDef(52, idx) * pZoom
                    y2 = pDef(53, idx) * pZoom

                    ' 円のポイント
                    jdx = jdx + 1
                ElseIf stPoint2 = "RW" Then
                    ' 四角の部分
                    ReDim buff(2)
                    buff(0).X = pLoc.X + pDef(50, idx) * pZoom : buff(0).Y = pLoc.Y + pDef(51, idx) * pZoom
                    buff(1).X = pLoc.X + pDef(52, idx) * pZoom : buff(1).Y = pLoc.Y + pDef(53, idx) * pZoom
                    buff(2).X = pLoc.X + pDef(54, idx) * pZoom : buff(2).Y = pLoc.Y + pDef(55, idx) * pZoom
                    ReDim Preserve ret(RetIdx)
                    ' The three RW points go through getRoundPoint with True, and its result
                    ' becomes a ring of its own.
                    ret(RetIdx) = getRoundPoint(buff, True)
                    RetIdx = RetIdx + 1
                    Erase buff
                Else
                    Exit For
                End If
            End If
        Next

        ' Closes the group still open when the scan ends, the same way as a column 44 change does.
        If jdx > 0 Then
            ReDim Preserve Rc(jdx)
            Rc(jdx).X = Round(pLoc.X + x2, 2)
            Rc(jdx).Y = Round(pLoc.Y + y2, 2)
            ReDim Preserve ret(RetIdx)
            ret(RetIdx) = Rc
        End If

        Return ret
    End Function
#End Region

#Region "風除室内のポリゴンを作る"
    ''' <summary>
    ''' Fills the rings in pPoint, which are drawn from the origin as absolute points, draws the
    ''' openings of the same wall over them, then strokes the frame or marks the vertices depending
    ''' on column 28. Always returns Nothing.
    ''' </summary>
    Function drawPolygonWall(ByVal pObj As Object, ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer, ByVal pPoint()() As PointF) As Drawing.Region
        Dim idx As Integer
        Dim frameWidth As Single
        Dim ret() As Drawing.Region
        Dim pSW As Boolean
        Dim iEnd As Integer
        Dim jdx As Integer
        Dim keyCnt As Integer
        Dim kdx As Integer

        frameWidth = NVL(pDef(33, pPos), 0)
        ' Frame width from column 33; zero, negative or null falls back to 1 before zoom.
        If frameWidth <= 0 Then frameWidth = 1

        ' 色、傾きを取得し、Penを引く
        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        GDI.setPenCap(1, 1, 1)

        ' 線幅が0の場合とそうでない場合で変える
        If NVL(pDef(28, pPos), 0) = 1 Then
            ' Column 28 = 1 outlines the fill with a one-unit pen scaled by Gzoom and pZoom; every
            ' other case fills with width 0 and strokes the frame later.
            GDI.setPenWidth(1 * Gzoom * pZoom)
        ElseIf UBound(pPoint, 1) >= 1 Then
            ' 枠線を穴を開けていれない場合、線幅0
            GDI.setPenWidth(0)
        Else
            GDI.setPenWidth(0)
        End If


        ' ポリゴンを描き、開口部を塗りつぶす
        ret = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), New PointF(0, 0), pPoint)

        ' Openings are drawn only when column 49 is positive; ret keeps the filled regions for
        ' drawFrameRegion below.
        If NVL(pDef(49, pPos), 0) > 0 Then
            iEnd = UBound(pDef, 2)

            pSW = True

            ' A non-empty column 41 sets pSW False, which also requires an opening's column 1 to
            ' match this row's, and pSW is passed on to drawRect and drawHeya.
            If NVL(pDef(41, pPos), "") <> "" Then pSW = False

            For idx = 1 To iEnd - 1
                ' Rows are visited through MainCanbus.DefNo, positions 1 through iEnd-1 only.
                jdx = CType(pObj, MainCanbus).DefNo(idx)
                If IsNothing(pDef(0, jdx)) = False Then
                    '壁名称の頭（例/1F SW 1-1）と距離が同じまでの開口部のみ
                    If CInt(NVL(pDef(49, pPos), "0")) = CInt(NVL(pDef(49, jdx), "0")) Then
                        '開口部を取得してに描く
                        If pSW = False And pDef(1, pPos) <> pDef(1, jdx) Then Continue For

                        ' iCount is saved and restored so drawing an opening leaves it unchanged.
                        keyCnt = iCount
                        Dim defType As String = getDefType("R", pDef, jdx)

                        If defType = "RC" Then 'RC:四角形 
                            ' Results go to the member array Rc, indexed by definition row.
                            Rc(jdx) = drawRect(GDI, pSW, pLoc, pZoom, pDef, jdx)
                        ElseIf defType = "ZG" OrElse defType = "SW" Then 'ZG:換気扇 SW:スイッチ
                            Rc(jdx) = drawHeya(pObj, GDI, pSW, pLoc, pZoom, pDef, Nothing, jdx)
                        End If
                        iCount = keyCnt
                    End If
                End If
            Next
        End If

        If NVL(pDef(28, pPos), 0) <> 1 Then
            If UBound(pPoint, 1) >= 1 Then
                ' With more than one ring, drawFrameRegion strokes the frame from all rings
                ' together with the filled regions in ret; with one ring only the outline is
                ' stroked.
                GDI.setPenWidth(frameWidth * pZoom)

                ' 枠に入る開口部の四角を含めて、ポリゴンを描く
                kdx = GDI.drawFrameRegion(New PointF(0, 0), pPoint, ret)
            Else
                GDI.setPenWidth(frameWidth * pZoom)
                ' ポリゴンの枠を出力
                GDI.drawPolygon(True, False, New PointF(0, 0), pPoint)
            End If
        End If

        ' 頂点に●をつける
        If NVL(pDef(28, pPos), 0) = 1 Then
            GDI.setBrush(getDefColor("L", pPos, pDef, False))

            ' Each vertex of the first ring gets a filled dot of half-size 5 × Gzoom × pZoom; with
            ' Gzoom 1 and pZoom 2 it spans 20 units centred on the vertex.
            For jdx = 0 To pPoint(0).Length - 1
                GDI.drawCircle(False, New PointF(0, 0),
                New PointF(pPoint(0)(jdx).X - 5 * Gzoom * pZoom, pPoint(0)(jdx).Y - 5 * Gzoom * pZoom),
                New PointF(pPoint(0)(jdx).X + 5 * Gzoom * pZoom, pPoint(0)(jdx).Y + 5 * Gzoom * pZoom),
                New PointF(pPoint(0)(jdx).X - 5 * Gzoom * pZoom, pPoint(0)(jdx).Y + 5 * Gzoom * pZoom),
                New PointF(pPoint(0)(jdx).X + 5 * Gzoom * pZoom, pPoint(0)(jdx).Y - 5 * Gzoom * pZoom))
            Next
        End If

        ret = Nothing

        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Fills the points as a polygon when there are more than two, then strokes each segment
    ''' separately so only the outer ends carry the definition's start and end caps. The returned
    ''' Region comes from the fill alone; Nothing input returns Nothing before any pen change.
    ''' </summary>
    Function drawPolyLine(ByVal GDI As classGDI, ByVal RegionSW As Boolean, ByVal pLoc As PointF, ByVal pZoom As Single, ByVal pDef As Object, ByVal pPos As Integer, ByVal pPoint() As PointF) As Drawing.Region
        Dim idx As Integer

        If IsNothing(pPoint) Then
            Return Nothing
        End If

        GDI.setPenColor(getDefColor("L", pPos, pDef, bColor))
        GDI.setPenStyle(getDefLineStyle(pPos, pDef))
        ' Width 0 for the fill pass; the real width from column 18 is set afterwards.
        GDI.setPenWidth(0)

        If pPoint.Length > 2 Then
            drawPolyLine = GDI.drawPolygon(RegionSW, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, pPoint)
        Else
            drawPolyLine = Nothing
        End If

        GDI.setPenWidth(getPenWidth(NVL(pDef(18, pPos), 0)) * pZoom)
        ' 鉄塔(X, TW)の場合は複数の線を描く
        If pPoint.Length > 1 Then
            For idx = 1 To pPoint.Length - 1
                ' With exactly two points the single segment gets both the start cap and the
                ' end cap from the definition.
                If idx = 1 And idx = pPoint.Length - 1 Then
                    GDI.setPenCap(getDefLineStyles("startCap", pPos, pDef), getDefLineStyles("endCap", pPos, pDef), 1)
                ElseIf idx = 1 Then
                    ' First segment: definition start cap, cap style 3 where it meets the next
                    ' segment.
                    GDI.setPenCap(getDefLineStyles("startCap", pPos, pDef), 3, 1)
                ElseIf idx = pPoint.Length - 1 Then
                    GDI.setPenCap(3, getDefLineStyles("endCap", pPos, pDef), 1)
                Else
                    ' Inner segments use cap style 3 at both ends.
                    GDI.setPenCap(3, 3, 1)
                End If

                GDI.drawLine(False, pLoc, pPoint(idx - 1).X, pPoint(idx - 1).Y, pPoint(idx).X, pPoint(idx).Y)
            Next
        End If
    End Function

End Class
