' Keeps an undo/redo history of definition tables on a caller-supplied object, and adds helpers
' for paper settings, file names and hit-test regions. PrcAndo takes a command string. SAVE stores
' copies of the object's Def and DefNo at SavPos, UNDO and REDO move SavPos and restore copies,
' and RESET empties the history. It then makes the owner's menu items match its undo and redo
' buttons. copyDef builds the Def copies so that history slots and the live table never share one
' array. getDefPaperInfo reads the "  SZ" column of a definition table, and the region functions
' turn rectangles or line polygons into Regions.
Imports Microsoft.VisualBasic
Imports jp.co.act.common
Imports jp.co.act.graphics

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region "PrcAndo 元に戻す、進む開始時"
    ''' <summary>
    ''' SavPos indexes the snapshot that matches the current state, and -1 means the history is
    ''' empty. So the first SAVE after RESET must record the starting state in slot 0, because UNDO
    ''' never goes below slot 0. Any other SW value changes nothing but the menu sync.
    ''' </summary>
    Public Sub PrcAndo(ByVal pOwner As Object, ByVal pObj As Object, ByRef SW As String)
        Try
            Dim L, I As Integer
            Select Case SW
                Case "SAVE"
                    ' Slots 0 to L are used for history. With an upper bound of 10, L is 9, so ten
                    ' snapshots fit.
                    L = UBound(pObj.AndoTBL) - 1
                    ' When the history is full, the oldest snapshot in slot 0 is dropped and every
                    ' later one moves down one slot, so the new copy goes into slot L.
                    If pObj.SavPos >= L Then
                        pObj.SavPos = L
                        For I = 0 To L - 1
                            pObj.AndoTBL(I) = pObj.AndoTBL(I + 1)
                            pObj.AndoTBLNO(I) = pObj.AndoTBLNO(I + 1)
                        Next
                    Else
                        pObj.SavPos += 1
                    End If
                    pObj.AndoTBL(pObj.SavPos) = copyDef(pObj.Def)
                    pObj.AndoTBLNO(pObj.SavPos) = pObj.DefNo.Clone()
                    ' Clears every snapshot after the new one, so a fresh SAVE discards anything
                    ' that could have been redone.
                    For I = pObj.SavPos + 1 To L
                        pObj.AndoTBL(I) = Nothing
                        pObj.AndoTBLNO(I) = Nothing
                    Next

                    pOwner.undo.Enabled = True
                Case "UNDO"
                    ' UNDO restores the snapshot before the current one. For example, with SavPos
                    ' 3 it loads slot 2, and at slot 0 nothing is restored.
                    If pObj.SavPos > 0 Then
                        pObj.SavPos -= 1
                        ' Restoring a copy, not the slot itself, keeps later edits to Def from
                        ' changing the stored history.
                        pObj.Def = copyDef(pObj.AndoTBL(pObj.SavPos))
                        pObj.DefNo = pObj.AndoTBLNO(pObj.SavPos).Clone()
                        pOwner.redo.Enabled = True
                    End If

                    If pObj.SavPos <= 0 Then pOwner.undo.Enabled = False
                    pObj.G_CurParts = New Object(0) {} '限定単語の辞書再読込
                    pObj.refresh()
                Case "REDO"
                    ' SAVE fills at most slot UBound-1, so this limit of 9 matches it when
                    ' AndoTBL's upper bound is 10. Exit Sub also leaves the buttons and menus as
                    ' they were.
                    If pObj.SavPos >= 9 Then Exit Sub
                    If IsNothing(pObj.AndoTBL(pObj.SavPos + 1)) Then Exit Sub
                    pObj.SavPos += 1
                    pObj.Def = copyDef(pObj.AndoTBL(pObj.SavPos))
                    pObj.DefNo = pObj.AndoTBLNO(pObj.SavPos).Clone()
                    pOwner.undo.Enabled = True
                    ' After moving to the newest stored slot, the next slot is Nothing, so redo is
                    ' turned off.
                    If IsNothing(pObj.AndoTBL(pObj.SavPos + 1)) Then pOwner.redo.Enabled = False
                    pObj.G_CurParts = New Object(0) {} '限定単語の辞書再読込
                    pObj.refresh()

                Case "RESET"
                    ' Only AndoTBL slots 0 to UBound-1 are cleared here. Setting SavPos to -1
                    ' makes the next SAVE write slot 0.
                    pObj.SavPos = -1
                    L = UBound(pObj.AndoTBL) - 1
                    For I = 0 To L
                        pObj.AndoTBL(I) = Nothing
                    Next
                    pOwner.undo.Enabled = False
                    pOwner.redo.Enabled = False
            End Select

            ' The menu items copy the button states so both stay in step after every command that
            ' reaches this point.
            pOwner.mnuUndo.Enabled = pOwner.undo.Enabled
            pOwner.mnuRedo.Enabled = pOwner.redo.Enabled

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "アンドゥコピー作成"
    ''' <summary>
    ''' pObj must be a two-dimensional array indexed as (row, column). The result is a new array,
    ''' but each element is assigned as is, not cloned.
    ''' </summary>
    Private Function copyDef(ByVal pObj As Object) As Object
        Dim L As Integer = UBound(pObj, 2)
        Dim aryRet(60, 0) As Object
        ReDim Preserve aryRet(60, L)

        ' Copies rows 0 to 59 of columns 0 to L-1. Row 60 and column L stay Nothing, in line with
        ' loops elsewhere here that stop at UBound-1.
        For i As Integer = 0 To L - 1
            For j As Integer = 0 To 59
                aryRet(j, i) = pObj(j, i)
            Next
        Next

        Return aryRet
    End Function
#End Region

#Region "ファイル操作関数"
    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' ファイル名を取得します
    ''' </summary>
    ''' <param name="pFullname">フルパス</param>
    ''' <returns>ファイル名</returns>
    ''' ------------------------------------------------------------------------
    Public Function getFileName(ByVal pFullName As String) As String
        ' With no backslash or slash, LastIndexOfAny returns -1, so the whole string is kept. For
        ' example, "C:\a\b.c.txt" gives "b.c"; a folder listing may join with "/" (Mono).
        Dim W_Ret As String = pFullName.Substring(pFullName.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
        ' Returns "" when there is no dot, as in "readme", or when the only dot comes first, as in
        ' ".txt".
        If W_Ret.LastIndexOf(".") <= 0 Then Return ""
        Return W_Ret.Substring(0, W_Ret.LastIndexOf("."))
    End Function
#End Region

    ''' <summary>
    ''' Uses only the first column whose row 0 is "  SZ". If there is none, pInfo is returned with
    ''' no change.
    ''' </summary>
    Public Function getDefPaperInfo(ByVal pDef As Object, ByVal pInfo As strPaperInfo) As strPaperInfo
        '２．定義から用紙情報を設定
        Dim I As Integer
        Dim W_BOrient As Boolean
        For I = 0 To UBound(pDef, 2) - 1
            If pDef(0, I) = "  SZ" Then
                ' Paper size and orientation come from the definition only when iType is not 2 or
                ' 3. The margins below are applied in every case.
                If pInfo.iType <> 2 And pInfo.iType <> 3 Then
                    W_BOrient = True

                    Try
                        ' The orientation cell may be "P" or a Boolean-like value. If comparing it
                        ' with "P" throws, the cell is read with CBool instead.
                        If pDef(2, I) = "P" Then W_BOrient = False

                    Catch pEx As Exception
                        W_BOrient = CBool(pDef(2, I))
                    End Try

                    pInfo.sSizeZumen = pDef(1, I)
                    pInfo.bOrient = W_BOrient
                    Dim W_SZ As Size = getPaperSize(pInfo.sSizeZumen, W_BOrient)
                    pInfo.iMaxHeight = W_SZ.Height
                    pInfo.iMaxWidth = W_SZ.Width
                End If
                ' NVL falls back to the form's PaperInfo margins, not to pInfo's own, when a
                ' margin cell has no value.
                pInfo.iMarginTop = NVL(pDef(3, I), PaperInfo.iMarginTop)
                pInfo.iMarginLeft = NVL(pDef(4, I), PaperInfo.iMarginLeft)
                pInfo.iMarginRight = NVL(pDef(5, I), PaperInfo.iMarginRight)
                pInfo.iMarginBottom = NVL(pDef(6, I), PaperInfo.iMarginBottom)
                Exit For
            End If
        Next

        Return pInfo
    End Function

#Region "領域作成関数"
    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' 矩形指定をした場合の領域を作成します
    ''' </summary>
    ''' <param name="pX1">開始X座標</param>
    ''' <param name="pY1">開始Y座標</param>
    ''' <param name="pX2">終了X座標</param>
    ''' <param name="pY2">終了Y座標</param>
    ''' <param name="WIDTH_SELPOINT">余白</param>
    ''' <returns>作成した領域</returns>
    ''' ------------------------------------------------------------------------
    Public Function getRectRegion(ByVal pX1 As Single, _
                            ByVal pY1 As Single, _
                            ByVal pX2 As Single, _
                            ByVal pY2 As Single, _
                            ByVal WIDTH_SELPOINT As Single) As Region
        Dim W_GP As New Drawing2D.GraphicsPath

        Dim W_RECTF As RectangleF = swapRect(pX1, pY1, pX2, pY2)

        ' Grows the rectangle by half the margin on each side. For example, X 10 and width 10 with
        ' margin 4 become X 8 and width 14.
        W_RECTF.X -= (WIDTH_SELPOINT / 2)
        W_RECTF.Y -= (WIDTH_SELPOINT / 2)
        W_RECTF.Width += WIDTH_SELPOINT
        W_RECTF.Height += WIDTH_SELPOINT

        W_GP.AddRectangle(W_RECTF)

        Dim W_Ret As New Region(W_GP)
        ' The Region keeps its own shape data, so the path can be disposed here. The caller owns
        ' the returned Region.
        W_GP.Dispose()

        Return W_Ret
    End Function

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' 線で矩形指定をした場合の領域を作成します
    ''' </summary>
    ''' <param name="pX1">開始X座標</param>
    ''' <param name="pY1">開始Y座標</param>
    ''' <param name="pX2">終了X座標</param>
    ''' <param name="pY2">終了Y座標</param>
    ''' <param name="pWidth">余白</param>
    ''' <returns>作成した領域</returns>
    ''' ------------------------------------------------------------------------
    Public Function getPolyRegion(ByVal pX1 As Single, _
                            ByVal pY1 As Single, _
                            ByVal pX2 As Single, _
                            ByVal pY2 As Single, _
                            ByVal pWidth As Single) As Region
        Dim W_GDI As New classGDI
        Dim W_GP As New Drawing2D.GraphicsPath
        ' GetLineRect supplies the polygon points for the line and pWidth, and the polygon becomes
        ' the returned Region.
        Dim W_PT As PointF() = W_GDI.GetLineRect(pX1, pY1, pX2, pY2, pWidth)

        W_GP.AddPolygon(W_PT)
        Dim W_Ret As New Region(W_GP)
        W_GP.Dispose()

        Return W_Ret

    End Function
#End Region

#Region "ファイル名編集"
    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' ファイル名を編集します
    ''' </summary>
    ''' <param name="pPath">パス</param>
    ''' <param name="bDelExtSW">拡張子を削除するか</param>
    ''' <returns>編集後のファイル名</returns>
    ''' ------------------------------------------------------------------------
    Public Function editFileName(ByVal pPath As String, ByVal bDelExtSW As Boolean) As String
        Dim W_Path As String = pPath.Substring(pPath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)

        ' When bDelExtSW is True the name must contain a dot. Otherwise LastIndexOf returns -1 and
        ' Substring throws, unlike getFileName, which returns "".
        If bDelExtSW Then Return W_Path.Substring(0, W_Path.LastIndexOf("."))
        Return W_Path

    End Function
#End Region

End Class
