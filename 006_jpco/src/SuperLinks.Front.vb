' Both methods walk the second dimension of a MainCanbus Def table and collect the Def(1, J)
' values of the entries that pass a filter. They then pass that list to setDefPos, whose result
' replaces DefNo. The TX filter here compares Def(0, J) with the padded text, while the ST/TX
' filter uses getDefType.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Windows.Forms.Cursor
Imports System.Drawing.Printing

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''過濾定義
    Public Sub setFrontTgJs(ByVal pObj As MainCanbus)
        Dim I, J, endP As Integer
        Dim TypeStr As String
        ' Each match grows the list to I + 2 slots, so it always ends with one unfilled zero; two
        ' matches give three entries.
        Dim TmpList(0) As Integer
        endP = UBound(pObj.Def, 2)
        '抓取TX
        I = 0

        ' The loop stops at endP - 1, so the last column of Def is never examined.
        For J = 0 To endP - 1
            '不是null
            If IsNothing(pObj.Def(0, J)) = False Then
                TypeStr = getDefType("R", pObj.Def, J)
                '抓取TX
                If pObj.Def(0, J) = Space(2) & "TX" Then
                    ReDim Preserve TmpList(I + 1)
                    TmpList(I) = pObj.Def(1, J)
                    I = I + 1
                End If
            End If
        Next

        '設定4-2定義
        pObj.DefNo = setDefPos(2, pObj.DefNo, pObj.Def, TmpList, pObj.G_CurCbus)

    End Sub

    ''過濾定義
    Public Sub setFrontSt(ByVal pObj As MainCanbus)
        Dim I, J, endP As Integer
        Dim TypeStr As String
        Dim TmpList(0) As Integer
        endP = UBound(pObj.Def, 2)
        '抓取ST TX
        I = 0

        For J = 0 To endP - 1
            '不是null
            If IsNothing(pObj.Def(0, J)) = False Then
                TypeStr = getDefType("R", pObj.Def, J)
                '抓取ST TX
                If TypeStr = "ST" Or TypeStr = "TX" Then
                    ReDim Preserve TmpList(I + 1)
                    TmpList(I) = pObj.Def(1, J)
                    I = I + 1
                End If
            End If
        Next

        '設定1-1定義
        pObj.DefNo = setDefPos(1, pObj.DefNo, pObj.Def, TmpList, pObj.G_CurCbus)
    End Sub

End Class
