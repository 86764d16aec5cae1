' Rotation, fixing and grouping of the parts selected on a canvas object are done here, all
' through pObj.G_CurParts and the two-dimensional pObj.Def, whose first index is an attribute row
' and second a part column. The last slot of G_CurParts is never read as a part: the loops stop at
' Length - 2, and a single selection means Length - 1 = 1. getDefType("R", ...) reads a part's
' type, which decides whether it may rotate or takes data-area values. Most actions end with the
' owner's PrcAndo "SAVE"; setFix then refreshes, and setGroup redraws after ungrouping.
Imports System.Runtime.InteropServices.Marshal
Imports System.Math

Imports jp.co.act.graphics.classGDI
Imports System.Drawing.Drawing2D
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm

#Region " MAIN040_Class/"

#Region " MAIN040_SuperLinks/"

#Region " SuperLinks_Define/"


#End Region

#Region " SuperLinks_Propaty/"

#End Region

#Region " SuperLinks_Method/3.Draws(IMS)/"

    '****************************************************************************
    '*  機能     :部品単位の回転用配列ポイントを定義
    '*  IN       :pObj  ：MainCanbus
    '*              pMode：ROT_180 = 180度
    '*                   ：ROT_90  = 時計回り90度
    '*                   ：ROT_270 = 時計回り270度
    '*  OUT      :なし
    '*  機能説明 :部品単位で回転用（90度変換、180度反転、270度）の座標に置換する
    '*  備考     :
    '****************************************************************************
    Sub setRotatePoints(ByVal pObj As Object, ByVal pMode As String)
        Dim vGr As jp.co.act.graphics.classGDI
        Dim vDrzd As Single
        Dim vDefYobi As Integer
        Dim vStrDefType As String
        Dim vRect As RectangleF

        If IsNothing(pObj) Then Exit Sub
        ' Goes on only for exactly one selected part: Length 2 gives 2 - 1 = 1 and continues,
        ' while Length 3 exits.
        If pObj.G_CurParts.Length - 1 <> 1 Then Exit Sub

        'テキスト、物件データは、Defの位置を変更する。

        vStrDefType = getDefType("R", pObj.Def, pObj.G_CurParts(0))
        ' The three Case branches do nothing themselves; they only let those types through, and
        ' any other type gets the message and stops.
        Select Case vStrDefType
            Case "XY", "TG", "JS", "MK"
            Case "CR", "RC"
            Case "TX", "RM", "PI"
            Case Else
                'テキスト、物件データ以外の場合、回転を表すとメッセージ表示
                MsgBox(
                "選択している部品は回転できません", _
                MsgBoxStyle.OkOnly, _
                "部品の回転")
                Exit Sub
        End Select

        vGr = New jp.co.act.graphics.classGDI
        ' The first selected slot gives the Def column that every later step uses.
        vDefYobi = CInt(pObj.G_CurParts(0)) '保存部品Noを退避
        Dim bChg As Boolean = False

        '部品の回転角度を求める
        vDrzd = CSng(NVL(pObj.Def(16, vDefYobi), 0))
        Select Case pMode
            Case "ROT_90"
                vDrzd = vDrzd + 90
                pObj.Def(16, vDefYobi) = vDrzd Mod 360
                ' The new angle is written to row 16 before setDrawPoints receives Def, the part
                ' column and the mode.
                setDrawPoints(pObj.Def, vDefYobi, pMode)
            Case "ROT_180"
                '180度の場合、「反転（上下）」および「反転（左右）」の処理を行う
                setReversePoints(pObj, "REV_V") '上下
                setReversePoints(pObj, "REV_H") '左右
                pMode = ""
            Case "ROT_270"
                vDrzd = vDrzd + 270
                pObj.Def(16, vDefYobi) = vDrzd Mod 360
                setDrawPoints(pObj.Def, vDefYobi, pMode)
        End Select

        vDrzd = vDrzd Mod 360


        'メモリー解放
        vGr = Nothing

        ' For XY text parts, editTextInfo is given the size that setTextInfoRoom works out from
        ' the rotated part.
        If vStrDefType = "XY" Then
            'テキストの場合、V4部品からV3サイズを算出しDef(SZ_, pDefYobi)へ戻す（テキスト１２）
            editTextInfo(pObj, vDefYobi, setTextInfoRoom(pObj, vDefYobi))
        End If

        If Not bChg Then
            ' The type is read again from the part column, and for parts other than TG the start
            ' and end points in rows 50 to 53 go through swapRect.
            If getDefType("R", pObj.Def, vDefYobi) <> "TG" Then
                '始点Ｘ、始点Ｙ、終点Ｘ、終点Ｙ
                vRect = swapRect(CSng(pObj.Def(50, vDefYobi)), CSng(pObj.Def(51, vDefYobi)), CSng(pObj.Def(52, vDefYobi)), CSng(pObj.Def(53, vDefYobi)))
            End If
        End If

        ' With bNoSaveTg set, the rotation stays in Def but is not saved through PrcAndo.
        If bNoSaveTg Then Exit Sub

        ' Any exception from the save is caught and dropped, so the method returns normally.
        Try
            pObj._Owner.PrcAndo(pObj._Owner, pObj, "SAVE")
        Catch ex As Exception
        End Try

    End Sub

    '****************************************************************************
    '*  機能     :部品単位の自由回転用の前処理
    '*  IN       :pObj  ：MainCanbus
    '*  OUT      :なし
    '*  機能説明 :部品単位の自由回転用の前処理
    '*  備考     :
    '****************************************************************************
    Sub setRotateFreePoints(ByVal pOwner As MDIForm1, ByVal pObj As MainCanbus)
        Dim s As String

        If IsNothing(pObj) Then Exit Sub
        If pObj.G_CurParts.Length - 1 <> 1 Then Exit Sub '単一部品を選択されたかチェック


        s = getDefType("R", pObj.Def, pObj.G_CurParts(0))
        ' This accepted list differs from setRotatePoints: it adds UP and leaves out RM and PI.
        Select Case s
            Case "XY", "TG", "JS", "MK", "CR", "RC", "TX", "UP"
                ' No coordinates change here; only the rotating state, the focus counter and the
                ' status text are set.
                RotateSW = True
                sFocusCnt = 0
                pOwner.StatusBarPosition.Text = "回転中"
            Case Else
                'テキスト、物件データ以外の場合、回転を表すとメッセージ表示
                MsgBox(
                "選択している部品は回転できません", _
                MsgBoxStyle.OkOnly, _
                "部品の回転")
        End Select

    End Sub

#End Region

#Region " SuperLinks_Method/4.Method/"

#Region "ID:0000359の対応(1/9) Phase2"
    ''' <summary>固定／固定解除</summary>
    ''' <param name="pObj">選択されている部品</param>
    ''' <param name="pSw">Ｔｒｕeの場合パーツを固定</param>
    ''' <remarks>部品リスト.Def(DF_FIXED_, 1～) = 1固定、部品リスト.Def(DF_FIXED_, 1～) = 0;解除</remarks>
    Sub setFix(ByVal pObj As MainCanbus, ByVal pSw As Boolean)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        If IsNothing(pObj) Then Exit Sub

        '固定（部品リスト.Def(DF_FIXED_, 1～) = 1）
        If pSw = True Then
            ' With no selected part (UBound 0), fixing exits before the save and refresh.
            If UBound(pObj.G_CurParts) <= 0 Then Exit Sub
            ' Row 15 is set to 1 for each selected part, leaving out the last slot.
            For i = 0 To pObj.G_CurParts.Length - 2
                j = pObj.G_CurParts(i)
                pObj.Def(15, j) = 1
            Next

            '固定解除（部品リスト.Def(DF_FIXED_, 1～) = 0）
        Else

            ' Unfixing ignores the selection and clears row 15 in columns 0 through UBound(Def, 2)
            ' - 1, even when nothing is selected.
            For i = 0 To UBound(pObj.Def, 2) - 1
                k = i
                pObj.Def(15, k) = 0
            Next

        End If
        '位置保持のため
        pObj._Owner.PrcAndo(pObj._Owner, pObj, "SAVE")

        'Canbus再表示
        pObj.Refresh()

    End Sub
#End Region

#Region "ID:0000359の対応(2/9) Phase2"
    ''' <summary>選択されている部品のグループ</summary>
    ''' <param name="pObj">選択されている部品</param>
    ''' <param name="pSw">Trueの場合グルーピングする</param>
    ''' <remarks>部品リスト.Def(DF_GROUP_NO_, 1～) = グループＮｏ</remarks>
    Sub setGroup(ByVal pObj As MainCanbus, ByVal pSw As Boolean)
        Dim sID() As Integer
        Dim sData(,) As String
        Dim i As Integer
        Dim cnt As Integer
        Dim iIdx As Integer
        Dim iDef As Integer
        Dim strNext As String
        Dim bExists As Boolean

        If IsNothing(pObj) Then Exit Sub
        ' Needs at least two selected parts: Length 3 gives 2 and continues.
        If pObj.G_CurParts.Length - 1 <= 1 Then Exit Sub '単一部品を選択されたかチェック

        ' The new group number is one more than what getLastGno returns for row 43.
        iIdx = getLastGno(pObj.Def, 43) + 1

        '物件データ領域以外を選択してる際にループで物件データ領域を読み込まないようにする
        cnt = 0
        bExists = True
        ' The first pass collects each distinct DB part once, with its rows 44 to 46, so cnt
        ' counts distinct DB parts.
        For i = 0 To pObj.G_CurParts.Length - 2
            iDef = pObj.G_CurParts(i)
            If ("DB" = getDefType("R", pObj.Def, iDef)) Then
                bExists = True
                If cnt > 0 Then
                    Dim k As Integer

                    For k = 0 To cnt - 1
                        If iDef = sID(k) Then
                            bExists = False
                            Exit For
                        End If
                    Next
                End If

                If bExists Then
                    ' ReDim Preserve grows sID and the last dimension of sData together, one
                    ' column for each new DB part.
                    ReDim Preserve sID(cnt), sData(2, cnt)

                    'Canbusの配列用のIndexに置き換える
                    sID(cnt) = iDef

                    sData(0, cnt) = NVL(pObj.Def(44, iDef), "")
                    sData(1, cnt) = NVL(pObj.Def(45, iDef), "")
                    sData(2, cnt) = NVL(pObj.Def(46, iDef), "")
                    cnt = cnt + 1
                End If
            End If
        Next

        ' Grouping stops before any change when two or more DB parts are selected; ungrouping goes
        ' on whatever the count.
        If pSw = True AndAlso cnt > 1 Then
            MsgBox("物件データ領域(赤色の四角)が2つ以上含む、部品のグループ化はできません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        strNext = ""

        For i = 0 To pObj.G_CurParts.Length - 2
            iDef = pObj.G_CurParts(i)
            'グループ化
            If pSw = True Then
                ' Every selected part in a group, DB parts included, gets the same number in row
                ' 43.
                pObj.Def(43, iDef) = iIdx
                If "TX" = getDefType("R", pObj.Def, iDef) Or "PI" = getDefType("R", pObj.Def, iDef) Then
                    ' With exactly one DB part, each TX or PI part whose rows 44 to 46 differ from
                    ' it takes that part's values.
                    If cnt = 1 Then
                        If sData(0, cnt - 1) <> NVL(pObj.Def(44, iDef), "") Or sData(1, cnt - 1) <> NVL(pObj.Def(45, iDef), "") Or sData(2, cnt - 1) <> NVL(pObj.Def(46, iDef), "") Then
                            pObj.Def(44, iDef) = sData(0, cnt - 1)
                            pObj.Def(45, iDef) = sData(1, cnt - 1)
                            pObj.Def(46, iDef) = sData(2, cnt - 1)
                            If "PI" = getDefType("R", pObj.Def, iDef) Then
                                ' strNext alternates across the changed PI parts: the first gets
                                ' ファイル名１, the second ファイル名２, the third ファイル名１ again.
                                Select Case strNext
                                    Case "", "ファイル名２"
                                        strNext = "ファイル名１"
                                    Case "ファイル名１"
                                        strNext = "ファイル名２"
                                End Select
                                pObj.Def(47, iDef) = strNext
                            End If
                        End If
                    End If
                End If
                'グループ化　解除
            Else
                ' Ungrouping clears row 43 only for the selected parts.
                pObj.Def(43, iDef) = Nothing
            End If
        Next

        '位置保持のため
        pObj._Owner.PrcAndo(pObj._Owner, pObj, "SAVE")

        'テキスト、物件データグループ解除、画面再表示
        If pSw <> True Then
            ' After ungrouping, the canvas is redrawn with a new classGDI and the result of
            ' iniCurParts, and the region returned is stored in hRgn.
            pObj.hRgn = drawCanbus(pObj, New jp.co.act.graphics.classGDI(pObj), iniCurParts(pObj))
        End If

    End Sub
#End Region

#End Region

#End Region

#End Region

End Class
