Option Strict Off
Imports System.IO
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit
Imports jp.co

Public Class FirstStartTests

    ' Column names and type names of a table, as the program's record forms read them.
    Private Shared Function Columns(ByVal conn As OdbcConnection, ByVal table As String) As String
        ' The SELECT reads the table only for its schema. Each column becomes "name type", so two
        ' tables compare equal only when names, types and column order all match.
        Using r As OdbcDataReader = New OdbcCommand("SELECT * FROM " & table, conn).ExecuteReader()
            Return String.Join(",", Enumerable.Range(0, r.FieldCount).Select(Function(i) r.GetName(i) & " " & r.GetDataTypeName(i)))
        End Using
    End Function

    ' First start (DATACONV 0) with an older install registered: its database and drawings are taken over,
    ' and the master tables are made anew from the template.
    <Fact>
    Public Sub OlderInstallIsTakenOver()
        ' The place where VB's SaveSetting keeps settings for the current user, here for the older
        ' install.
        Const key As String = "Software\VB and VBA Program Settings\SpLinksV3.51"
        ' A fresh folder for each run holds the older install: a bin folder plus Data with its
        ' usual subfolders.
        Dim old As String = Path.Combine(Path.GetTempPath(), "jpco-old-" & Guid.NewGuid().ToString("N"))
        Dim ini As String = Path.Combine(TestDb.AppDir, "ini/config.xml"), config As String = File.ReadAllText(ini)
        Dim db As String = Path.Combine(TestDb.AppDir, "Data/DB/SuperV3.mdb"), drawing As String = Path.Combine(TestDb.AppDir, "Data/図面/旧図面.zmn")
        Directory.CreateDirectory(old & "/bin")
        For Each d As String In {"DB", "図面", "間取図", "案内図", "部屋", "建具", "住宅設備"}
            Directory.CreateDirectory(old & "/Data/" & d)
        Next
        ' A drawing with known contents, used to check that it is carried over unchanged.
        File.WriteAllText(old & "/Data/図面/旧図面.zmn", "Ver3.0")
        File.Copy(Path.Combine(TestDb.AppDir, "Data/DB/SuperV3.3.mdb"), old & "/Data/DB/SuperV3.mdb")
        Using c As New OdbcConnection("Driver={Microsoft Access Driver (*.mdb)};DBQ=" & old & "/Data/DB/SuperV3.mdb")
            c.Open()
            Dim cmd As New OdbcCommand("INSERT INTO 売買_建物 (物件コード, 物件番号) VALUES (?, ?)", c)
            cmd.Parameters.AddWithValue("a", "B000000001")
            cmd.Parameters.AddWithValue("b", "旧版の物件")
            cmd.ExecuteNonQuery()
            ' The station table is replaced by a two-column table with one row, so a table carried
            ' over would show; the assertions expect the template's empty table instead.
            For Each sql As String In {"DROP TABLE T_駅マスタ", "CREATE TABLE T_駅マスタ (沿線ＩＤ TEXT, 駅名 TEXT)", "INSERT INTO T_駅マスタ VALUES ('0001', '旧駅')"}
                Call New OdbcCommand(sql, c).ExecuteNonQuery()
            Next
        End Using
        ' RootPath points at the older install's bin folder.
        Registry.CurrentUser.CreateSubKey(key & "\NORMAL").SetValue("RootPath", old & "/bin")
        ' DATACONV 0 makes the next start a first start.
        File.WriteAllText(ini, config.Replace("<DATACONV>1</DATACONV>", "<DATACONV>0</DATACONV>"))
        ' The current database is set aside so the start has to take one over; it is put back in
        ' Finally.
        If File.Exists(db) Then File.Move(db, db & ".kept")
        Dim w As New MainWindow
        Try
            w.Show()
            Application.DoEvents()
            Dim conn As OdbcConnection = [global].DB.CONN
            ' A record written to the older database is found in the database now in use.
            Assert.Equal("旧版の物件", New OdbcCommand("SELECT 物件番号 FROM 売買_建物 WHERE 物件コード = 'B000000001'", conn).ExecuteScalar())
            Assert.Equal(0, CInt(New OdbcCommand("SELECT COUNT(*) FROM T_駅マスタ", conn).ExecuteScalar()))
            Using template As New OdbcConnection(TestDb.NewConnString())
                template.Open()
                For Each t As String In {"CSV表示項目", "T_沿線マスタ", "T_駅マスタ"}
                    Assert.Equal(Columns(template, t), Columns(conn, t))
                Next
            End Using
            Assert.Equal("Ver3.0", File.ReadAllText(drawing))
            ' The conversion sets DATACONV back to 1, so it runs only once.
            Assert.Contains("<DATACONV>1</DATACONV>", File.ReadAllText(ini))
        Finally
            w.Close()
            ' The registry key, config, copied files and old folder are all restored or removed,
            ' even when an assertion failed.
            Registry.CurrentUser.DeleteSubKeyTree(key)
            File.WriteAllText(ini, config)
            File.Delete(drawing)
            File.Delete(db)
            If File.Exists(db & ".kept") Then File.Move(db & ".kept", db)
            Directory.Delete(old, True)
        End Try
    End Sub
End Class
