' Sets up fill brushes, converts coordinates and builds the selection list for the SuperLinks
' form. setFillBrush reads the fill mode and fill name from column pPos of a definition array and
' sets the GDI brush to match. The four position functions convert between definition coordinates
' and screen coordinates on a MainCanbus, in two inverse pairs. setSelParts adds parts to
' pObj.G_CurParts, whose last slot is always kept as an unused spare.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports jp.co.act.graphics
Imports jp.co.act.options
Imports jp.co.act.common

Partial Public Class SuperLinks
    Inherits comMDIForm

    Public Function setFillBrush(ByVal GDI As classGDI, ByVal pDef As Object, ByVal pPos As Integer, ByVal pZoom As Single) As Boolean
        Dim sFillName As String = NVL(pDef(enmDefInfo_Y.defFillNo, pPos), "")
        Dim stFillPath As String
        Dim bmpOpaque As Bitmap
        Dim bmpFill As Bitmap

        ' Fill mode "2" means a texture image, but only when bColor is False. With bColor True,
        ' mode "2" falls through to the hatch and solid checks below.
        If NVL(pDef(enmDefInfo_X.defFillColor, pPos), "0") = "2" _
            And bColor = False Then
            stFillPath = RootPath & "\images\模様" & "\"
            stFillPath = stFillPath & NVL(pDef(enmDefInfo_X.defFillPath, pPos), "")
            If System.IO.File.Exists(stFillPath) Then
                ' Read through a stream: the path keeps its backslashes, which GDI+ under Mono cannot open.
                bmpOpaque = New Bitmap(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(stFillPath)))
                ' The image is scaled by the zoom. For example, a 40x20 pattern at zoom 1.5
                ' becomes a 60x30 texture. The new bitmap is its own copy, so the source can be
                ' disposed straight away.
                bmpFill = New Bitmap(bmpOpaque, CInt(pZoom * (bmpOpaque.Width)), CInt(pZoom * (bmpOpaque.Height)))
                bmpOpaque.Dispose()
                GDI.setTextureBrush(bmpFill)
            Else
                ' A missing pattern file gives an empty brush instead of an error.
                GDI.setBrush(Color.Empty)
            End If
        Else
            Dim bFillStyle As Boolean = False
            Dim sHatchStyle As String
            If sFillName <> "" Then
                'ペン種類コンボボックス作成時にHatchStyleを格納
                Dim vHatchStyle() = System.Enum.GetNames(GetType(System.Drawing.Drawing2D.HatchStyle))
                ' The match is an exact, case-sensitive name comparison. After Exit For,
                ' sHatchStyle still holds the matched name for the parse below.
                For Each sHatchStyle In vHatchStyle
                    If sHatchStyle = sFillName Then
                        bFillStyle = True
                        Exit For
                    End If
                Next
            End If

            If bFillStyle Then 'HatchStyleでサポートしている模様ならば
                Dim enmHatch As HatchStyle = CInt(System.Enum.Parse(GetType(System.Drawing.Drawing2D.HatchStyle), sHatchStyle))
                ' A hatch brush always uses the pen color for its lines. Its background is the
                ' definition's "B" color only in mode "1", and is empty otherwise.
                If NVL(pDef(enmDefInfo_X.defFillColor, pPos), "0") = "1" Then
                    GDI.setBrush(enmHatch, GDI.getPenColor, getDefColor("B", pPos, pDef, bColor))
                Else
                    GDI.setBrush(enmHatch, GDI.getPenColor, Color.Empty)
                End If
            Else
                If NVL(pDef(enmDefInfo_X.defFillColor, pPos), "0") = "1" Then
                    GDI.setBrush(getDefColor("B", pPos, pDef, bColor))
                Else
                    GDI.setBrush(Color.Empty)
                End If
            End If

        End If

        '塗つぶし無しの場合
        If sFillName = "" And NVL(pDef(enmDefInfo_X.defFillColor, pPos), "0") = "0" Then
            ' A null fill mode counts as "0". Callers get False only when there is no fill name
            ' and the mode is "0".
            Return False
        End If

        Return True
    End Function

    Public Function getScrPosFromDef_X(ByVal pObj As Object, ByVal pZoom As Single, ByVal pPos As Single) As Single
        ' For example, with pPos 10, left margin 5, zoom 2 and scroll X -30, the result is
        ' (10+5)*2-30 = 0. AutoScrollPosition is negative once the view is scrolled.
        getScrPosFromDef_X = (pPos + pObj.PaperInfo.iMarginLeft) * pZoom + CType(pObj, MainCanbus).AutoScrollPosition.X
    End Function

    Public Function getScrPosFromDef_Y(ByVal pObj As Object, ByVal pZoom As Single, ByVal pPos As Single) As Single
        getScrPosFromDef_Y = (pPos + pObj.PaperInfo.iMarginTop) * pZoom + CType(pObj, MainCanbus).AutoScrollPosition.Y
    End Function

    Public Function getDefFromScrPos_X(ByVal pObj As Object, ByVal pZoom As Single, ByVal pPos As Single) As Single
        ' This is the inverse of getScrPosFromDef_X. Screen 0 with the same values gives
        ' (0+30)/2-5 = 10.
        getDefFromScrPos_X = (pPos - CType(pObj, MainCanbus).AutoScrollPosition.X) / pZoom - pObj.PaperInfo.iMarginLeft
    End Function

    Public Function getDefFromScrPos_Y(ByVal pObj As Object, ByVal pZoom As Single, ByVal pPos As Single) As Single
        getDefFromScrPos_Y = (pPos - CType(pObj, MainCanbus).AutoScrollPosition.Y) / pZoom - pObj.PaperInfo.iMarginTop
    End Function

    Public Sub setSelecterAll(ByVal pObj As Object)
        Dim Idx As Integer
        For Idx = 0 To UBound(pObj.G_CurParts) - 1
        Next
    End Sub

    ''' <summary>
    ''' 操作対象オブジェクト全選択（対象は合わせる）
    ''' </summary>
    Public Sub setSelParts(ByVal pObj As MainCanbus, ByVal pPos As Integer)
        ' UBound points at the spare last slot. Each ReDim Preserve adds a new spare and writes
        ' into the old one.
        Dim iCnt As Integer = UBound(pObj.G_CurParts)
        Dim iCtlNo As Integer = NVL(pObj.Def(enmDefInfo_Y.defShapeCtlNo, pPos), -1)
        Dim bn As Boolean

        '制御共通キーでないもの選択
        If iCtlNo < 0 Then
            ReDim Preserve pObj.G_CurParts(iCnt + 1)
            pObj.G_CurParts(iCnt) = pPos
            ' A part with no control number is added by itself, and the group scan is skipped.
            GoTo nextcnt2
        End If
        '制御共通キーオブジェクトは特殊（制御共通キーオブジェクト単体及び
        '非連動パラは選択選択値が０）選択値ではない
        If (NVL(pObj.Def(enmDefInfo_X.defType, pPos), Space(4)).Substring(2, 2) = "TX" _
            Or NVL(pObj.Def(enmDefInfo_X.defType, pPos), Space(4)).Substring(2, 2) = "PI") _
            And NVL(pObj.Def(enmDefInfo_Y.defName, pPos), "") <> "" Then
            ' A null type reads as four spaces, so Substring(2, 2) cannot fail. A TX or PI type
            ' with a name is selected alone even when it has a control number.
            ReDim Preserve pObj.G_CurParts(iCnt + 1)
            pObj.G_CurParts(iCnt) = pPos
            GoTo nextcnt2
        End If

        '制御共通キーオブジェクトで連動する場合（選択されている他の制御共通キーに連動する）
        For Idx As Integer = 0 To UBound(pObj.Def, 2) - 1
            If NVL(pObj.Def(enmDefInfo_Y.defShapeCtlNo, pObj.DefNo(Idx)), -1) = iCtlNo Then
                Dim DefCtlcnt As Integer = pObj.G_CurParts.Length - 1
                bn = True
                ' Only the filled slots are checked for duplicates. The spare slot is left out.
                For ii As Integer = 0 To DefCtlcnt - 1
                    If pObj.G_CurParts(ii) = pObj.DefNo(Idx) Then
                        bn = False
                        Exit For
                    End If
                Next
                If bn Then
                    ReDim Preserve pObj.G_CurParts(iCnt + 1)
                    pObj.G_CurParts(iCnt) = pObj.DefNo(Idx)
                    iCnt = iCnt + 1
                End If
            End If
        Next

' Every path ends here and records pPos as the current part.
nextcnt2:
        '操作対象オブジェクト番号（制御共通キーとは限らない）
        pObj.G_CurPartsNo = pPos

    End Sub

End Class
