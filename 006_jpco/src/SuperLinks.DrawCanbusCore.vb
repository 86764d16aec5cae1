' Redraws a drawing canvas from a definition table: each column of the two-dimensional array pDef
' is one item, and the last two characters of row 0 choose which shape routine draws it. RegionSW
' chooses between two passes. The True pass uses pObj.Zoom and paints the background, an optional
' under-layer, the grid, a red cross and the selection markers. The False pass uses pObj.ZoomEtc
' and may add a tiled watermark. Every routine receives the same origin and scale and writes its
' result into the shared Rc array. Shared flags (sDrawProc, Gzoom, sDspName, sDspScale, iCount,
' p_DrawPartsDB) are set here and read by those routines while they draw.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports jp.co.act.common.COM_FUNC
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports jp.gr.java_conf.swc
Imports jp.co.act.graphics
Imports jp.co.act.graphics.classGDI

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region "再描画処理（canbus drawObjectsSuper）"
    ''' <summary>
    ''' Returns Rc, indexed by definition column (Ptr), not by loop position. The GDI passed in is
    ''' freed before returning, so the caller must not draw with it afterwards.
    ''' </summary>
    Public Function drawCanbus_core(ByVal pObj As Object, ByVal pDefNo() As Integer, ByVal pDef As Object, ByVal GDI As classGDI, ByVal RegionSW As Boolean) As System.Drawing.Region()
        Dim iObjCou As Integer      '項目数
        Dim icou0 As Integer        '汎用カウント0
        Dim sTBuf As New System.Text.StringBuilder

        Dim pOffset As PointF

        pOffset = New PointF(0, 0)

        Dim SHIFT As Single

        ' Stays True while items are drawn and is cleared only after the loop finishes normally.
        sDrawProc = True

        '項目数取得
        iObjCou = UBound(pDef, 2)

        ' ReDim without Preserve discards the previous pass's regions, so slots for items not
        ' drawn this pass are Nothing.
        ReDim Rc(iObjCou)

        If RegionSW = True Then
            SHIFT = pObj.Zoom

            '構造体の初期化
            initRegion(pObj.hRgn)

            '背景色を白で塗り潰し
            GDI.setBrush(Color.White)
            Dim pBack As New RectangleF
            pBack.X = 0
            pBack.Y = 0
            pBack.Width = pObj.Width
            pBack.Height = pObj.Height
            ' The fill is drawn while pOffset is still (0,0), so it covers the canvas from its own
            ' origin whatever the scroll position.
            GDI.drawRect(False, True, pOffset, pBack)

            '書き込み開始位置調整
            pOffset.X = CType(pObj, MainCanbus).AutoScrollPosition.X
            pOffset.Y = CType(pObj, MainCanbus).AutoScrollPosition.Y
        Else
            SHIFT = pObj.ZoomEtc
        End If
        ' Worked example: scroll X -30, OffsetP.X 10, iMarginLeft 20 and SHIFT 1.5 give pOrg.X =
        ' -30 + 15 + 30 = 15.
        Dim pOrg As PointF = pOffset

        pOrg.X += pObj.OffsetP.X * SHIFT
        pOrg.Y += pObj.OffsetP.Y * SHIFT

        pOrg.X += pObj.PaperInfo.iMarginLeft * SHIFT
        pOrg.Y += pObj.PaperInfo.iMarginTop * SHIFT

        Dim CurCbus As Integer = 0
        If RegionSW = True Then
            ' Only the first item whose code has "UP" at characters 3-4 is drawn, before the grid,
            ' so the grid lies over it. Its slot is filled by loop position, without pDefNo, and a
            ' code shorter than four characters makes Substring throw.
            If pObj.bUnderSW Then
                For icou0 = 0 To iObjCou - 1
                    If Not (IsNothing(pDef(0, icou0))) Then
                        If CStr(pDef(0, icou0)).Substring(2, 2) = "UP" Then       '図形定義
                            '床背景（出幅）
                            Rc(icou0) = drawPict(GDI, RegionSW, pOrg, SHIFT, pDef, icou0)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' The grid uses pOffset rather than pOrg, so it follows scrolling but ignores the
            ' paper offset and margins.
            drawGrid(GDI, pOffset, SHIFT, pObj.PaperInfo)

            CurCbus = CType(pObj, MainCanbus).G_CurCbus
            ' The cross is drawn only for canvas modes 2 and 3.
            If CurCbus = 2 Or CurCbus = 3 Then
                Dim iMaxKenX, iMaxKenY As Single

                '操作パレットのコントロール半径を表示
                GDI.setPenColor(Color.Red)
                GDI.setPenStyle(Drawing2D.DashStyle.Solid)
                GDI.setPenCap(1, 1, 1)
                GDI.setPenWidth(1)


                ' Example: iMaxKenX 10 gives 10 * 72 / 2 = 360, so the horizontal arm runs from
                ' 324 to 396 before scaling.
                iMaxKenX = (pObj.PaperInfo.iMaxKenX * 72) / 2
                iMaxKenY = (pObj.PaperInfo.iMaxKenY * 72) / 2


                ' Mode 3 takes the centre straight from the maximum width and height, without the
                ' factor of 72.
                If CurCbus = 3 Then
                    iMaxKenX = pObj.PaperInfo.iMaxwidth / 2
                    iMaxKenY = pObj.PaperInfo.iMaxheight / 2
                End If

                'クロスを描画
                GDI.drawLine(False, pOrg, (iMaxKenX - 36) * SHIFT, iMaxKenY * SHIFT, (iMaxKenX + 36) * SHIFT, iMaxKenY * SHIFT)
                GDI.drawLine(False, pOrg, iMaxKenX * SHIFT, (iMaxKenY - 36) * SHIFT, iMaxKenX * SHIFT, (iMaxKenY + 36) * SHIFT)

            End If
        End If

        ' The check compares the runtime type name, so only a MainCanbus has its object and line
        ' regions disposed. Disposing releases their handles before the references are cleared.
        If pObj.GetType().Name = "MainCanbus" Then

            If Not (IsNothing(CType(pObj, MainCanbus).ObjRgn) = True) Then
                CType(pObj, MainCanbus).ObjRgn.Dispose()
                CType(pObj, MainCanbus).ObjRgn = Nothing
            End If
            If Not (IsNothing(CType(pObj, MainCanbus).LineRgn) = True) Then
                CType(pObj, MainCanbus).LineRgn.Dispose()
                CType(pObj, MainCanbus).LineRgn = Nothing
            End If

            '透かし文字
            If sMode = "t" And RegionSW = False Then

                '****** 透かし文字 ******************************************************************
                GDI.setBrushText(Color.Silver)
                GDI.TextInfo.TargetText = "サンプル商会"
                GDI.TextInfo.FontName = [global].font
                GDI.TextInfo.FontSize = (CInt(30 * SHIFT))       'クラス内に追加
                GDI.TextInfo.FontTate = "0"
                GDI.TextInfo.FontStyle = "0"
                GDI.TextInfo.TextAlign = "0"
                GDI.TextInfo.TextValign = "0"
                GDI.TextInfo.TextPos = "0"
                GDI.TextInfo.TextAngle = 0

                '*** 透かし文字 ***
                GDI.setPenWidth(0)

                Dim ix As Single = 0
                Dim iy As Single = 0

                ' iy is compared unscaled with the canvas height but grows by 50 * SHIFT, and
                ' positions use iy * SHIFT. With SHIFT 2, iy runs 0, 100, 200, so the boxes start
                ' at 0, 200, 400 along a diagonal.
                Do
                    If iy <= CType(pObj, MainCanbus).getCanbusHeight Then
                        GDI.drawText(False, False, pOrg, New PointF(iy * SHIFT, iy * SHIFT), New PointF((500 + iy) * SHIFT, (50 + iy) * SHIFT), New PointF(iy * SHIFT, iy * SHIFT), New PointF((500 + iy) * SHIFT, (50 + iy) * SHIFT), GDI.TextInfo)
                    Else
                        Exit Do
                    End If

                    iy += 50 * SHIFT

                Loop
            End If
        End If

        '再描画のカウント
        Gzoom = 1

        '枠名称表示フラグ
        sDspName = True

        '縮尺表示フラグ
        sDspScale = True

        For icou0 = 0 To iObjCou - 1
            Dim Ptr As Integer
            Dim t_DrawBank As String  '頭2桁
            Dim t_DrawKata As String  '後2桁

            ' A drawing routine may set iCount to make the loop skip that many following columns.
            iCount = 0
            Ptr = icou0

            ' pDefNo reorders drawing. If it is shorter than the loop, the exception is swallowed
            ' and Ptr stays equal to icou0.
            If Not (IsNothing(pDefNo)) Then
                Try
                    Ptr = pDefNo(icou0)
                Catch ex As Exception
                End Try
            End If

            If Not (IsNothing(pDef(0, Ptr))) Then

                ' Only the trailing two characters choose the routine; the leading two are read
                ' but not used for dispatch here.
                t_DrawBank = Microsoft.VisualBasic.Left(pDef(0, Ptr), 2)                           '先頭行だけは
                t_DrawKata = Microsoft.VisualBasic.Right(pDef(0, Ptr), 2)                          '先頭行だけは

                '型コードがSZである場合、図全体を示す枠は逐次、無視する
                Select Case t_DrawKata
                    Case "SZ"       '全体枠
                        sDspName = NVL(pDef(10, Ptr), True)
                        sDspScale = NVL(pDef(11, Ptr), True)

                    Case "RM"
                        ' Room and layout routines get the loop position and pDefNo instead of
                        ' Ptr, so they resolve the column themselves.
                        Rc(Ptr) = drawRoom(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "MP"
                        Rc(Ptr) = drawRoom(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "XY"
                        Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "TG"
                        Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "JS"
                        Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "MK"
                        Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                    Case "ZG"
                        ' ZG and SW items are drawn only when column 49 is Nothing or not
                        ' positive.
                        If NVL(pDef(49, Ptr), 0) <= 0 Then
                            Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                        End If
                    Case "SW"
                        If NVL(pDef(49, Ptr), 0) <= 0 Then
                            Rc(Ptr) = drawHeya(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, pDefNo, icou0)
                        End If
                    Case "RW"
                        Rc(Ptr) = drawHeyaRound(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "PL"
                        '柱
                        Rc(Ptr) = drawPoll(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "WL"
                        '左壁
                        Rc(Ptr) = drawWallS(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "WW"
                        '上壁
                        Rc(Ptr) = drawWallW(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "TX"
                        'テキスト
                        Rc(Ptr) = drawText(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "LI"
                        Rc(Ptr) = drawLine(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "RC"
                        ' Mode 4 draws every RC item; otherwise column 49 filters them as for ZG
                        ' and SW.
                        If CurCbus = 4 Or NVL(pDef(49, Ptr), 0) <= 0 Then
                            Rc(Ptr) = drawRect(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                        End If
                    Case "DB"
                        ' p_DrawPartsDB is set only around this item so the text routine can tell
                        ' it apart from ordinary text.
                        p_DrawPartsDB = "DB"
                        If RegionSW = True Then
                            ' These writes persist in pDef: red (255, 0, 0) in columns 22-24,
                            ' fixed values in 19-21 and 30-32, and column 42 set to "1".
                            pDef(22, Ptr) = Color.Red.R
                            pDef(23, Ptr) = Color.Red.G
                            pDef(24, Ptr) = Color.Red.B
                            pDef(42, Ptr) = "1"
                            pDef(19, Ptr) = 255
                            pDef(20, Ptr) = 0
                            pDef(21, Ptr) = 128
                            pDef(30, Ptr) = 240
                            pDef(31, Ptr) = 240
                            pDef(32, Ptr) = 240
                            Rc(Ptr) = drawText(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                        Else
                            ' On the other pass the item is not drawn, and column 42 is set back
                            ' to "0".
                            pDef(42, Ptr) = "0"
                        End If
                        p_DrawPartsDB = ""
                    Case "SC"
                        Rc(Ptr) = drawScale(pObj, GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "PI"
                        '写真
                        Rc(Ptr) = drawPict(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "CI"
                        Rc(Ptr) = drawCircle(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "CR"
                        Rc(Ptr) = drawCurve(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "WD"
                        Rc(Ptr) = drawRound(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                    Case "RD"
                        Rc(Ptr) = drawMapRD(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "RH"
                        Rc(Ptr) = drawMapRH(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "RS"
                        Rc(Ptr) = drawMapRDS(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "RZ"
                        Rc(Ptr) = drawMapRDZ(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "JR"
                        Rc(Ptr) = drawMapJR(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "DN"
                        Rc(Ptr) = drawMapDN(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "MN"
                        Rc(Ptr) = drawMapMN(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "ST"                       'スロープタグを追加した場合スラントの補正タグ
                        Rc(Ptr) = drawMapST(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "TN"                       'トンネルタグを追加した場合スラントの補正タグ
                        Rc(Ptr) = drawMapTN(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)
                    Case "BR"
                        Rc(Ptr) = drawMapBR(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)                            '2014.8.25ADD    '2014.8.26MOD(End)
                    Case "RV"
                        Rc(Ptr) = drawMapRV(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)                            '2014.8.27ADD()
                    Case "RT"
                        Rc(Ptr) = drawMapRT(GDI, RegionSW, pObj, pOrg, SHIFT, pDef, Ptr)                            '2014.8.27ADD()

                    Case "BW"
                        Rc(Ptr) = drawTgBW(GDI, RegionSW, pOrg, SHIFT, pDef, Ptr)
                End Select

            End If

            ' Adding iCount on top of the For step skips the rows a routine has already used.
            If iCount > 0 Then
                icou0 = icou0 + iCount
            End If
        Next

        ' The selection markers are drawn after every item, so they appear on top.
        If RegionSW = True Then

            '最後処理
            drawSelecter(True, GDI, pObj, pDef, Nothing)

        End If

        sDrawProc = False

        pOrg = Nothing

        If IsNothing(GDI) = False Then
            GDI.freeGDI()
            ' This clears only the local ByVal copy; the caller's variable still refers to the
            ' freed object.
            GDI = Nothing
        End If

        '関数を抜ける
        drawCanbus_core = Rc

    End Function

#End Region

End Class
