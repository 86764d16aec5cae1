Option Strict Off
Option Explicit On

Imports System.Data.Odbc

''' <summary>
''' Base form of ComCsv, ComDataAdd and ComSearch: the grid search, the new code and 枝番, and the
''' key checks of the number and time fields.
''' </summary>
Public Class ComBase
    Inherits System.Windows.Forms.Form

    ' Each row: column name, type (Char/Num/Date), role (Key, Key2, ...), width, alignment.
    Public pCB_FieldName(,) As String
    ' The search key controls; each is matched to its column by its Name.
    Public pCB_SearchKey() As Object
    ' The database connection string, set by the program when it connects.
    Public Shared pCB_ConnString As String = ""
    Public Shared pCB_CsvPath As String = ""
    ' The kind of property that has 区画 rows.
    Public pCB_BuSyuName As String = "売マンション"

    ' Fills the grid from the table or query named by its Tag with the pCB_FieldName columns,
    ' filtered by pWhere, pIniWhere and the search keys; pRecCnt gets the row count. pWhereValue is
    ' the value of the ? in pWhere, where it has one.
    Public Function SetGrid(ByVal pGrid As DataGrid, ByVal pCONN As OdbcConnection, ByRef pRecCnt As Long, _
                            Optional ByVal pWhere As String = "", Optional ByVal pIniWhere As String = "", _
                            Optional ByVal pWhereValue As Object = Nothing) As String
        Dim wTable As String = CStr(pGrid.Tag)
        Dim wSql As String = ""
        Dim wWhere As String = ""
        Dim wSign As String = ""
        Dim lp1, lp2 As Integer
        Dim cmd As New OdbcCommand

        pRecCnt = 0
        For lp1 = 0 To UBound(pCB_FieldName, 1)
            wSql = wSql & wSign & pCB_FieldName(lp1, 0)
            wSign = ","
        Next
        wSql = "SELECT " & wSql & " FROM " & wTable

        If Trim(pWhere) <> "" Then wWhere = "(" & pWhere & ")"
        If Not IsNothing(pWhereValue) Then cmd.Parameters.AddWithValue("@pWhere", pWhereValue)
        If Trim(pIniWhere) <> "" Then wWhere = wWhere & IIf(wWhere = "", "", " AND ") & "(" & pIniWhere & ")"
        If Not IsNothing(pCB_SearchKey) Then
            For lp1 = 0 To UBound(pCB_SearchKey)
                Dim wText As String = Trim(pCB_SearchKey(lp1).Text)
                If wText <> "" Then
                    For lp2 = 0 To UBound(pCB_FieldName, 1)
                        If pCB_FieldName(lp2, 0) = pCB_SearchKey(lp1).Name Then
                            If wWhere <> "" Then wWhere = wWhere & " AND "
                            If pCB_FieldName(lp2, 1) = "Char" Then
                                wWhere = wWhere & pCB_FieldName(lp2, 0) & " LIKE ?"
                                cmd.Parameters.AddWithValue("@" & lp1, "%" & wText & "%")
                            Else
                                wWhere = wWhere & pCB_FieldName(lp2, 0) & " = ?"
                                cmd.Parameters.AddWithValue("@" & lp1, wText)
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
        If wWhere <> "" Then wSql = wSql & " WHERE " & wWhere
        wSql = wSql & " ORDER BY " & pCB_FieldName(0, 0)

        Try
            cmd.CommandText = wSql
            cmd.Connection = pCONN
            Dim dt As New DataTable(wTable)
            Dim da As New OdbcDataAdapter(cmd)
            da.Fill(dt)

            Dim ts As New DataGridTableStyle
            ts.MappingName = wTable
            For lp1 = 0 To UBound(pCB_FieldName, 1)
                Dim col As New DataGridTextBoxColumn
                col.MappingName = dt.Columns(lp1).ColumnName
                col.HeaderText = pCB_FieldName(lp1, 0)
                col.NullText = ""
                If IsNumeric(pCB_FieldName(lp1, 3)) Then col.Width = CInt(pCB_FieldName(lp1, 3))
                If pCB_FieldName(lp1, 4) = "Right" Then col.Alignment = HorizontalAlignment.Right
                ts.GridColumnStyles.Add(col)
            Next
            pGrid.TableStyles.Clear()
            pGrid.TableStyles.Add(ts)
            pGrid.DataSource = dt
            pRecCnt = dt.Rows.Count
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' Empties the search key controls.
    Public Sub ClearKeyField(ByVal pKeys() As Object)
        For Each obj As Object In pKeys
            If TypeOf obj Is CheckBox Then
                obj.Checked = False
            Else
                obj.Text = ""
            End If
        Next
    End Sub

    ' The next free code of pKey in pTblName.
    Public Function GetNewCd(ByVal pTblName As String, ByVal pKey As String, ByVal pCONN As OdbcConnection, ByRef pNewCd As Long) As String
        Try
            Dim cmd As New OdbcCommand("SELECT MAX(" & pKey & ") FROM " & pTblName, pCONN)
            pNewCd = CLng(Val(NVL(cmd.ExecuteScalar(), "0"))) + 1
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' The next free 枝番 of the 物件コード pKey1 in pTblName.
    Public Function GetNewEdaBan(ByVal pTblName As String, ByVal pKey1 As String, ByVal pCONN As OdbcConnection, ByRef pNewEda As Integer) As String
        Try
            Dim cmd As New OdbcCommand("SELECT MAX(枝番) FROM " & pTblName & " WHERE 物件コード = ?", pCONN)
            cmd.Parameters.AddWithValue("@物件コード", pKey1)
            pNewEda = CInt(Val(NVL(cmd.ExecuteScalar(), "0"))) + 1
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' Lets only digits through.
    Public Sub CheckNumKeyPress1(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ' Lets digits and one decimal point through.
    Public Sub CheckNumKeyPress2(ByVal e As KeyPressEventArgs)
        If e.KeyChar = "."c Then
            If TypeOf ActiveControl Is TextBox AndAlso InStr(ActiveControl.Text, ".") > 0 Then e.Handled = True
            Exit Sub
        End If
        CheckNumKeyPress1(e)
    End Sub

    ' A number field left with something that is not a number is refused; a number takes the
    ' format of the field's Tag (",<format>").
    Public Sub CheckNumLostFocus(ByVal pText As TextBox)
        Dim wText As String = Replace(Trim(pText.Text), ",", "")
        If wText = "" Then Exit Sub
        If Not IsNumeric(wText) Then
            MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
            pText.SelectAll()
            pText.Focus()
            Exit Sub
        End If
        Dim ary_tg() As String = Split(CStr(pText.Tag), ",", 2)
        If UBound(ary_tg) > 0 Then pText.Text = Format(CDbl(wText), ary_tg(1))
    End Sub

    ' Lets only digits and the colon through.
    Public Sub CheckTimeKeyPress(ByVal e As KeyPressEventArgs)
        If e.KeyChar <> ":"c Then CheckNumKeyPress1(e)
    End Sub

    ' A time field must hold HH:mm (or HHmm); False when it does not.
    Public Function CheckTimeLostFocus(ByVal pText As TextBox) As Boolean
        Dim wText As String = Replace(Trim(pText.Text), ":", "")
        If wText = "" Then Return True
        If Len(wText) <= 4 And IsNumeric(wText) Then
            wText = Microsoft.VisualBasic.Right("0" & wText, 4)
            If CInt(Microsoft.VisualBasic.Left(wText, 2)) < 24 And CInt(Microsoft.VisualBasic.Right(wText, 2)) < 60 Then
                pText.Text = Microsoft.VisualBasic.Left(wText, 2) & ":" & Microsoft.VisualBasic.Right(wText, 2)
                Return True
            End If
        End If
        MsgBox("入力が正しくありません。", MsgBoxStyle.Exclamation)
        pText.SelectAll()
        pText.Focus()
        Return False
    End Function
End Class
