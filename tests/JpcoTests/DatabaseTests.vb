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
        Dim dir As String = Path.Combine(Path.GetTempPath(), "jpco-db-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDir, "Data/DB/SuperV3.3.mdb"), Path.Combine(dir, "SuperV3.mdb"))
        Return "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & dir & "\SuperV3.mdb"
    End Function
End Module

Public Class DatabaseTests

    ' A record form as the program's forms are: each control's Name is its column, its Tag its role.
    Private Class CompanyForm
        Inherits ComDataAdd
        Public 会員番号 As New TextBox With {.Name = "会員番号", .Tag = "Key"}
        Public 商号 As New TextBox With {.Name = "商号", .Tag = ""}
        Public 登録年月日 As New TextBox With {.Name = "登録年月日", .Tag = "△"}
        Public 変更年月日 As New TextBox With {.Name = "変更年月日", .Tag = "△"}
        Public Sub New()
            Controls.AddRange(New Control() {会員番号, 商号, 登録年月日, 変更年月日})
        End Sub
    End Class

    <Fact>
    Public Sub RecordGoesInIsReadUpdatedAndDeleted()
        Dim db As New COM_DB(NewConnString())
        Assert.Equal(ConnectionState.Open, db.CONN.State)
        Dim frm As New CompanyForm
        frm.GetFormOject(frm, 1)
        Assert.Equal("", frm.SetData(1, "T_自社マスタ", "", db.CONN))

        frm.会員番号.Text = "000000000001"
        frm.商号.Text = "株式会社テスト'不動産"
        Dim f As String = "", v As String = "", w As String = "", stamp As String = ""
        frm.SetInsertSQL(f, v, w)
        frm.AddInsertField(f, v, "登録年月日", "変更年月日", stamp)
        Assert.Equal("", frm.UpDateData("INSERT INTO T_自社マスタ (" & f & ") VALUES (" & v & ")", db.CONN))

        frm.商号.Text = ""
        Assert.Equal("", frm.SetData(0, "T_自社マスタ", w, db.CONN))
        Assert.Equal("株式会社テスト’不動産", frm.商号.Text)
        Assert.Equal(CDate(stamp), CDate(frm.登録年月日.Text))

        frm.商号.Text = "更新後の商号"
        Dim u As String = ""
        frm.SetUpDateSQL(u)
        frm.AddUpdateField(u, "変更年月日", stamp)
        Assert.Equal("", frm.UpDateData("UPDATE T_自社マスタ SET " & u & " WHERE " & w, db.CONN))
        Dim cmd As New OdbcCommand("SELECT 商号 FROM T_自社マスタ WHERE 会員番号 = ?", db.CONN)
        cmd.Parameters.AddWithValue("@会員番号", "000000000001")
        Assert.Equal("更新後の商号", cmd.ExecuteScalar())

        Dim d As String = ""
        frm.MakeDeleteSql(d)
        Assert.Equal("", frm.UpDateData("DELETE * FROM T_自社マスタ WHERE " & d, db.CONN))
        Assert.Null(cmd.ExecuteScalar())
        db.DisConnect()
    End Sub

    <Fact>
    Public Sub CsvFindsATablesColumns()
        Dim db As New COM_DB(NewConnString())
        Dim csv As New ComCsv
        Assert.Equal("", csv.GetField(0, "賃貸_建物", db.CONN))
        Dim i As Integer = Array.FindIndex(csv.pCC_DataField, Function(s) s.StartsWith("物件番号 "))
        Assert.True(i >= 0)
        Assert.Equal("Char", csv.pCC_DataType(i))
        Assert.Equal(50, csv.pCC_ColumnSize(i))
        Assert.DoesNotContain(csv.pCC_DataField, Function(s) s.StartsWith("物件コード "))
        Assert.Equal("Date", csv.pCC_DataType(Array.FindIndex(csv.pCC_DataField, Function(s) s.StartsWith("物件登録日 "))))
        db.DisConnect()
    End Sub

    <Fact>
    Public Sub MissingDatabaseIsAnError()
        Dim db As New COM_DB("Driver={Microsoft Access Driver (*.mdb)};DBQ=" & Path.GetTempPath() & "\no-such\SuperV3.mdb")
        Assert.NotEqual(ConnectionState.Open, db.CONN.State)
    End Sub
End Class
