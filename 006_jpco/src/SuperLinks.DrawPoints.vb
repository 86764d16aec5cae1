' Computes the drawing points for one row of a part-definition table and for the grouped rows that
' follow it. Each row holds a start and end point in columns 3 to 6 and an angle in degrees in
' column 16. The method writes four points into columns 50 to 57: start, end, and two more
' corners, except that window parts take a stored point from columns 31 and 32. After placing its
' own row, it walks the following rows while they belong to the same group and scales, offsets and
' rotates them relative to the leading row. RM and MP groups keep their start point in columns 39
' and 40 between calls, so a later call can move the whole group by the difference.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
  Inherits comMDIForm

  ''' <summary>
  ''' pDef is indexed as (column, row) and is changed in place, and pPos is the leading row. The
  ''' pMode values tested here are VER, ROT_90 and ROT_270, and any non-empty pMode also turns off
  ''' the column 26 scale for RM and MP groups.
  ''' </summary>
  Public Sub setDrawPoints(ByVal pDef As Object, ByVal pPos As Integer, ByVal pMode As String)
    Dim sx As Single
    Dim sy As Single
    Dim ex As Single
    Dim ey As Single
    Dim th As Single
    Dim mx As Single
    Dim my As Single
    ' cls supplies the Rad factor for converting degrees and the GetRotatePoint calls used for
    ' every rotation in this method.
    Dim cls As New jp.co.act.graphics.classGDI
    Dim odx As Single = 0
    Dim ody As Single = 0

    ' 座標変換(回転)
    sx = pDef(3, pPos)
    sy = pDef(4, pPos)
    ex = pDef(5, pPos)
    ey = pDef(6, pPos)
    ' An empty angle counts as 0 degrees. It is converted to radians once the RM and MP
    ' bookkeeping is done.
    th = NVL(pDef(16, pPos), 0)

    ' 描画タイプ取
    Dim dt As String
    ' dt chooses every branch below and is compared with the type codes of the grouped rows.
    dt = getDefType("R", pDef, pPos)

    Dim ddx As Single = 0
    Dim ddy As Single = 0
    Dim sc As Single = 1

    ' ddx and ddy must be taken before columns 39 and 40 are overwritten. They are the move of the
    ' start point since the last call, and outside VER every grouped part is shifted by them later. Example:
    ' stored 100 and new sx 112 give ddx 12.
    If dt = "RM" Or dt = "MP" Then
      ddx = sx - pDef(39, pPos)
      ddy = sy - pDef(40, pPos)
      ' Column 26 is the group scale. It is used on grouped rows only when pMode is empty.
      sc = NVL(pDef(26, pPos), 1)
      If pMode <> "" Then
        sc = 1
      End If

      pDef(39, pPos) = sx
      pDef(40, pPos) = sy
      If pMode = "VER" Then
        ' VER places grouped parts from the new base directly, so no move is applied.
        ddx = 0
        ddy = 0
        ' Columns 11 to 14 of the leading row take its current rectangle. Each grouped row's own
        ' columns 11 and 12 later serve as that row's offset origin.
        pDef(11, pPos) = sx
        pDef(12, pPos) = sy
        pDef(13, pPos) = ex
        pDef(14, pPos) = ey
      End If
    End If

    ' 回転
    th = th * cls.Rad

    ' (mx, my) is the rectangle centre, which is the pivot for the row's own corners and, except
    ' for TG, for its grouped rows. Example: sx 10 and ex 30 give mx 20.
    mx = sx + (ex - sx) / 2
    my = sy + (ey - sy) / 2

    Dim rpx As PointF
    Dim rpe As PointF
    Dim ref As PointF
    Dim rex As PointF

    Dim pnts() As PointF

    If th <> 0 Then
      If dt = "TG" Then
        ' For TG, GetRotatePoint is given the start as the pivot and only the end point moves. The
        ' two remaining slots are then built axis-aligned from the start and the rotated end.
        rpx = cls.GetRotatePoint(sx, sy, ex, ey, th)
        pDef(50, pPos) = sx
        pDef(51, pPos) = sy

        pDef(52, pPos) = rpx.X
        pDef(53, pPos) = rpx.Y
        pDef(54, pPos) = sx
        pDef(55, pPos) = rpx.Y
        pDef(56, pPos) = rpx.X
        pDef(57, pPos) = sy
      Else
        ' All four corners are rotated about the centre, so the result can be a tilted rectangle.
        rpx = cls.GetRotatePoint(mx, my, sx, sy, th)
        rpe = cls.GetRotatePoint(mx, my, ex, ey, th)
        ref = cls.GetRotatePoint(mx, my, sx, ey, th)
        rex = cls.GetRotatePoint(mx, my, ex, sy, th)

        ReDim pnts(3)
        pnts(0) = rpx
        pnts(1) = rpe
        pnts(2) = ref
        pnts(3) = rex
        pnts = getEdgeRect(pnts)


        odx = sx - pnts(0).X
        ody = sy - pnts(0).Y
        odx = 0
        ody = 0

        ' The rotated corners go into the same slot order as in the unrotated case: start, end,
        ' (start x, end y), then (end x, start y).
        pDef(50, pPos) = rpx.X + odx
        pDef(51, pPos) = rpx.Y + ody
        pDef(52, pPos) = rpe.X + odx
        pDef(53, pPos) = rpe.Y + ody
        pDef(54, pPos) = ref.X + odx
        pDef(55, pPos) = ref.Y + ody
        pDef(56, pPos) = rex.X + odx
        pDef(57, pPos) = rex.Y + ody
      End If
    Else
      ' Without rotation, slots 54/55 hold (sx, ey) and 56/57 hold (ex, sy), so the four slots are
      ' the rectangle's corners.
      pDef(50, pPos) = sx
      pDef(51, pPos) = sy
      pDef(52, pPos) = ex
      pDef(53, pPos) = ey
      pDef(54, pPos) = sx
      pDef(55, pPos) = ey
      pDef(56, pPos) = ex
      pDef(57, pPos) = sy

      ' 窓の描画座標（PL,TXは補正しない）
      If chkPartsCategory(dt) = "WIND" Then
        ' A window part keeps its stored reference point in the third slot instead of a corner.
        pDef(54, pPos) = pDef(31, pPos)
        pDef(55, pPos) = pDef(32, pPos)
      End If
    End If


    ' ｼﾝﾎﾞﾙの線ベースの補正は"丸・円弧部品(RM,MP)","直線(XY)","回転(TG)","矩形・楕円(JS)",・“Ｔ” ・  ・●(MK)
    '  ・△(ZG)
    Select Case dt
      ' Only these types move grouped rows. Any other type stops once its own points are set.
      Case "RM", "MP", "XY", "TG", "JS", "MK", "ZG", "SW", "RS", "RZ"

        Dim wxs As Single = 1
        Dim wys As Single = 1
        Dim rvx As Single = 0
        Dim rvy As Single = 0
        Dim tyy As Single = 0
        Dim xw As Single
        Dim xh As Single
        Dim uu As Integer
        ' uu is the last row index of pDef, and the loop below runs up to uu - 1.
        uu = UBound(pDef, 2)
        ' xw and xh (columns 26 and 27, default 1) scale grouped RM and MP rows in VER mode. tyy
        ' (column 33) shifts grouped points by half its value.
        xw = NVL(pDef(26, pPos), 1)
        xh = NVL(pDef(27, pPos), 1)
        tyy = NVL(pDef(33, pPos), 0)

        Select Case dt
          Case "TG"
            ' 矩形・楕円・回転部品の幅比率のオフセットを算出

            Dim pt As PointF
            ' getRatioTg returns per-axis ratios, wxs and wys, which scale each grouped row's
            ' offset from the start point.
            pt = getRatioTg(cls, tyy, New PointF(sx, sy), New PointF(ex, ey), NVL(pDef(28, pPos), "0"))
            wxs = pt.X
            wys = pt.Y

            ' TG groups rotate about the start point, not the centre.
            mx = sx
            my = sy
            ' rvx and rvy are the two Y positions picked by alignment codes 1 and 2 in columns 44
            ' and 45. Example: tyy 11 gives sy - 5 and sy + 5, the same as the default for tyy 0.
            If tyy = 0 Then
              rvx = sy - 5
              rvy = sy + 5
            Else
              rvx = sy - (tyy - 1) / 2
              rvy = sy + (tyy - 1) / 2
            End If
          Case "XY", "JS"
            ' 矩形・楕円の幅比率のオフセットを算出
            Dim pt As PointF
            pt = getRatioJs(tyy, New PointF(sx, sy), New PointF(ex, ey))
            wxs = pt.X
            wys = pt.Y
          Case Else
            ' Other types reset tyy so that no half-value shift is applied to their grouped rows.
            tyy = 0
        End Select

        ' For RM, grouped rows turn by the mode's quarter turn rather than by column 16. The
        ' column 16 angle only affected the row's own corners above.
        If dt = "RM" Then
          Select Case pMode
            Case "ROT_90"
              th = 90 * cls.Rad
            Case "ROT_270"
              th = 270 * cls.Rad
            Case Else
              th = 0
          End Select
        End If

        ' These values are set only by TG, XY, JS or TX grouped rows. They are declared outside
        ' the loop, so a row that does not set them reuses whatever an earlier row left.
        Dim cci As New PointF(1, 1)
        Dim cw As Single = 1
        Dim ch As Single = 1

        Dim jrx As Single
        Dim jry As Single
        Dim jrw As Single
        Dim jrh As Single
        Dim jrt As Single
        Dim jrs As Single

        ' 最初のシンボルにあわせて、文字の向き変更
        For i As Integer = pPos + 1 To uu - 1
          Dim ls As String
          Dim rs As String
          ls = getDefType("L", pDef, i)
          rs = getDefType("R", pDef, i)

          ' A row without a left type is skipped but does not end the group.
          If Not IsNothing(ls) Then
            If dt = "RM" Or dt = "MP" Then
              ' Column 41 of each grouped row must equal the leading type, and the first mismatch
              ' ends the group.
              If dt <> NVL(pDef(41, i), "") Then
                Exit For
              End If
              If pMode = "VER" Then
                ' In VER, columns 3 to 6 of the grouped row are rewritten in place as offsets from
                ' its own columns 11 and 12. They are then scaled by xw and xh and placed at the
                ' leading base in columns 39 and 40. Example: x 50, column 11 value 40, xw 2 and
                ' base 100 give 120.
                pDef(3, i) = pDef(3, i) - NVL(pDef(11, i), 0)
                pDef(4, i) = pDef(4, i) - NVL(pDef(12, i), 0)
                pDef(5, i) = pDef(5, i) - NVL(pDef(11, i), 0)
                pDef(6, i) = pDef(6, i) - NVL(pDef(12, i), 0)

                pDef(50, i) = pDef(3, i) * xw + pDef(39, pPos)
                pDef(51, i) = pDef(4, i) * xh + pDef(40, pPos)
                pDef(52, i) = pDef(5, i) * xw + pDef(39, pPos)
                pDef(53, i) = pDef(6, i) * xh + pDef(40, pPos)
                ' A window row has its reference point rebased the same way, and both trailing
                ' slots hold that single point.
                If chkPartsCategory(rs) = "WIND" Then
                  pDef(31, i) = pDef(31, i) - NVL(pDef(11, i), 0)
                  pDef(32, i) = pDef(32, i) - NVL(pDef(12, i), 0)
                  pDef(54, i) = pDef(31, i) * xw + pDef(39, pPos)
                  pDef(55, i) = pDef(32, i) * xh + pDef(40, pPos)

                  pDef(56, i) = pDef(54, i)
                  pDef(57, i) = pDef(55, i)
                Else
                  pDef(54, i) = pDef(50, i)
                  pDef(55, i) = pDef(53, i)
                  pDef(56, i) = pDef(52, i)
                  pDef(57, i) = pDef(51, i)
                End If
                Select Case rs
                  ' For these types only column 30 is scaled by the width factor.
                  Case "DN", "JR", "RV", "RD", "RH", "ST", "TN", "BR", "MN", "RS", "RZ"
                    pDef(30, i) = pDef(30, i) * xw
                  Case "TG"
                    ' 座標ベースの幅をセット（高さは、中心位置を軸に全体を回転）
                    jrt = NVL(pDef(16, i), 0) * cls.Rad

                    jrw = pDef(50, i)
                    jrh = pDef(51, i)
                    jrx = pDef(50, i)
                    jry = pDef(51, i)

                    pDef(33, i) = pDef(33, i) * xw
                    ' jrs is 1.25 times column 33. Example: 8 gives 10.
                    jrs = NVL(pDef(33, i), 0) * 10 / 8

                    If jrs = 0 Then
                      rvx = jrh - 5
                      rvy = jrh + 5
                    Else
                      rvx = jrh - (jrs - 1) / 2
                      rvy = jrh + (jrs - 1) / 2
                    End If

                    cci = getRatioTg(cls, jrs, New PointF(pDef(50, i), pDef(51, i)), New PointF(pDef(52, i), pDef(53, i)), NVL(pDef(28, i), "0"))
                    cw = NVL(pDef(26, i), 1)
                    ch = NVL(pDef(27, i), 1)

                  Case "XY", "JS"
                    ' 座標ベースの幅をセット（高さは、中心位置を軸に全体を回転）
                    jrt = NVL(pDef(16, i), 0) * cls.Rad
                    ' XY and JS rows rotate about their own centre but scale about their start
                    ' point.
                    jrx = pDef(50, i) + (pDef(52, i) - pDef(50, i)) / 2

                    jry = pDef(51, i) + (pDef(53, i) - pDef(51, i)) / 2
                    jrw = pDef(50, i)
                    jrh = pDef(51, i)

                    pDef(33, i) = pDef(33, i) * xw
                    jrs = NVL(pDef(33, i), 0) * 10 / 8

                    cci = getRatioJs(jrs, New PointF(pDef(50, i), pDef(51, i)), New PointF(pDef(52, i), pDef(53, i)))
                    cw = NVL(pDef(26, i), 1)
                    ch = NVL(pDef(27, i), 1)
                  Case "WL", "WW", "PL"
                    ' The factor here is xw times 1.25. Example: xw 2 scales column 33 by 2.5.
                    pDef(33, i) = pDef(33, i) * (xw * 10 / 8)
                  Case "TX"
                    ' A TX row scales column 34 and rotates about its own centre. It does not set
                    ' jrw, jrh, jrs or cci.
                    pDef(34, i) = pDef(34, i) * xw
                    jrt = NVL(pDef(16, i), 0) * cls.Rad

                    jrx = pDef(50, i) + (pDef(52, i) - pDef(50, i)) / 2
                    jry = pDef(51, i) + (pDef(53, i) - pDef(51, i)) / 2
                End Select

                ' 文字の方向変更（線と文字もあわせるため）
                If ls = "TG" Or rs = "TG" Or ls = "JS" Or rs = "JS" _
                 Or ls = "XY" Or rs = "XY" Or rs = "TX" Then

                  ' A left TG row scales X from jrw by cci.X and shifts it by jrs / 2. Y follows
                  ' the column 44 and 45 alignment codes, in the same way as the TG parent path.
                  If ls = "TG" Then
                    pDef(50, i) = jrw + jrs / 2 + (pDef(50, i) - jrw) * cci.X
                    pDef(52, i) = jrw + jrs / 2 + (pDef(52, i) - jrw) * cci.X

                    Select Case NVL(pDef(44, i), 0)
                      Case 1  '中央
                        pDef(51, i) = rvx
                      Case 2  '下
                        pDef(51, i) = rvy
                      Case Else
                        pDef(51, i) = jrh + (pDef(51, i) - jrh) * cci.Y
                    End Select

                    Select Case NVL(pDef(45, i), 0)
                      Case 1  '中央
                        pDef(53, i) = rvx
                      Case 2  '下
                        pDef(53, i) = rvy
                      Case Else
                        pDef(53, i) = jrh + (pDef(53, i) - jrh) * cci.Y
                    End Select
                    pDef(54, i) = pDef(50, i)
                    pDef(55, i) = pDef(53, i)
                    pDef(56, i) = pDef(52, i)
                    pDef(57, i) = pDef(51, i)

                  End If
                  ' A left JS or XY row first applies its own column 26 and 27 ratios, then cci
                  ' with a jrs / 2 shift on both axes. Example: jrw 100, x 120, cw 1, cci.X 2 and
                  ' jrs 4 give 142.
                  If ls = "JS" Or ls = "XY" Then
                    If cw <> 1 Then
                      pDef(50, i) = jrw + (pDef(50, i) - jrw) * cw
                      pDef(52, i) = jrw + (pDef(52, i) - jrw) * cw
                    End If
                    If ch <> 1 Then
                      pDef(51, i) = jrh + (pDef(51, i) - jrh) * ch
                      pDef(53, i) = jrh + (pDef(53, i) - jrh) * ch
                    End If

                    pDef(50, i) = jrw + jrs / 2 + (pDef(50, i) - jrw) * cci.X
                    pDef(51, i) = jrh + jrs / 2 + (pDef(51, i) - jrh) * cci.Y

                    pDef(52, i) = jrw + jrs / 2 + (pDef(52, i) - jrw) * cci.X
                    pDef(53, i) = jrh + jrs / 2 + (pDef(53, i) - jrh) * cci.Y

                    pDef(54, i) = pDef(50, i)
                    pDef(55, i) = pDef(53, i)
                    pDef(56, i) = pDef(52, i)
                    pDef(57, i) = pDef(51, i)
                  End If

                  ' The four slots are turned by the grouped row's own angle about (jrx, jry).
                  ' When the right type does not set jrt, the value left by an earlier row is
                  ' used.
                  If jrt <> 0 Then
                    rpx = cls.GetRotatePoint(jrx, jry, pDef(50, i), pDef(51, i), jrt)
                    rpe = cls.GetRotatePoint(jrx, jry, pDef(52, i), pDef(53, i), jrt)
                    ref = cls.GetRotatePoint(jrx, jry, pDef(54, i), pDef(55, i), jrt)
                    rex = cls.GetRotatePoint(jrx, jry, pDef(56, i), pDef(57, i), jrt)

                    pDef(50, i) = rpx.X
                    pDef(51, i) = rpx.Y
                    pDef(52, i) = rpe.X
                    pDef(53, i) = rpe.Y
                    pDef(54, i) = ref.X
                    pDef(55, i) = ref.Y
                    pDef(56, i) = rex.X
                    pDef(57, i) = rex.Y
                  End If

                End If
              End If

              ' Every RM and MP grouped row, in any mode, is shifted by the leading row's move.
              ' ddx and ddy are 0 in VER.
              pDef(50, i) = pDef(50, i) + ddx
              pDef(51, i) = pDef(51, i) + ddy
              pDef(52, i) = pDef(52, i) + ddx
              pDef(53, i) = pDef(53, i) + ddy
              pDef(54, i) = pDef(54, i) + ddx
              pDef(55, i) = pDef(55, i) + ddy
              pDef(56, i) = pDef(56, i) + ddx
              pDef(57, i) = pDef(57, i) + ddy

              ' sc is 1 whenever pMode is non-empty, so this scaling only runs on calls with an
              ' empty mode. Width columns are scaled by type, then every point is scaled about the
              ' base in columns 39 and 40. Example: sc 2, base 100 and x 110 give 120.
              If sc <> 1 Then
                Select Case rs
                  Case "XY", "WW"
                    pDef(33, i) = pDef(33, i) * sc
                  Case "WL"
                    pDef(48, i) = NVL(pDef(48, i), 0) * sc
                  Case "TX"
                    pDef(34, i) = pDef(34, i) * sc
                  Case "DN", "JR", "RV", "RD", "RH", "ST", "TN", "BR", "MN", "RS", "RZ"
                    'Do Nothing
                End Select
                pDef(50, i) = pDef(39, pPos) + (pDef(50, i) - pDef(39, pPos)) * sc
                pDef(51, i) = pDef(40, pPos) + (pDef(51, i) - pDef(40, pPos)) * sc
                pDef(52, i) = pDef(39, pPos) + (pDef(52, i) - pDef(39, pPos)) * sc
                pDef(53, i) = pDef(40, pPos) + (pDef(53, i) - pDef(40, pPos)) * sc
                pDef(54, i) = pDef(39, pPos) + (pDef(54, i) - pDef(39, pPos)) * sc
                pDef(55, i) = pDef(40, pPos) + (pDef(55, i) - pDef(40, pPos)) * sc
                pDef(56, i) = pDef(39, pPos) + (pDef(56, i) - pDef(39, pPos)) * sc
                pDef(57, i) = pDef(40, pPos) + (pDef(57, i) - pDef(40, pPos)) * sc
              End If

              ' The last step turns each grouped row about the leading centre. The angle is the
              ' mode's quarter turn for RM and the column 16 angle for MP.
              rpx = cls.GetRotatePoint(mx, my, pDef(50, i), pDef(51, i), th)
              rpe = cls.GetRotatePoint(mx, my, pDef(52, i), pDef(53, i), th)
              ref = cls.GetRotatePoint(mx, my, pDef(54, i), pDef(55, i), th)
              rex = cls.GetRotatePoint(mx, my, pDef(56, i), pDef(57, i), th)

              pDef(50, i) = rpx.X
              pDef(51, i) = rpx.Y
              pDef(52, i) = rpe.X
              pDef(53, i) = rpe.Y
              pDef(54, i) = ref.X
              pDef(55, i) = ref.Y
              pDef(56, i) = rex.X
              pDef(57, i) = rex.Y
            Else

              ' 座標移動
              If dt = "ZG" And rs = "HD" Then
              ElseIf ls <> dt Then
                ' Other groups continue while the grouped row's left type equals dt. A ZG group
                ' also keeps rows whose right type is HD, whatever their left type.
                Exit For
              End If

              Select Case dt
                Case "TG"
                  ' X1, X2, Y1, Y2, X3 and Y3 are not declared in this method, so under Option
                  ' Explicit they are declared outside it and are shared beyond this call. X is
                  ' scaled by wxs from sx and shifted by tyy / 2, and rotation here is about the
                  ' start point.
                  X1 = sx + tyy / 2 + (pDef(3, i) - sx) * wxs
                  X2 = sx + tyy / 2 + (pDef(5, i) - sx) * wxs

                  ' Column 44 code 1 gives rvx, code 2 gives rvy, and any other value scales the
                  ' stored Y by wys from sy.
                  Select Case NVL(pDef(44, i), 0)
                    Case 1  '中央
                      Y1 = rvx
                    Case 2  '下
                      Y1 = rvy
                    Case Else
                      Y1 = sy + (pDef(4, i) - sy) * wys
                  End Select

                  Select Case NVL(pDef(45, i), 0)
                    Case 1  '中央
                      Y2 = rvx
                    Case 2  '下
                      Y2 = rvy
                    Case Else
                      Y2 = sy + (pDef(6, i) - sy) * wys
                  End Select

                  rpx = cls.GetRotatePoint(mx, my, X1, Y1, th)
                  rpe = cls.GetRotatePoint(mx, my, X2, Y2, th)
                  ref = cls.GetRotatePoint(mx, my, X1, Y2, th)
                  rex = cls.GetRotatePoint(mx, my, X2, Y1, th)

                  pDef(50, i) = rpx.X
                  pDef(51, i) = rpx.Y
                  pDef(52, i) = rpe.X
                  pDef(53, i) = rpe.Y
                  pDef(54, i) = ref.X
                  pDef(55, i) = ref.Y
                  pDef(56, i) = rex.X
                  pDef(57, i) = rex.Y

                Case Else
                  If dt = "JS" Then
                    ' JS scales both axes from the start and shifts by tyy / 2. Other types keep
                    ' their stored coordinates before rotation.
                    X1 = sx + tyy / 2 + (pDef(3, i) - sx) * wxs
                    X2 = sx + tyy / 2 + (pDef(5, i) - sx) * wxs
                    Y1 = sy + tyy / 2 + (pDef(4, i) - sy) * wys
                    Y2 = sy + tyy / 2 + (pDef(6, i) - sy) * wys
                  Else
                    X1 = pDef(3, i)
                    X2 = pDef(5, i)
                    Y1 = pDef(4, i)
                    Y2 = pDef(6, i)
                  End If

                  ' Rotation is about the leading row's centre by its column 16 angle.
                  rpx = cls.GetRotatePoint(mx, my, X1, Y1, th)
                  rpe = cls.GetRotatePoint(mx, my, X2, Y2, th)

                  pDef(50, i) = rpx.X
                  pDef(51, i) = rpx.Y
                  pDef(52, i) = rpe.X
                  pDef(53, i) = rpe.Y
                  ' 窓の描画座標（PL,TXは補正しない）
                  If chkPartsCategory(rs) = "WIND" Then
                    ' A window row's reference point is rotated once and written to both trailing
                    ' slots.
                    X3 = pDef(31, i)
                    Y3 = pDef(32, i)

                    ref = cls.GetRotatePoint(mx, my, X3, Y3, th)

                    pDef(54, i) = ref.X
                    pDef(55, i) = ref.Y
                    pDef(56, i) = ref.X
                    pDef(57, i) = ref.Y
                  Else
                    ref = cls.GetRotatePoint(mx, my, X1, Y2, th)
                    rex = cls.GetRotatePoint(mx, my, X2, Y1, th)

                    pDef(54, i) = ref.X
                    pDef(55, i) = ref.Y
                    pDef(56, i) = rex.X
                    pDef(57, i) = rex.Y
                  End If

                  pDef(50, i) = pDef(50, i) + odx
                  pDef(51, i) = pDef(51, i) + ody
                  pDef(52, i) = pDef(52, i) + odx
                  pDef(53, i) = pDef(53, i) + ody
                  pDef(54, i) = pDef(54, i) + odx
                  pDef(55, i) = pDef(55, i) + ody
                  pDef(56, i) = pDef(56, i) + odx
                  pDef(57, i) = pDef(57, i) + ody
              End Select
            End If

            ' 文字座標
            If rs = "TX" Then
              ' An unrotated text row outside an MK group is rebuilt from swapRect's result. The
              ' start is its origin, the end is the origin plus its size, and the corners are
              ' recomputed. This applies in both the RM/MP path and the other path.
              If (dt <> "MK" And NVL(pDef(16, i), 0) = 0) Then

                Dim xxxr As RectangleF

                xxxr = swapRect(pDef(50, i), pDef(51, i), pDef(52, i), pDef(53, i))

                pDef(50, i) = xxxr.X
                pDef(51, i) = xxxr.Y
                pDef(52, i) = xxxr.X + xxxr.Width
                pDef(53, i) = xxxr.Y + xxxr.Height

                pDef(54, i) = pDef(50, i)
                pDef(55, i) = pDef(53, i)
                pDef(56, i) = pDef(52, i)
                pDef(57, i) = pDef(51, i)

              End If
            End If
          End If

        Next
    End Select


  End Sub

End Class
