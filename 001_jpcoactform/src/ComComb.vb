Option Strict Off
Option Explicit On

Imports System.Data.Odbc

''' <summary>
''' One combo box filled from a code/name table: the codes and names in list order.
''' </summary>
Public Class ComComb
    Public pCCMB_objName As String
    Public pCCMB_CD01() As String
    Public pCCMB_Name() As String

    ' Fills pcmb and the code and name arrays from pTable; returns an error text or "".
    Public Function SetDBCombo(ByVal pcmb As System.Windows.Forms.ComboBox, ByVal pTable As String, ByVal pCodeField As String, _
                               ByVal pNameField As String, ByVal pOrder As String, ByVal pCONN As OdbcConnection) As String
        Dim wCd As New ArrayList
        Dim wName As New ArrayList
        Try
            Dim cmd As New OdbcCommand("SELECT " & pCodeField & "," & pNameField & " FROM " & pTable & " ORDER BY " & pOrder, pCONN)
            Dim rec As OdbcDataReader = cmd.ExecuteReader
            Try
                While rec.Read
                    wCd.Add(CStr(NVL(rec.Item(0), "")))
                    wName.Add(CStr(NVL(rec.Item(1), "")))
                End While
            Finally
                rec.Close()
            End Try
        Catch ex As Exception
            Return ex.Message
        End Try
        pCCMB_objName = pcmb.Name
        pCCMB_CD01 = CType(wCd.ToArray(GetType(String)), String())
        pCCMB_Name = CType(wName.ToArray(GetType(String)), String())
        pcmb.Items.Clear()
        pcmb.Items.AddRange(pCCMB_Name)
        Return ""
    End Function
End Class
