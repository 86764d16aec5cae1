' Draws a CAN diagram through drawCanbus_core, with several overloads that differ only in how the
' drawing area is clipped. The unclipped variants pass False and discard the core's result. The
' clipped variants set a clip on the GDI first, pass True, and return the core's Region array.
' Option Strict Off lets pObj's DefNo and Def be resolved at run time.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports jp.co.Link
Imports VB = Microsoft.VisualBasic

Partial Public Class SuperLinks
	Inherits comMDIForm

    ''' <summary>
    ''' Passes Nothing in place of a definition number and draws the currently loaded CurDef rather
    ''' than pObj's own definition.
    ''' </summary>
    Function drawCurParts(ByVal pObj As Object, ByVal GDI As jp.co.act.graphics.classGDI) 'CurDef（読み込んだ部品）を描く
        drawCanbus_core(pObj, Nothing, CurDef.Def, GDI, False)
    End Function

    Function drawCanbus(ByVal pObj As Object, ByVal GDI As jp.co.act.graphics.classGDI) 'ADD 2013/02/08 不具合No.112 CAN図書き込み処理を統一
        drawCanbus_core(pObj, pObj.DefNo, pObj.Def, GDI, False)
    End Function

    ''' <summary>指定されたCAN図を指定された範囲内に描画する</summary>
    ''' <param name="pObj">描画するCAN図</param>
    ''' <param name="GDI">描画先</param>
    ''' <param name="pRect">描画を許可する範囲</param>
    ''' <returns>bmp出力用。Mdiエンジン利用CAN図描画では使用不可</returns>
    Function drawCanbus(ByVal pObj As Object, ByVal GDI As jp.co.act.graphics.classGDI, ByVal pRect As Region) As Region()
        ' The existing clip is cleared so that only pRect limits the drawing.
        GDI.freeClip()
        GDI.setClip(pRect)
        Return drawCanbus_core(pObj, pObj.DefNo, pObj.Def, GDI, True)
    End Function

    ''' <summary>指定されたCAN図を指定された範囲内に描画する</summary>
    ''' <param name="pObj">描画するCAN図</param>
    ''' <param name="GDI">描画先</param>
    ''' <param name="pRect">描画を許可する範囲</param>
    ''' <returns>bmp出力用。Mdiエンジン利用CAN図描画では使用不可</returns>
    Function drawCanbus(ByVal pObj As Object, ByVal GDI As jp.co.act.graphics.classGDI, ByVal pRect As Rectangle) As Region()
        ' Dim rects(1) makes a two-element array, but the array overload's loop never reads the
        ' last element, so only rects(0) is used.
        Dim rects(1) As Rectangle
        rects(0) = pRect
        Return drawCanbus(pObj, GDI, rects)
    End Function

    ''' <summary>指定されたCAN図を指定された範囲内に描画する（複数領域指定可能）</summary>
    ''' <param name="pObj">描画するCAN図</param>
    ''' <param name="GDI">描画先</param>
    ''' <param name="pRect">描画を許可する範囲の配列</param>
    ''' <returns>bmp出力用。Mdiエンジン利用CAN図描画では使用不可</returns>
    Function drawCanbus(ByVal pObj As Object, ByVal GDI As jp.co.act.graphics.classGDI, ByVal pRect() As Rectangle) As Region()
        Dim i As Integer
        ' The loop stops at UBound - 1, so the last rectangle in pRect is never applied.
        For i = 0 To UBound(pRect) - 1
            ' Each rectangle grows by 10 on every side and is changed in the caller's array
            ' itself. For example, (100,50,200,80) becomes (90,40,220,100).
            pRect(i).X = pRect(i).X - 10
            pRect(i).Y = pRect(i).Y - 10
            pRect(i).Width = pRect(i).Width + 20
            pRect(i).Height = pRect(i).Height + 20
            ' The first rectangle sets the clip, and each later one is unioned onto it.
            If i = 0 Then
                GDI.setClip(pRect(i))
            Else
                GDI.setClipUnion(pRect(i))
            End If
        Next
        Return drawCanbus_core(pObj, pObj.DefNo, pObj.Def, GDI, True)

    End Function

End Class
