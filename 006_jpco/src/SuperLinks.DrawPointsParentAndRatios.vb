' Computes PointF scale factors that shrink a segment by a wall width, where 1 means unchanged.
' getRatioTg scales along the segment length from the GDI helper; getRatioJs scales each axis
' separately.
Option Strict Off
Option Explicit On

Imports jp.co.act.controls.comCtrl
Imports jp.co.act.db.Data_TRESA
Imports jp.co.act.common.Common
Imports jp.co.act.session.Session
Imports jp.co.drawing.Draw
Imports jp.co.drawing.Draw.netApi

Partial Public Class SuperLinks
    Inherits comMDIForm


    Public Sub setDrawPoints(ByVal pDef As Object, ByVal pPos As Integer)
        ' Forwards to the three-argument overload with an empty third argument.
        setDrawPoints(pDef, pPos, "")
    End Sub

    Public Sub setDrawPointsParent(ByVal pDef As Object, ByVal pPos As Integer)

    End Sub
    Public Function getRatioTg(ByVal GDI As jp.co.act.graphics.classGDI, ByVal pWallWidth As Single, ByVal pPos1 As PointF, ByVal pPos2 As PointF, ByVal pYratio As String) As PointF
        Dim nRatio As New PointF
        nRatio.X = 1
        nRatio.Y = 1

        Dim nTgLen As Single

        nTgLen = GDI.GetLineLen(pPos1.X, pPos1.Y, pPos2.X, pPos2.Y)

        ' A zero length keeps both ratios at 1 and avoids dividing by zero; length 100 with wall
        ' 10 gives X = 0.9.
        If nTgLen <> 0 Then
            nRatio.X = (nTgLen - pWallWidth) / nTgLen
            ' Y copies X only when pYratio is "1"; otherwise Y stays 1.
            If pYratio = "1" = True Then
                nRatio.Y = nRatio.X
            End If
        End If

        Return nRatio

    End Function
    Public Function getRatioJs(ByVal pWallWidth As Single, ByVal pPos1 As PointF, ByVal pPos2 As PointF) As PointF
        Dim nRatio As New PointF

        Dim nTgLenx As Single
        Dim nTgLeny As Single

        nTgLenx = Math.Abs(pPos2.X - pPos1.X)
        nTgLeny = Math.Abs(pPos2.Y - pPos1.Y)

        nRatio.X = 1
        nRatio.Y = 1

        ' dx 50, dy 20, wall 5 give 0.9 and 0.75; a zero extent keeps 1.
        If nTgLenx > 0 Then
            nRatio.X = (nTgLenx - pWallWidth) / nTgLenx
        End If
        If nTgLeny > 0 Then
            nRatio.Y = (nTgLeny - pWallWidth) / nTgLeny
        End If

        Return nRatio
    End Function
End Class
