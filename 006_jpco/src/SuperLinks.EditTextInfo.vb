' Fits a text item onto the drawing canvas by measuring it with classGDI, sizing its font to the
' item's area, and writing the font, text and database settings back into the item's column of
' pObj.Def. The type code returned by getDefType picks the sizing rule. XY groups switch to their
' TX column and fit inside a box reduced by a margin, and ST fits the text along a line. Other
' types stretch their end point to the text. Shrinking is done by repeated chkOverText calls, with
' a fresh measurement after each one. The class-level bTextOver flag decides whether a limit
' warning is shown.
Option Strict Off
Option Explicit On
Imports jp.co.act.common
Imports jp.co.act.graphics

Partial Public Class SuperLinks
    Inherits comMDIForm

	Sub editTextInfo(ByVal pObj As Object, ByVal pPos As Integer, ByVal pTextInfo As strTextInfo)

		' Nothing to measure, so Def is left untouched.
		If IsNothing(pTextInfo.TargetText) Then Exit Sub

        ' orgPos keeps the item's own column because pPos may move to a TX column of an XY group
        ' further on; the start coordinates, Def(16) and setDrawPoints use orgPos.
        Dim orgPos As Integer = pPos
		Dim sX As Single        'クリック時の座標を保存
		Dim sY As Single
		Dim eX As Single
		Dim eY As Single
        Dim sHos As Single
        Dim sJou As Single
        Dim sXY As String
        Dim sXY1 As Single
        Dim sXY2 As Single
        Dim i As Integer
		Dim sNG As String

        sX = pObj.Def(3, orgPos)
		sY = pObj.Def(4, orgPos)
		eX = pObj.Def(5, orgPos)
		eY = pObj.Def(6, orgPos)

		sXY = getDefType("R", pObj.Def, orgPos)

		sXY1 = 0
		If sXY = "XY" Then
			' Row 33 of the item's column supplies a margin that is later subtracted from both
			' sides of the box; an empty value gives 0.
			sXY1 = COM_FUNC.NVL(pObj.Def(33, pPos), 0)
            ' Scans the following columns while their code keeps the same two-character prefix,
            ' stopping at the first whose third and fourth characters are TX; that column then
            ' receives all text settings.
            For i = pPos + 1 To UBound(pObj.Def, 2) - 1
                If IsNothing(pObj.Def(0, i)) = False Then
                    If sXY <> CStr(pObj.Def(0, i)).Substring(0, 2) Then Exit For
                    If CStr(pObj.Def(0, i)).Substring(2, 2) = "TX" Then
                        pPos = i
                        Exit For
                    End If
                End If
            Next i
        End If

        Dim objGDI As New classGDI(pObj)

        '属性Set
        objGDI.TextInfo.TargetText = pTextInfo.TargetText
		objGDI.TextInfo.FontName = COM_FUNC.NVL(pTextInfo.FontName, "")
		objGDI.TextInfo.FontSize = pTextInfo.FontSize
		' Font sizes below 1 are raised to 1 before measuring.
		If pTextInfo.FontSize < 1 Then objGDI.TextInfo.FontSize = 1
        objGDI.TextInfo.FontTate = pTextInfo.FontTate
        objGDI.TextInfo.FontStyle = pTextInfo.FontStyle

        '文字列の範囲を取得
        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)

        '空のカラムを設定
        pObj.Def(36, pPos) = pTextInfo.TargetText

        sNG = "0"
        '文字列の幅、高さばあいで大きい時
        If pTextInfo.TextRect.Width > 0 And pTextInfo.TextRect.Height > 0 Then
            ' Box size comes from the corner rows: for example, Def(3)=10 and Def(5)=110 give sHos
            ' 100.
            sHos = Math.Abs(pObj.Def(5, pPos) - pObj.Def(3, pPos))
            sJou = Math.Abs(pObj.Def(6, pPos) - pObj.Def(4, pPos))
            ' Text that would run past the canvas from its start point switches to TextPos "1",
            ' the fit-by-resizing mode. A zero-size side is replaced by the distance to the canvas
            ' edge and flagged in sNG, so other types stretch their end point.
            If pObj.Def(3, pPos) + pTextInfo.TextRect.Width > pObj.getCanbusWidth Or pObj.Def(4, pPos) + pTextInfo.TextRect.Height > pObj.getCanbusHeight Then
                pTextInfo.TextPos = "1"
                If sHos <= 0 Then
                    sNG = "1"
                    sHos = pObj.getCanbusWidth - pObj.Def(3, pPos)
                End If
                If sJou <= 0 Then
                    sNG = "1"
                    sJou = pObj.getCanbusHeight - pObj.Def(4, pPos)
                End If
            End If
            '多重動作とつなぐ
            If sXY = "XY" Then
                ' With Def(16) set, the box is turned to match the text direction: horizontal text
                ' takes the shorter side as its width and vertical text the longer one. For
                ' example, a 200 by 50 box with horizontal text becomes sHos 50, sJou 200.
                If COM_FUNC.NVL(pObj.Def(16, orgPos), 0) <> 0 Then
                    If pTextInfo.FontTate <> "1" Then
                        If sHos > sJou Then
                            sXY2 = sHos
                            sHos = sJou
                            sJou = sXY2
                        End If
                    Else
                        If sHos < sJou Then
                            sXY2 = sHos
                            sHos = sJou
                            sJou = sXY2
                        End If
                    End If
                End If

                ' The margin is taken from both sides and floored at 0, so with a margin of 5, 50
                ' and 200 become 45 and 195.
                sHos = sHos - sXY1
                sJou = sJou - sXY1
                If sHos < 0 Then
                    sHos = 0
                End If
                If sJou < 0 Then
                    sJou = 0
                End If

                '選択できる大きさより文字が大きい時は小さくする
                If pTextInfo.FontSize > roomMaxFontsize Then
                    pTextInfo.FontSize = roomMaxFontsize
                    objGDI.TextInfo.FontSize = pTextInfo.FontSize
                End If
            End If

            If sXY = "ST" Then
                ' ST fits the text along a line: the width is the line length and the height is
                ' twice row 30's value, which defaults to 8, giving 16.
                sHos = objGDI.GetLineLen(pObj.Def(3, pPos), pObj.Def(4, pPos), pObj.Def(5, pPos), pObj.Def(6, pPos))
                sJou = (COM_FUNC.NVL(pObj.Def(30, pPos), 8) * 2)
            End If

            If (sXY = "XY" Or sXY = "ST") AndAlso pTextInfo.TextPos <> "1" Then
                ' Each chkOverText call must change objGDI.TextInfo so that the rectangle shrinks;
                ' these loops end only once the height, then the width, fits.
                Do While sJou < pTextInfo.TextRect.Height
                    chkOverText(objGDI, pObj, pPos)
                    pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                Loop
                Do While sHos < pTextInfo.TextRect.Width
                    chkOverText(objGDI, pObj, pPos)
                    pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                Loop
            End If

            '範囲内の場合の処理
            If pTextInfo.TextPos = "1" Then
                bTextOver = False
                If pTextInfo.FontTate = "1" Then
                    ' Vertical text first grows one point at a time until its height reaches the
                    ' box, then is cut back until both height and width fit; horizontal text below
                    ' does the same, led by width.
                    Do While sJou > pTextInfo.TextRect.Height
                        objGDI.TextInfo.FontSize += 1
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                    Do While sJou < pTextInfo.TextRect.Height
                        chkOverText(objGDI, pObj, pPos)
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                    Do While sHos < pTextInfo.TextRect.Width
                        chkOverText(objGDI, pObj, pPos)
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                Else
                    Do While sHos > pTextInfo.TextRect.Width
                        objGDI.TextInfo.FontSize += 1
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                    Do While sHos < pTextInfo.TextRect.Width
                        chkOverText(objGDI, pObj, pPos)
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                    Do While sJou < pTextInfo.TextRect.Height
                        chkOverText(objGDI, pObj, pPos)
                        pTextInfo.TextRect = objGDI.getTextRect(objGDI.TextInfo)
                    Loop
                End If
            End If
            ' Only the fitted size is copied back; the caller's other attributes stay as passed.
            pTextInfo.FontSize = objGDI.TextInfo.FontSize

            If bTextOver = True Then
                MsgBox("指定の範囲内では文字数の制限があります。" & vbCrLf & "青枠内をダブルクリックするとフォントサイズ又は位置の変更で文字数を増やす事ができます。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
            End If

            ' Cleared after the warning so that a later call does not show it again.
            bTextOver = False

            '選択できる大きさより文字が大きい時は小さくする
            If sXY = "XY" Then
                ' Clamped again because the growth loops can push the size past roomMaxFontsize.
                If pTextInfo.FontSize > roomMaxFontsize Then
                    pTextInfo.FontSize = roomMaxFontsize
                    objGDI.TextInfo.FontSize = pTextInfo.FontSize
                End If
            End If

            If sXY <> "SC" And sXY <> "ST" And sXY <> "XY" Then
                ' Other types keep the text inside the box by pushing the end point out to the
                ' start plus the text size when the box is too small or was zero, then the draw
                ' points are rebuilt for the item's column.
                If sHos < pTextInfo.TextRect.Width Or sNG = "1" Then
                    pObj.Def(5, pPos) = pObj.Def(3, pPos) + pTextInfo.TextRect.Width
                End If
                If sJou < pTextInfo.TextRect.Height Or sNG = "1" Then
                    pObj.Def(6, pPos) = pObj.Def(4, pPos) + pTextInfo.TextRect.Height
                End If

                '座標から表示位置へのポイントを設定
                setDrawPoints(CType(pObj, MainCanbus).Def, orgPos)
            End If
        End If

		pObj.Def(35, pPos) = pTextInfo.FontName
		pObj.Def(34, pPos) = pTextInfo.FontSize
		pObj.Def(28, pPos) = pTextInfo.FontTate
        ' Style, alignment, vertical alignment and position mode are stored together as one string
        ' with no separator.
        pObj.Def(33, pPos) = pTextInfo.FontStyle & pTextInfo.TextAlign & pTextInfo.TextValign & pTextInfo.TextPos

        pObj.Def(47, pPos) = pTextInfo.DbCol
        pObj.Def(48, pPos) = pTextInfo.DbFormat
        pObj.Def(59, pPos) = pTextInfo.DbColChk

        ' Releases the GDI resources held by the measuring object.
        objGDI.freeGDI()
        objGDI = Nothing

    End Sub

End Class
