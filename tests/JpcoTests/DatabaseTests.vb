Option Strict Off
Imports System.IO
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Xunit
Imports jp.co.act.form
Imports jp.co.act.common

' A fresh database made from the schema, reached by the program's own connection string.
Public Module TestDb
    Public ReadOnly AppDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))

    ' A folder holding a copy of SuperV3.3.mdb as SuperV3.mdb; returns the connection string.
    Public Function NewConnString() As String
        ' Each call copies the database into its own GUID-named folder, so tests never write to
        ' the shipped file or to each other's copy.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "jpco-db-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDir, "Data/DB/SuperV3.3.mdb"), Path.Combine(dir, "SuperV3.mdb"))
        ' The DBQ path is joined with a backslash, as the Access ODBC driver's path is written.
        Return "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & dir & "\SuperV3.mdb"
    End Function
End Module

Public Class DatabaseTests

    <Fact>
    Public Sub CsvFindsATablesColumns()
        Dim db As New COM_DB(NewConnString())
        Dim csv As New ComCsv
        ' The test expects GetField to return an empty string once it has filled the pCC_ arrays
        ' for that table.
        Assert.Equal("", csv.GetField(0, "賃貸_建物", db.CONN))
        ' Each pCC_DataField entry starts with the column name and a space; the same index reads
        ' the column's type and size.
        Dim i As Integer = Array.FindIndex(csv.pCC_DataField, Function(s) s.StartsWith("物件番号 "))
        Assert.True(i >= 0)
        Assert.Equal("Char", csv.pCC_DataType(i))
        Assert.Equal(50, csv.pCC_ColumnSize(i))
        Assert.DoesNotContain(csv.pCC_DataField, Function(s) s.StartsWith("物件コード "))
        Assert.Equal("Date", csv.pCC_DataType(Array.FindIndex(csv.pCC_DataField, Function(s) s.StartsWith("物件登録日 "))))
        db.DisConnect()
    End Sub
End Class
