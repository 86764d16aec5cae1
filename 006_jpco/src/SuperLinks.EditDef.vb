' Keeps a two-dimensional definition table up to date in place, with the column as the first index
' and the row as the second. Column 1 holds a group number and column 0 marks a row as filled.
' editDef copies a value down a group, delDef clears a row and the matching rows after it, and
' getLastGno finds the largest value in one column. chkOverText either shrinks the font or trims
' the text.
Imports jp.co.act.graphics
Imports jp.co.act.common.COM_FUNC

Partial Public Class SuperLinks
    Inherits comMDIForm


  '文字がオーバーするか確認
  Private Sub chkOverText(ByVal GDI As classGDI, ByVal pObj As Object, ByVal pPos As Integer)
    ' Below size 5 the font stops shrinking; instead the last character of column 36 is dropped
    ' and bTextOver is set.
    If (GDI.TextInfo.FontSize < 5) Then
      Dim sTxt As String
      sTxt = CStr(pObj.Def(36, pPos))
      pObj.Def(36, pPos) = sTxt.Substring(0, sTxt.Length - 1)
      GDI.TextInfo.TargetText = pObj.Def(36, pPos)
      bTextOver = True
    Else
      GDI.TextInfo.FontSize = GDI.TextInfo.FontSize - 1
    End If
  End Sub

  Public Sub addG_CurParts(ByVal pObj As Object, ByVal pDef As Object, ByVal pNo As Integer)
    Dim UB As Integer
    UB = UBound(pObj.G_CurParts)
    ' For example, with UB=3 the array grows to 0..4, pNo goes into slot 3 and the new slot 4 is
    ' left empty.
    ReDim Preserve pObj.G_CurParts(UB + 1)
    pObj.G_CurParts(UB) = pNo
  End Sub

  Public Sub editDef(ByVal pDef As Object, ByVal pNo As Integer, ByVal pCol As Int16, ByVal pValue As Object)
    Dim i As Integer
    Dim UB As Integer
    Dim nG As Integer

    UB = UBound(pDef, 2)
    nG = pDef(1, pNo)
    pDef(pCol, pNo) = pValue

    For i = pNo + 1 To UB
      ' Empty rows are skipped; the first filled row with another group number ends the copy.
      If Not IsNothing(pDef(0, i)) Then
        If nG <> pDef(1, i) Then Exit For
        pDef(pCol, i) = pValue
      End If
    Next
  End Sub

  Public Sub delDef(ByVal pDef As Object, ByVal pNo As Integer)
    Dim i As Integer
    Dim UB As Integer
    Dim nG As Integer
    Dim sType As String

    UB = UBound(pDef, 2)
    nG = pDef(1, pNo)
    sType = getDefType("R", pDef, pNo)

    pDef(0, pNo) = Nothing
    pDef(1, pNo) = Nothing
    pDef(2, pNo) = Nothing
    pDef(43, pNo) = Nothing
    For i = pNo + 1 To UB
      If Not IsNothing(pDef(0, i)) Then
        ' With RM or MP, clearing goes on while column 41 equals the type; with ZG, rows whose "R"
        ' type is HD are cleared.
        If sType = "RM" Or sType = "MP" Then
          If sType <> pDef(41, i) Then Exit For
        ElseIf sType = "ZG" And getDefType("R", pDef, i) = "HD" Then
          'ブレードの場合のみ処理
        ElseIf sType <> getDefType("L", pDef, i) Then
          Exit For
        End If

        pDef(0, i) = Nothing
        pDef(1, i) = Nothing
        pDef(2, i) = Nothing
        pDef(43, i) = Nothing
      End If
    Next
  End Sub

  '最終行取得
  Public Function getLastGno(ByVal pDef As Object, ByVal pNo As Int16) As Integer
    Dim i As Integer
    Dim UB As Integer
    Dim nLastG As Integer = 0

    UB = UBound(pDef, 2)
    For i = 0 To UB
      If Not IsNothing(pDef(0, i)) Then
        If CStr(pDef(0, i)).Substring(2, 2) <> "SZ" Then
          ' NVL counts Nothing as 0, so the result is 0 when no row qualifies.
          If NVL(pDef(pNo, i), 0) > nLastG Then
            nLastG = NVL(pDef(pNo, i), 0)
          End If
        End If
      End If
    Next

    getLastGno = nLastG
  End Function

End Class
