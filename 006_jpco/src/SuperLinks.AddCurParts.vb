' Merges the rows held in CurDef.Def into a 61-column definition table and returns it, either
' rebuilding the table (pMode 0) or appending to it (pMode 1). Each copied row has a fixed set of
' numeric columns multiplied by a factor LineMul, which depends on sVer, the target's G_CurCbus
' and DrawParts. When sVer is not 30, a second pass runs setTgV3 and setDrawPoints over the new
' rows, treating each run of grouped rows as one unit and applying RM mirror flags through
' pObj.G_CurParts. Option Strict Off is what allows pObj, typed Object, to use late-bound members
' such as G_CurCbus and DefNo.
Option Strict Off
Option Explicit On
Imports jp.co.act.common.COM_FUNC
Partial Public Class SuperLinks
	Inherits comMDIForm
	
    ''' <summary>
    ''' pDef is rebuilt in mode 0 and extended in mode 1, so in mode 1 it must already be a 2-D
    ''' array whose first bound is 60. pObj.DefNo is resized in step with it. Each layout leaves the
    ''' highest row of pDef unfilled, and the second pass stops before that row.
    ''' </summary>
    Public Function AddCurParts(ByVal pObj As Object, ByVal pDef As Object, ByRef pMode As Integer) As Object
        Dim i As Integer
        Dim datRows, maxGno As Integer
        Dim index As Integer
        Dim LineMul As Single
        Dim rtnDef As Object
        Dim OldCabLength As Integer
        Dim DefType As String
        Dim endNo As Integer
        Dim sNo As Short
        Dim Sign_Type As String

        Dim curDefType As String

        index = 0
        LineMul = 1
        rtnDef = 0

        ' With nothing to copy, the incoming table is returned untouched, and no scaling or point
        ' setup runs.
        If CurDef.Length <= 0 Then
            AddCurParts = pDef
            Exit Function
        End If

        ' LineMul stays 1 for sVer 30, for canvases 2 and 4, and whenever DrawParts is RM or MP.
        ' Otherwise it follows the grid span: for example, fGridSpan 15.12 gives about 0.2222 and
        ' 30.24 gives about 0.4444.
        If sVer <> 30 Then
            If pObj.G_CurCbus <> 2 And pObj.G_CurCbus <> 4 Then
                LineMul = 0.2222222222222222# * PaperInfo.fGridSpan / 15.12
            End If
            If DrawParts = "RM" Or DrawParts = "MP" Then
                LineMul = 1
            End If
        End If

        ' In append mode every copied row gets this group number, one above what getLastGno
        ' reports for pObj.Def.
        maxGno = getLastGno(pObj.Def, 1) + 1

        sNo = 0
        If pMode = 0 Then
            'CAB
            DefType = getDefType("R", CurDef.Def, 0)
            OldCabLength = CurDef.Length
            ' Any error in this block, such as a failed DefNo resize, is skipped rather than
            ' raised.
            On Error Resume Next
            ' Canvases 2 and 3 need an SZ row at row 0. If CurDef does not start with one, a slot
            ' is added and filled from PaperInfo, and copying starts at row 1. For example,
            ' CurDef.Length 4 gives rows 0 to 5: row 0 is SZ, rows 1 to 4 are copied and row 5
            ' stays empty.
            If (pObj.G_CurCbus = 2 Or pObj.G_CurCbus = 3) And (DefType <> "SZ") Then

                OldCabLength = OldCabLength + 1
                ReDim pDef(60, OldCabLength)
                ReDim CType(pObj, MainCanbus).DefNo(OldCabLength)
                CType(pObj, MainCanbus).DefNo(0) = 0

                pDef(0, 0) = Space(2) & "SZ"

                pDef(1, 0) = PaperInfo.sSizeZumen
                pDef(2, 0) = PaperInfo.bOrient
                pDef(3, 0) = PaperInfo.iMarginTop
                pDef(4, 0) = PaperInfo.iMarginLeft
                pDef(5, 0) = PaperInfo.iMarginRight
                pDef(6, 0) = PaperInfo.iMarginBottom

                ' For canvas 2 the inserted SZ row also gets defaults in columns 10 to 14.
                If pObj.G_CurCbus = 2 Then
                    pDef(10, 0) = True
                    pDef(11, 0) = True
                    pDef(11, 0) = True
                    pDef(12, 0) = 0
                    pDef(13, 0) = 0
                    pDef(14, 0) = 0
                End If
                index = index + 1
            Else
                ' Without an inserted SZ row, CurDef rows 0 to Length-1 land on the same rows and
                ' row Length stays empty.
                ReDim pDef(60, OldCabLength)
                ReDim CType(pObj, MainCanbus).DefNo(OldCabLength)
            End If
        Else
            DefType = getDefType("R", CurDef.Def, 0)
            ' If the incoming set starts with an SZ row, only its columns 10 to 14 are merged into
            ' the existing row 0, and only for canvas 2, with empty values becoming True. sNo = 1
            ' then skips that row in the copy.
            If DefType = "SZ" Then
                If pObj.G_CurCbus = 2 Then
                    pDef(10, 0) = NVL(CurDef.Def(10, 0), True)
                    pDef(11, 0) = NVL(CurDef.Def(11, 0), True)
                    pDef(12, 0) = NVL(CurDef.Def(12, 0), True)
                    pDef(13, 0) = NVL(CurDef.Def(13, 0), True)
                    pDef(14, 0) = NVL(CurDef.Def(14, 0), True)
                End If
                sNo = 1
            End If
            ' Appending starts at the current upper bound, which is the table's unfilled last row.
            ' For example, UBound 5, Length 4 and sNo 1 give a new bound of 8, with rows 5 to 7
            ' filled and row 8 left empty.
            index = UBound(pDef, 2)
            ReDim Preserve pDef(60, index + CurDef.Length - sNo)
            On Error Resume Next
            ReDim Preserve CType(pObj, MainCanbus).DefNo(index + CurDef.Length - sNo)
            ' The type of the first copied row drives the column 0 renaming in the loop.
            DefType = getDefType("R", CurDef.Def, sNo)
        End If

        ' Errors in the copy jump to lbl_end only until the resume-next statement inside the loop
        ' first runs; after that, errors anywhere later in the function are skipped.
        On Error GoTo lbl_end
        For j As Integer = sNo To CurDef.Length - 1

            ' In append mode, a row with no value in column 41 gets the leading row's type (XY,
            ' TG, JS or MK) as the first two characters of column 0, keeping characters 2 and 3.
            ' For example, "ABCD" with type XY becomes "XYCD".
            If pMode = 1 And j > 0 Then
                If NVL(CurDef.Def(41, j), "") = "" Then
                    If DefType = "XY" Or DefType = "TG" Or DefType = "JS" Or _
                        DefType = "MK" Then
                        CurDef.Def(0, j) = DefType & CStr(CurDef.Def(0, j)).Substring(2, 2)
                    End If
                End If
            End If

            datRows = index + j - sNo
            ' DefNo maps each new row to its own index.
            pObj.DefNo(datRows) = datRows
            For i = 0 To 60
                ' Mode 1 overwrites column 1 with maxGno and column 2 with a 1-based sequence over
                ' the copied rows; every other column is copied unchanged.
                If pMode = 1 And i = 1 Then
                    'GnoV2
                    pDef(i, datRows) = maxGno
                ElseIf pMode = 1 And i = 2 Then
                    'GnoV2
                    pDef(i, datRows) = j - sNo + 1
                Else
                    pDef(i, datRows) = CurDef.Def(i, j)
                End If
            Next
            curDefType = getDefType("R", pDef, datRows)
            ' SZ rows are not scaled. Other rows have columns 3 to 14, 18 and 50 to 57 multiplied
            ' by LineMul, and the Select below scales the extra columns each type uses.
            If curDefType <> "SZ" Then
                pDef(3, datRows) = pDef(3, datRows) * LineMul
                pDef(4, datRows) = pDef(4, datRows) * LineMul
                pDef(5, datRows) = pDef(5, datRows) * LineMul
                pDef(6, datRows) = pDef(6, datRows) * LineMul
                pDef(7, datRows) = pDef(7, datRows) * LineMul
                pDef(8, datRows) = pDef(8, datRows) * LineMul
                pDef(9, datRows) = pDef(9, datRows) * LineMul
                pDef(10, datRows) = pDef(10, datRows) * LineMul
                pDef(11, datRows) = pDef(11, datRows) * LineMul
                pDef(12, datRows) = pDef(12, datRows) * LineMul
                pDef(13, datRows) = pDef(13, datRows) * LineMul
                pDef(14, datRows) = pDef(14, datRows) * LineMul
                pDef(50, datRows) = pDef(50, datRows) * LineMul
                pDef(51, datRows) = pDef(51, datRows) * LineMul
                pDef(52, datRows) = pDef(52, datRows) * LineMul
                pDef(53, datRows) = pDef(53, datRows) * LineMul
                pDef(54, datRows) = pDef(54, datRows) * LineMul
                pDef(55, datRows) = pDef(55, datRows) * LineMul
                pDef(56, datRows) = pDef(56, datRows) * LineMul
                pDef(57, datRows) = pDef(57, datRows) * LineMul
                pDef(18, datRows) = pDef(18, datRows) * LineMul

            End If
            On Error Resume Next
            Select Case curDefType
                Case "RM", "MP"
                    pDef(39, datRows) = pDef(39, datRows) * LineMul
                    pDef(40, datRows) = pDef(40, datRows) * LineMul

                Case "XY", "JS", "TG", _
                "RR", "RW", "WL", "WW", "PL" 'dPDF
                    pDef(33, datRows) = pDef(33, datRows) * LineMul
                Case "TX" 'gaitext
                    pDef(34, datRows) = pDef(34, datRows) * LineMul
                Case "RC"
                    pDef(37, datRows) = pDef(37, datRows) * LineMul
                    pDef(38, datRows) = pDef(38, datRows) * LineMul
                    pDef(39, datRows) = pDef(39, datRows) * LineMul
                    pDef(40, datRows) = pDef(40, datRows) * LineMul
                Case "CR"
                    pDef(30, datRows) = pDef(30, datRows) * LineMul
                    pDef(31, datRows) = pDef(31, datRows) * LineMul
                    pDef(32, datRows) = pDef(32, datRows) * LineMul
                    pDef(33, datRows) = pDef(33, datRows) * LineMul
                Case "CI"
                    pDef(30, datRows) = pDef(30, datRows) * LineMul
                    pDef(31, datRows) = pDef(31, datRows) * LineMul
                Case Else
                    ' A type not listed above is scaled in columns 31 and 32 only if
                    ' chkPartsCategory returns WIND for it.
                    If chkPartsCategory(curDefType) = "WIND" Then
                        pDef(31, datRows) = pDef(31, datRows) * LineMul
                        pDef(32, datRows) = pDef(32, datRows) * LineMul
                    End If
            End Select
        Next

        ' For canvas 1 in rebuild mode, sSize and sOrent are taken from columns 1 and 2 of row 1;
        ' sOrent is False only when column 2 is "P".
        If pObj.G_CurCbus = 1 And pMode = 0 Then
            sSize = pDef(1, 1)
            sOrent = True
            If pDef(2, 1) = "P" Then
                sOrent = False
            End If
        End If

        If sVer <> 30 Then
            Call setTgV3(pDef)

            ' The pass starts at index, so rows that were already in the table before an append
            ' are not revisited.
            endNo = UBound(pDef, 2)
            For i = index To endNo - 1
                DefType = getDefType("R", pDef, i)
                Select Case DefType
                    ' For grouped types only the leading row gets setDrawPoints. The inner loop
                    ' advances i past each following row of the same group, matching RM and MP
                    ' members by column 41 and other types by the left type; rows whose left type
                    ' is Nothing are absorbed as well. The outer Next then lands on the first row
                    ' after the group.
                    Case "RM", "MP", "XY", "TG", "JS", "MK", "ZG", "SW"
                        datRows = i
                        Call setDrawPoints(pDef, i, "VER")
                        For j As Integer = i + 1 To endNo - 1
                            Sign_Type = getDefType("L", pDef, j)
                            If Not IsNothing(Sign_Type) Then
                                If DefType = "RM" Or DefType = "MP" Then
                                    If DefType <> NVL(pDef(41, j), "") Then
                                        Exit For
                                    End If
                                Else
                                    If DefType <> Sign_Type Then
                                        Exit For
                                    End If
                                End If
                            End If
                            i = i + 1
                        Next
                        ' The lead row index is placed in pObj.G_CurParts(0) for the
                        ' setReversePoints calls: column 38 = "1" requests REV_H and column 37 =
                        ' "1" requests REV_V. G_CurParts is then replaced with a new one-element
                        ' array.
                        If DefType = "RM" Then
                            Dim curParts(1) As Object
                            pObj.G_CurParts = curParts
                            pObj.G_CurParts(0) = datRows

                            If NVL(pDef(38, datRows), "0") = "1" Then
                                Call setReversePoints(pObj, pDef, "REV_H")
                            End If

                            If NVL(pDef(37, datRows), "0") = "1" Then
                                Call setReversePoints(pObj, pDef, "REV_V")
                            End If
                            ReDim curParts(0)
                            pObj.G_CurParts = curParts
                        End If
                    Case "SZ"
                        'Nothing

                    Case Else
                        Call setDrawPoints(pDef, i, "VER")

                End Select
            Next
        End If

        AddCurParts = pDef
        Exit Function
' On an error caught here, the result is a table with a single empty row instead of the partial
' copy.
lbl_end:
        ReDim pDef(60, 0)
        rtnDef = pDef
        AddCurParts = rtnDef

    End Function
End Class
