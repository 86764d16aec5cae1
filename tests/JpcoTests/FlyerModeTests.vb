Option Strict Off
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports jp.co

' The main window started from the command line in flyer mode, behind the licence check: the
' arguments are the ones setCommandPara would read from the command line.
Public Class FlyerWindow
    Inherits MainWindow
    Private ReadOnly args() As String
    Public Sub New(ByVal ParamArray pArgs() As String)
        args = pArgs
    End Sub
    Public Overrides Sub setCommandPara()
        [global].paraIn = args
    End Sub
End Class

' Flyer mode, `jpco.exe x <mode> <folder>\sl_csv\<csv> <target.zmn>`. Needs the SQL Server stand-in:
' python3 stubs/sqlserver/sqlserver.py (its TA_担当者情報 gives staff T001 authority 1).
Public Class FlyerModeTests
    Implements IDisposable
    ' The program's drawing files are in the system's code page (stubs/VBFileSystem).
    Private Shared ReadOnly ansi As Text.Encoding = Text.Encoding.Default
    Private ReadOnly colChin() As String = [global].DBColChin, colComp() As String = [global].DBColComp
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "jpco-flyer-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly shown As New List(Of String)
    Private w As FlyerWindow

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "sl_csv"))
        File.WriteAllLines(Path.Combine(dir, "DbLan.ini"), {"127.0.0.1", "T001", "", ""})
        File.WriteAllLines(Path.Combine(dir, "DBN.ini"), {"ICanSQL"})
    End Sub

    ' Closing the flyer would end the process, so the mode is cleared and the flyer disposed first.
    Public Sub Dispose() Implements IDisposable.Dispose
        w.setModeClear()
        For Each f As Form In w.MdiChildren
            f.Dispose()
        Next
        w.Close()
        [global].DANGOMODE = "CMEIJIN" : [global].DBColChin = colChin : [global].DBColComp = colComp
        Directory.Delete(dir, True)
    End Sub

    ' A flyer (or template) of the program's 60-field records: paper, and texts bound to the CSV's
    ' 物件名称 and 賃料 (its first room) and 商号 (the company).
    Private Shared Sub WriteFlyer(ByVal p As String)
        File.WriteAllBytes(p, ansi.GetBytes(String.Join(vbCrLf, {"Ver3.0", Rec(0, "  SZ", 1, "A4", 2, "R", 3, 10, 4, 10, 5, 10, 6, 10, 10, True, 11, True),
            Bound(100, "物件", "賃貸", "物件名称"), Bound(200, "賃料", "賃貸", "賃料"), Bound(300, "商号", "自社", "商号"), ""})))
    End Sub

    ' A text box 200 x 30 at (100, y) bound to a column of a CSV line.
    Private Shared Function Bound(ByVal y As Integer, ByVal s As String, ByVal db As String, ByVal col As String) As String
        Return Rec(0, "  TX", 3, 100, 4, y, 5, 300, 6, y + 30, 11, 0, 12, 0, 13, 0, 14, 0, 33, "0000", 34, 12, 35, "MS Gothic", 36, """" & s & """", 43, 1, 44, db, 47, col,
                   50, 100, 51, y, 52, 300, 53, y, 54, 300, 55, y + 30, 56, 100, 57, y + 30)
    End Function

    Private Shared Function Rec(ByVal ParamArray f() As Object) As String
        Dim a(59) As String
        For i As Integer = 0 To f.Length - 1 Step 2
            a(f(i)) = f(i + 1)
        Next
        Return String.Join(",", a)
    End Function

    ' The CSV: the company, then one quoted line of 58 fields per room (物件名称, 賃料, 部屋管理No).
    Private Function Csv(ByVal ParamArray rooms()() As String) As String
        Dim lines As New List(Of String) From {"""A-1"",""Aoba Realty"",""Main"",""100-0001"",""Tokyo"",""Bldg"",""03-0000-0000"",""03-0000-0001"""}
        For Each r As String() In rooms
            Dim f(57) As String
            f(1) = r(0) : f(23) = r(1) : f(57) = r(2)
            lines.Add("""" & String.Join(""",""", f) & """")
        Next
        Dim p As String = Path.Combine(dir, "sl_csv", "rooms.csv")
        File.WriteAllLines(p, lines)
        Return p
    End Function

    ' Starts the program in the mode; the template dialog opens its first template with its own
    ' button, message boxes are closed and their texts kept.
    Private Function Start(ByVal mode As String, ByVal csvFile As String, ByVal target As String) As MainCanbus
        w = New FlyerWindow("jpco.exe", "x", mode, csvFile, target)
        Modal.Answering(Sub() w.Show(), AddressOf Answer)
        Return w.chkOpenCanbus()
    End Function

    Private Sub Answer(ByVal f As Form)
        shown.Add(Modal.MessageText(f))
        If TypeOf f Is dlgSellatraOpen Then CType(f, dlgSellatraOpen).btnOpen.PerformClick() Else f.Close()
    End Sub

    Private Shared Function Field(ByVal c As MainCanbus, ByVal col As String) As String
        For i As Integer = 0 To UBound(c.Def, 2)
            If CStr(c.Def(47, i)) = col Then Return CStr(c.Def(36, i))
        Next
        Return Nothing
    End Function

    ' Mode 1: a new flyer from a template, filled from the CSV, saved as name@HHmmss.zmn and logged.
    <Fact>
    Public Sub NewFlyerIsFilledFromTheCsvSavedAndLogged()
        Dim tpl As String = Path.Combine(TestDb.AppDir, "Template", "賃貸", "flyer-test.tpl")
        WriteFlyer(tpl)
        Try
            Dim c As MainCanbus = Start("1", Csv({"Maison Aoba", "85000", "R101"}, {"Aoba Annex", "70000", "R102"}), dir & "\flyer.zmn")
            Assert.Equal({"図面の雛型を選択してください", "図面ひな型選択"}, shown)
            Assert.Equal("Maison Aoba", Field(c, "物件名称"))
            Assert.Equal("Aoba Realty", Field(c, "商号"))
            Modal.Answering(Sub() w.mnuSave.PerformClick(), AddressOf Answer)
        Finally
            File.Delete(tpl)
        End Try
        Assert.Equal("保存しました。", shown.Last())
        Assert.True(w.chkSellatraModeUpdate())
        Dim saved As String = Directory.GetFiles(dir, "flyer@*.zmn").Single()
        Assert.Matches("flyer@\d{6}\.zmn$", saved)
        Assert.Contains("Maison Aoba", File.ReadAllText(saved, ansi))

        Using cn As New SqlConnection("Server=127.0.0.1;Database=ICanSQL;Uid=test;Pwd=test"), cmd As SqlCommand = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = "select 部屋管理No1,部屋管理No2,部屋管理No3,作成日 from TA_SLちらし where ファイル名=@name"
            cmd.Parameters.AddWithValue("@name", Path.GetFileNameWithoutExtension(saved))
            Using r As SqlDataReader = cmd.ExecuteReader()
                Assert.True(r.Read())
                Assert.Equal({"R101", "R102", "0"}, {CStr(r(0)), CStr(r(1)), CStr(r(2))})
                Assert.Equal(Today, CDate(r(3)).Date)
            End Using
        End Using
    End Sub

    ' Mode 2: the target flyer is opened, filled from the CSV and saved over itself.
    <Fact>
    Public Sub FlyerIsUpdatedFromTheCsv()
        Dim target As String = Path.Combine(dir, "flyer.zmn")
        WriteFlyer(target)
        Dim c As MainCanbus = Start("2", Csv({"Maison Kaede", "92000", "R202"}), dir & "\flyer.zmn")
        Assert.Equal("92000", Field(c, "賃料"))
        Modal.Answering(Sub() w.mnuSave.PerformClick(), AddressOf Answer)
        Assert.Equal({"保存しました。"}, shown)
        Assert.Contains("Maison Kaede", File.ReadAllText(target, ansi))
        Assert.Single(Directory.GetFiles(dir, "*.zmn"))
    End Sub
End Class
