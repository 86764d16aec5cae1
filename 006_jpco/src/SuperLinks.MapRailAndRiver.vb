' Draws elevation-view members as strips that follow a polyline, in four variants that share one
' pipeline. Each function reads three base points from pDef rows 50 to 55 and a width from row 30
' for column pPos. getWindPoint turns the points into a polyline, and getWindRgnPoint turns that
' polyline into a ring around it. The ring is drawn with drawPolygon, and the Region from that
' call is returned. The variants differ in what they draw over the ring: quads, cross ties, edge
' lines with a thick centre line, or edge lines with dashed inner lines. Option Strict Off allows
' pDef, typed Object, to be indexed as a two-dimensional array through late binding.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports jp.co.common.classMentForm
Imports jp.co.act.graphics

Partial Public Class SuperLinks
	Inherits comMDIForm
#Region "　■■ 立面図オブジェクト描画 ■■"
	''' <summary>
	''' 立面図の描画＝ラチス鉄塔
	'''　　接合しを表現するため、Y番号は辺×2（四角形を線で表す）
	''' </summary>
	Function drawMapJR(ByVal GDI As classGDI _
					 , ByVal RegionSW As Boolean _
					 , ByVal pObj As Object _
					 , ByVal pLoc As PointF _
					 , ByVal pZoom As Single _
					 , ByVal pDef As Object _
					 , ByVal pPos As Integer) As Region

		' 描画
		Dim vPenClr As Color = getDefColor("L", pPos, pDef, bColor)
		' Pen colour, style and caps are set on GDI first because the drawPolygon and drawLine
		' calls below take no pen of their own; resetting them here also clears any style left by
		' an earlier drawing, such as the dash from drawMapRV.
		GDI.setPenColor(vPenClr)
		GDI.setPenStyle(DashStyle.Solid)
		GDI.setPenCap(LineCap.Square, LineCap.Square, 1)

		Dim vBasePoint(2) As PointF
		' R内側ー上
		vBasePoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
		' Math.Round with 0 digits rounds midpoints to even, so a scaled coordinate of 12.5
		' becomes 12 and 13.5 becomes 14.
		vBasePoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
		' R内側ー下
		vBasePoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
		vBasePoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
		' R外側
		vBasePoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
		vBasePoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)

		' The polyline step grows with zoom here; a pZoom of 1.5 gives 18.
		Dim vPixSize As Single = 12 * pZoom
		Dim vWindPoint() As PointF = getWindPoint(GDI, vBasePoint, vPixSize)
		Dim vGraphPath As New GraphicsPath

		Try
			' 北向きの場合
			' 図形を生成
			' 四角形
			' 左上 -> 左下 -> 右下 -> 上
			Dim vWidth As Single
			' Half the member width from pDef row 30, scaled by both the global Gzoom and this
			' call's pZoom; for example 8 / 2 * 1 * 2 = 8.
			vWidth = pDef(30, pPos) / 2 * Gzoom * pZoom

			Dim vRgnWindPoint() As PointF
			' The loops below treat the ring as index 0, then indices 1 to n along one side, then
			' the remaining indices back along the other side, where n is vWindPoint.Length.
			vRgnWindPoint = getWindRgnPoint(GDI, vWindPoint, vWidth)
			GDI.setPenWidth(1)
			Dim vRegion As Region
			' The pen width is 1 here, unlike the other variants, so the ring outline is stroked
			' while setFillBrush supplies the fill; this call's Region is the function result.
			vRegion = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, vRgnWindPoint)

			' 束材の真ん中を引き抜く
			GDI.setBrush(Color.Black)

			' 線で図形を生成する
			Dim vNowLength As Integer = vWindPoint.Length
			Dim vPoint(3) As PointF
			Dim vNum As Integer
			' Steps by two, building one quad per pair of segments that joins ring points vNum+1
			' and vNum+2 on one side to their mirrors counted back from 2n; with n = 3 the quads
			' are (0,1,2,5) and (4,3,4,3). Indices up to 2n-1 are read, so the ring must hold at
			' least 2n points.
			For vNum = 0 To vWindPoint.Length - 1 Step 2
				If vNum = 0 Then
					vPoint(0) = vRgnWindPoint(0)
				Else
					vPoint(0) = vRgnWindPoint(vNowLength * 2 - vNum)
				End If
				vPoint(1) = vRgnWindPoint(vNum + 1)
				vPoint(2) = vRgnWindPoint(vNum + 2)
				vPoint(3) = vRgnWindPoint(vNowLength * 2 - (vNum + 1))

				' The quads are drawn with False as the first argument and their results are
				' discarded, so only the ring's Region reaches the caller.
				GDI.drawPolygon(False, True, pLoc, vPoint)
			Next

			' 戻り値用（確定図形のみ）
			drawMapJR = vRegion
		Finally
			vGraphPath.Dispose()
		End Try
	End Function
	''' <summary>
	''' 立面図の描画＝ラチス鉄塔のヘルプ表示
	'''　　接合しを表現するため、Y番号は辺×2（四角形を線で表す）
	''' </summary>
	Function drawMapDN(ByVal GDI As classGDI _
					 , ByVal RegionSW As Boolean _
					 , ByVal pObj As Object _
					 , ByVal pLoc As PointF _
					 , ByVal pZoom As Single _
					 , ByVal pDef As Object _
					 , ByVal pPos As Integer) As Region

		' 描画
		Dim vPenClr As Color = getDefColor("L", pPos, pDef, bColor)
		GDI.setPenColor(vPenClr)
		GDI.setPenStyle(DashStyle.Solid)
		GDI.setPenCap(LineCap.Square, LineCap.Square, 1)

		Dim vBasePoint(4) As PointF
		' R内側ー上
		vBasePoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
		vBasePoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
		' R内側ー下
		vBasePoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
		vBasePoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
		' R外側
		vBasePoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
		vBasePoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)

		Dim vPixSize As Single = 12 * pZoom
		Dim vWindPoint() As PointF = getWindPoint(GDI, vBasePoint, vPixSize)
		Dim vGraphPath As New GraphicsPath

		Try
			' 北向きの場合
			' 図形を生成
			' 四角形
			' 左上 -> 左下 -> 右下 -> 上
			Dim vWidth As Single
			vWidth = pDef(30, pPos) / 2 * Gzoom * pZoom

			Dim vRgnWindPoint() As PointF
			vRgnWindPoint = getWindRgnPoint(GDI, vWindPoint, vWidth)
			' The ring is drawn with pen width 0 and False where other variants pass a fill brush;
			' its Region is still what the function returns.
			GDI.setPenWidth(0)
			Dim vRegion As Region
			vRegion = GDI.drawPolygon(True, False, pLoc, vRgnWindPoint)

			' 束材の真ん中を引き抜く
			GDI.setPenWidth(1)

			' 線で図形を生成する
			Dim vNum As Integer
			' Draws the centre polyline through each consecutive pair of vWindPoint.
			For vNum = 0 To vWindPoint.Length - 2
				GDI.drawLine(False, pLoc _
						, vWindPoint(vNum).X _
						, vWindPoint(vNum).Y _
						, vWindPoint(vNum + 1).X _
						, vWindPoint(vNum + 1).Y)
			Next

			Dim vNowLength As Integer = vWindPoint.Length
			Dim vPoint(1) As PointF
			' Cross ties are drawn at interior points only. For n = 4, the ties run from ring
			' point 7 to 2 and from 6 to 3, linking point vNum+1 on one side to its mirror 2n -
			' vNum on the other. The polyline's end points get no tie.
			For vNum = 1 To vNowLength - 2
				vPoint(0) = vRgnWindPoint(vNowLength * 2 - vNum)
				vPoint(1) = vRgnWindPoint(vNum + 1)

				GDI.drawLine(False, pLoc _
						, vPoint(0).X _
						, vPoint(0).Y _
						, vPoint(1).X _
						, vPoint(1).Y)
			Next

			' 戻り値用（確定図形のみ）
			drawMapDN = vRegion
		Finally
			vGraphPath.Dispose()
		End Try
	End Function
	''' <summary>
	''' 立面図の描画＝微塗鉄塔（支間を連結）
	'''	　接合しを表現するため、Y番号は辺×2（四角形を線で表す）
	'''		中央の１本は描いてはいけない
	''' </summary>
	Function drawMapMN(ByVal GDI As classGDI _
					 , ByVal RegionSW As Boolean _
					 , ByVal pObj As Object _
					 , ByVal pLoc As PointF _
					 , ByVal pZoom As Single _
					 , ByVal pDef As Object _
					 , ByVal pPos As Integer) As Region

		' 描画
		Dim vPenClr As Color = getDefColor("L", pPos, pDef, bColor)
		GDI.setPenColor(vPenClr)
		GDI.setPenStyle(DashStyle.Solid)
		GDI.setPenCap(LineCap.Square, LineCap.Square, 1)

		Dim vBasePoint(4) As PointF
		' R内側ー上
		vBasePoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
		vBasePoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
		' R内側ー下
		vBasePoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
		vBasePoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
		' R外側
		vBasePoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
		vBasePoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)

		' A fixed step of 10 that, unlike drawMapJR and drawMapDN, does not scale with pZoom.
		Dim vPixSize As Single = 10
		Dim vWindPoint() As PointF = getWindPoint(GDI, vBasePoint, vPixSize)
		Dim vGraphPath As New GraphicsPath

		Try
			' 北向きの場合
			' 1本の單束材
			' 図形を生成
			' 線：上 -> 下_
			Dim vWidth As Single
			vWidth = pDef(30, pPos) / 2 * Gzoom * pZoom

			Dim vRgnWindPoint() As PointF
			vRgnWindPoint = getWindRgnPoint(GDI, vWindPoint, vWidth)
			GDI.setPenWidth(0)
			Dim vRegion As Region
			vRegion = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, vRgnWindPoint)

			' 束材の真ん中を引かない
			GDI.setPenWidth(1)

			' 線で図形を生成する
			Dim vNum As Integer
			' Strokes the first side, ring indices 1 to n; the segments 0 to 1 and n to n+1 are
			' never drawn, so both ends of the strip stay open.
			For vNum = 1 To vWindPoint.Length - 1
				GDI.drawLine(False, pLoc _
						, vRgnWindPoint(vNum).X _
						, vRgnWindPoint(vNum).Y _
						, vRgnWindPoint(vNum + 1).X _
						, vRgnWindPoint(vNum + 1).Y)
			Next

			Dim vNum2 As Integer
			' Strokes the returning side from n+1 to the last index; the final iteration wraps
			' vNum2 to 0 so the side ends at the start point.
			For vNum = vWindPoint.Length + 1 To vRgnWindPoint.Length - 1
				vNum2 = vNum + 1
				If vNum = vRgnWindPoint.Length - 1 Then
					vNum2 = 0
				End If
				' 左上 -> 左下 -> 右下 -> 上
				GDI.drawLine(False, pLoc _
						, vRgnWindPoint(vNum).X _
						, vRgnWindPoint(vNum).Y _
						, vRgnWindPoint(vNum2).X _
						, vRgnWindPoint(vNum2).Y)
			Next

			' 束材の真ん中を引き抜く
			GDI.setPenWidth(2)

			' The centre polyline is drawn last, at width 2, so it lies on top of the fill and the
			' edge lines.
			For vNum = 0 To vWindPoint.Length - 2
				GDI.drawLine(False, pLoc _
						, vWindPoint(vNum).X _
						, vWindPoint(vNum).Y _
						, vWindPoint(vNum + 1).X _
						, vWindPoint(vNum + 1).Y)
			Next

			' 戻り値用（確定図形のみ）
			drawMapMN = vRegion
		Finally
			vGraphPath.Dispose()
		End Try
	End Function
	''' <summary>
	''' 立面図の描画＝微塗鉄塔（支間を連結）
	'''	　接合しを表現するため、Y番号は辺×2（四角形を線で表す）
	''' </summary>
	Function drawMapRV(ByVal GDI As classGDI _
					 , ByVal RegionSW As Boolean _
					 , ByVal pObj As Object _
					 , ByVal pLoc As PointF _
					 , ByVal pZoom As Single _
					 , ByVal pDef As Object _
					 , ByVal pPos As Integer) As Region

		' 描画
		Dim vPenClr As Color = getDefColor("L", pPos, pDef, bColor)
		GDI.setPenColor(vPenClr)
		GDI.setPenStyle(DashStyle.Solid)
		GDI.setPenCap(LineCap.Square, LineCap.Square, 1)

		Dim vBasePoint(2) As PointF
		' 左(L)-上(U)
		vBasePoint(0).X = Math.Round(pDef(50, pPos) * pZoom, 0)
		vBasePoint(0).Y = Math.Round(pDef(51, pPos) * pZoom, 0)
		' 左下(L)-下(D)
		vBasePoint(1).X = Math.Round(pDef(54, pPos) * pZoom, 0)
		vBasePoint(1).Y = Math.Round(pDef(55, pPos) * pZoom, 0)
		' 右外側
		vBasePoint(2).X = Math.Round(pDef(52, pPos) * pZoom, 0)
		vBasePoint(2).Y = Math.Round(pDef(53, pPos) * pZoom, 0)

		Dim vPixSize As Single = 10
		Dim vWindPoint() As PointF = getWindPoint(GDI, vBasePoint, vPixSize)
		Dim vGraphPath As New GraphicsPath

		Try
			' 北向きの場合
			' 1本の單束材
			' 図形を生成
			' 線：上 -> 下_
			Dim vWidth As Single
			vWidth = pDef(30, pPos) / 2 * Gzoom * pZoom

			Dim vRgnWindPoint() As PointF
			' Same ring layout as drawMapMN; the edge loops below likewise leave the segments at
			' both ends of the strip undrawn.
			vRgnWindPoint = getWindRgnPoint(GDI, vWindPoint, vWidth)
			GDI.setPenWidth(0)
			Dim vRegion As Region
			vRegion = GDI.drawPolygon(True, setFillBrush(GDI, pDef, pPos, pZoom), pLoc, vRgnWindPoint)

			' 束材の真ん中を引かない
			GDI.setPenWidth(1)

			' 線で図形を生成する
			Dim vNum As Integer
			For vNum = 1 To vWindPoint.Length - 1
				GDI.drawLine(False, pLoc _
						, vRgnWindPoint(vNum).X _
						, vRgnWindPoint(vNum).Y _
						, vRgnWindPoint(vNum + 1).X _
						, vRgnWindPoint(vNum + 1).Y)
			Next

			Dim vNum2 As Integer
			For vNum = vWindPoint.Length + 1 To vRgnWindPoint.Length - 1
				vNum2 = vNum + 1
				If vNum = vRgnWindPoint.Length - 1 Then
					vNum2 = 0
				End If
				' 左上 -> 左下 -> 右下 -> 上
				GDI.drawLine(False, pLoc _
						, vRgnWindPoint(vNum).X _
						, vRgnWindPoint(vNum).Y _
						, vRgnWindPoint(vNum2).X _
						, vRgnWindPoint(vNum2).Y)
			Next

			' Rを描き足す
			GDI.setPenStyle(DashStyle.Dash)
			GDI.setPenWidth(1)
			Dim vSpanPoint1(1) As PointF
			Dim vSpanPoint2(1) As PointF
			' For each segment, getWindSpanPoint gives one pair of points from the segment's own
			' ends at half the width, and another pair from the next segment at a third of the
			' width. Point 0 is joined to point 0 and point 1 to point 1, which gives two dashed
			' lines per segment.
			For vNum = 0 To vWindPoint.Length - 2
				vSpanPoint1 = getWindSpanPoint(GDI, vWindPoint(vNum), vWindPoint(vNum + 1), vWidth / 2, 0)
				' This is true only on the last segment, vNum = n - 2, where vNum + 2 would read
				' past the polyline, so the end point is passed as both ends.
				If vNum >= vWindPoint.Length - 2 Then
					vSpanPoint2 = getWindSpanPoint(GDI, vWindPoint(vNum + 1), vWindPoint(vNum + 1), vWidth / 3, 0)
				Else
					vSpanPoint2 = getWindSpanPoint(GDI, vWindPoint(vNum + 1), vWindPoint(vNum + 2), vWidth / 3, 0)
				End If

				GDI.drawLine(False, pLoc _
						, vSpanPoint1(0).X _
						, vSpanPoint1(0).Y _
						, vSpanPoint2(0).X _
						, vSpanPoint2(0).Y)
				GDI.drawLine(False, pLoc _
						, vSpanPoint1(1).X _
						, vSpanPoint1(1).Y _
						, vSpanPoint2(1).X _
						, vSpanPoint2(1).Y)
			Next

			' 戻り値用（確定図形のみ）
			drawMapRV = vRegion
		Finally
			vGraphPath.Dispose()
		End Try
	End Function
#End Region
End Class
