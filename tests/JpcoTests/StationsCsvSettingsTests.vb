Option Strict Off
Imports System.IO
Imports System.Linq
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Xunit
Imports jp.co
Imports jp.co.act.form

' The station picker and its line and station upkeep, the address from a post code, CSV
' export and import of listings, and the environment settings; each on a fresh database.
Public Class StationsCsvSettingsTests

    ' A fresh database as the program's connection.
    Private Shared Function UseNewDb() As OdbcConnection
        ' The fresh database's connection string becomes the program-wide one, and the next line
        ' copies it into ComBase as well, so code reading either value reaches the same new
        ' database. The screen colour is reset to white so each test starts from the same colour.
        [global].dbConnSring = TestDb.NewConnString()
        ComBase.pCB_ConnString = [global].dbConnSring
        [global].baseScreenColor = Color.White
        ' This second connection belongs to the caller, who closes it at the end. The tests use it
        ' only to seed rows and to read them back, apart from the program's own connection.
        Dim conn As New OdbcConnection([global].dbConnSring)
        conn.Open()
        Return conn
    End Function

    ''' <summary>
    ''' ODBC binds parameters by position, not by name, so each value is added under "?" in the
    ''' order its placeholder appears in sql. With no values the statement runs as written, as the
    ''' inserts in AddListings do.
    ''' </summary>
    Private Shared Sub Exec(ByVal conn As OdbcConnection, ByVal sql As String, ParamArray values() As Object)
        Dim cmd As New OdbcCommand(sql, conn)
        For Each v In values : cmd.Parameters.AddWithValue("?", v) : Next
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns each row as its columns turned to text by Convert.ToString and joined with "|", so
    ''' whole result sets compare as string lists. For example, the line row ('0001', '中央線', '13')
    ''' becomes "0001|中央線|13", and a NULL column becomes an empty piece between the bars.
    ''' </summary>
    Private Shared Function Rows(ByVal conn As OdbcConnection, ByVal sql As String, ParamArray values() As Object) As List(Of String)
        Dim cmd As New OdbcCommand(sql, conn)
        For Each v In values : cmd.Parameters.AddWithValue("?", v) : Next
        Dim r As New List(Of String)
        Using rd = cmd.ExecuteReader()
            While rd.Read()
                r.Add(String.Join("|", Enumerable.Range(0, rd.FieldCount).Select(Function(i) Convert.ToString(rd(i)))))
            End While
        End Using
        Return r
    End Function

    ' The main window's menu item under the given captions.
    Private Shared Function Menu(ByVal main As Form, ParamArray path() As String) As MenuItem
        ' Walks down the menu one level per caption, matching the text exactly, including an
        ' accelerator marker such as "(&D)". First throws if a caption is missing, so a renamed
        ' item fails at once. With no captions, the loop does not run and Nothing is returned.
        Dim items As Menu.MenuItemCollection = main.Menu.MenuItems
        Dim m As MenuItem = Nothing
        For Each p In path
            m = items.Cast(Of MenuItem).First(Function(x) x.Text = p)
            items = m.MenuItems
        Next
        Return m
    End Function

    ' The main window as the program starts it, behind the licence check; closing it writes
    ' config.xml, which is put back for the tests after.
    Private Shared Sub WithMainWindow(ByVal act As Action(Of MainWindow))
        ' The settings file is kept as raw bytes and written back as bytes, so its encoding and
        ' content come back exactly.
        Dim ini As String = Path.Combine(TestDb.AppDir, "ini/config.xml")
        Dim saved As Byte() = File.ReadAllBytes(ini)
        Dim w As New MainWindow
        Try
            w.Show()
            act(w)
        Finally
            ' The window is closed before the file is restored, because closing is what writes
            ' config.xml; restoring first would let the close overwrite it again. Both steps sit
            ' in Finally, so they also run when act throws or an assertion fails.
            w.Close()
            File.WriteAllBytes(ini, saved)
        End Try
    End Sub

    ' Two buildings, the first with two rooms, in the rental tables.
    Private Shared Sub AddListings(ByVal conn As OdbcConnection)
        ' The name holds a doubled single quote (stored as 青葉'荘) and double quotes around 本館, and
        ' 備考 holds a comma. These make CSV quoting matter. The second building gets no rooms and
        ' leaves most columns NULL.
        Exec(conn, "INSERT INTO 賃貸_建物 (物件コード, 物件番号, 物件名称, 物件登録日, 階建, 距離１, 備考) VALUES ('0000000001', 'B-1', '青葉''荘 ""本館""', '2024-01-15 00:00:00', 3, 1.5, 'a,b')")
        Exec(conn, "INSERT INTO 賃貸_建物 (物件コード, 物件番号, 物件名称) VALUES ('0000000002', 'B-2', '空き地')")
        ' One INSERT with two row tuples adds rooms 1 and 2 of building 0000000001 at rents 65000
        ' and 72000; they become two separate lines in the export.
        Exec(conn, "INSERT INTO 賃貸_部屋 (物件コード, 枝番, 部屋番号, 賃料, 間取) VALUES ('0000000001', 1, '101', 65000, '1K'), ('0000000001', 2, '102', 72000, '1DK')")
    End Sub

    <Fact>
    Public Sub PicksTheNearestStation()
        Dim conn = UseNewDb()
        ' The line lists prefecture IDs 13 and 19, and the picker is expected to open on 東京都, the
        ' prefecture for ID 13.
        Exec(conn, "INSERT INTO T_沿線マスタ (沿線ＩＤ, 沿線名, 都道府県ＩＤ１, 都道府県ＩＤ２) VALUES ('0001', '京王線', '13', '19')")
        Exec(conn, "INSERT INTO T_駅マスタ (沿線ＩＤ, 駅ＩＤ, 駅名) VALUES ('0001', '001', '新宿'), ('0001', '002', '府中')")
        ' Empty p_Ken, p_Line and p_SetStation open the picker with no earlier choice.
        Dim frm As New frmStation With {.p_Ken = "", .p_Line = "", .p_SetStation = ""}
        frm.Show()
        Assert.Equal("東京都", frm.lstKen.SelectedItem)
        Assert.Equal({"京王線"}, frm.lstLine.Items.Cast(Of String))
        ' 指定なし comes first in the station list, ahead of the line's stations, so index 2 is the
        ' second station, 府中.
        Assert.Equal({"指定なし", "新宿", "府中"}, frm.lstStation.Items.Cast(Of String))
        frm.lstStation.SelectedIndex = 2
        frm.butOK.PerformClick()
        ' After OK, the choice is left in the form's properties: the prefecture as its ID "13",
        ' and the line and station by name.
        Assert.Equal({"13", "京王線", "府中"}, {frm.p_Ken, frm.p_Line, frm.p_SetStation})

        ' Opened again with that choice, it shows it.
        Dim again As New frmStation With {.p_Ken = "13", .p_Line = "京王線", .p_SetStation = "府中"}
        again.Show()
        Assert.Equal("府中", again.lstStation.SelectedItem)
        again.Close()
        conn.Close()
    End Sub

    <Fact>
    Public Sub MaintainsLinesAndStations()
        ' The fresh database starts with no lines, so the line list holds only what the
        ' maintenance windows below add.
        Dim conn = UseNewDb()
        Dim frm As New frmStation With {.p_Ken = "", .p_Line = "", .p_SetStation = ""}
        frm.Show()
        Dim said As New List(Of String)
        ' Each station window takes the next name from the queue. The first two are added; the
        ' last is entered with butUpd on the selected station, so 三鷹 becomes 吉祥寺.
        Dim stations As New Queue(Of String)({"三鷹", "東京", "吉祥寺"}) ' two added, then the first renamed
        ' All clicks run inside one job, so each maintenance window and message box they open is
        ' handed in turn to the answer below.
        Modal.Answering(Sub()
                            frm.butMentLine.PerformClick()
                            Assert.Equal({"中央線"}, frm.lstLine.Items.Cast(Of String))
                            frm.butMenteStation.PerformClick()
                            frm.butMenteStation.PerformClick()
                            Assert.Equal({"指定なし", "三鷹", "東京"}, frm.lstStation.Items.Cast(Of String))
                            ' Index 1 is 三鷹, the first real station after 指定なし, which the third
                            ' station window then updates.
                            frm.lstStation.SelectedIndex = 1
                            frm.butMenteStation.PerformClick()
                        End Sub,
                        Sub(f)
                            If TypeOf f Is frmMentLine Then
                                With CType(f, frmMentLine)
                                    .txtLine.Text = "中央線"
                                    ' SelectedIndex picks the entry itself rather than typing
                                    ' text. Because entry 0 is blank, index 13 lines up with
                                    ' prefecture code 13.
                                    .combKen1.SelectedIndex = 13 ' item 0 is blank: 13 is 東京都
                                    .butAdd.PerformClick()
                                End With
                            ElseIf TypeOf f Is frmMentStation Then
                                With CType(f, frmMentStation)
                                    .txtStation.Text = stations.Dequeue()
                                    ' The count left after Dequeue decides the button: after 三鷹
                                    ' two names remain and after 東京 one, so both are added; after
                                    ' 吉祥寺 none remain, so it updates.
                                    If stations.Count = 0 Then .butUpd.PerformClick() Else .butAdd.PerformClick()
                                End With
                            ElseIf f.GetType().Name = "MessageBoxForm" Then
                                ' Saying records the box's text and presses its first button,
                                ' confirming each question.
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Empty(stations)       ' each station window answered
        Assert.Equal(4, said.Count)  ' and each window's question
        Assert.Equal({"0001|中央線|13"}, Rows(conn, "SELECT 沿線ＩＤ, 沿線名, 都道府県ＩＤ１ FROM T_沿線マスタ"))
        ' The rename keeps the station ID: 吉祥寺 stays 001 and 東京 stays 002, so the row is updated
        ' in place, not deleted and added again.
        Assert.Equal({"0001|001|吉祥寺", "0001|002|東京"}, Rows(conn, "SELECT * FROM T_駅マスタ ORDER BY 駅ＩＤ"))

        ' The line opens with its prefectures (the other nine slots are NULL); deleting it deletes its stations.
        Dim shown As String = Nothing
        ' Cleared so that said holds only the delete confirmation.
        said.Clear()
        Modal.Answering(Sub() frm.butMentLine.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmMentLine Then
                                With CType(f, frmMentLine)
                                    ' Reading both prefecture boxes shows that only the first slot
                                    ' comes back filled; the second is empty text because its
                                    ' column is NULL.
                                    shown = .combKen1.Text & "," & .combKen2.Text
                                    .butDel.PerformClick()
                                End With
                            ElseIf f.GetType().Name = "MessageBoxForm" Then
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Equal({"沿線名を削除してよろしいですか？"}, said)
        Assert.Equal("東京都,", shown)
        Assert.Empty(frm.lstLine.Items)
        ' Only the line was deleted, yet no station rows are left, so the delete also removed that
        ' line's stations.
        Assert.Empty(Rows(conn, "SELECT * FROM T_駅マスタ"))
        frm.Close()
        conn.Close()
    End Sub

    <Fact>
    Public Sub FillsTheAddressFromThePostCode()
        Dim conn = UseNewDb()   ' its T_住所マスタ is Japan Post's data, as the build ships it
        Dim frm As New frmMstJisya
        frm.Show()
        ' Typed without a hyphen; after OK the form shows it as 160-0023, as asserted below.
        frm.郵便番号.Text = "1600023"
        Dim lists As String() = Nothing
        Modal.Answering(Sub() frm.butAddr所在地.PerformClick(),
                        Sub(f)
                            If TypeOf f Is act.form.frmAddress Then
                                With CType(f, act.form.frmAddress)
                                    ' Each of the three address lists is joined with commas. With
                                    ' the post code given, each list holds a single entry, as the
                                    ' assertion below expects.
                                    lists = { .lstAdr1, .lstAdr2, .lstAdr3}.Select(Function(l) String.Join(",", l.Items.Cast(Of String))).ToArray()
                                    ' Choosing the first town and pressing OK copies the
                                    ' prefecture, city and town into the form's address fields.
                                    .lstAdr3.SelectedIndex = 0
                                    .butOK.PerformClick()
                                End With
                            End If
                        End Sub)
        Assert.Equal({"東京都", "新宿区", "西新宿"}, lists)
        Assert.Equal({"160-0023", "東京都", "新宿区", "西新宿"}, {frm.郵便番号.Text, frm.所在地_都道府県.Text, frm.所在地１.Text, frm.所在地２.Text})
        ' Without a post code: 東京都's 府中市 lists its own towns, not those of 広島県's 府中市.
        frm.郵便番号.Text = ""
        Dim towns As Integer = 0
        Modal.Answering(Sub() frm.butAddr所在地.PerformClick(),
                        Sub(f)
                            If TypeOf f Is act.form.frmAddress Then
                                With CType(f, act.form.frmAddress)
                                    ' Setting SelectedItem changes the selection the same way a
                                    ' click would, after which lstAdr3 holds the chosen city's
                                    ' towns.
                                    .lstAdr2.SelectedItem = "府中市"
                                    towns = .lstAdr3.Items.Count
                                    .butCancel.PerformClick()
                                End With
                            End If
                        End Sub)
        ' The expected count comes from the database, limited to prefecture code 13. A list that
        ' also held the towns of 広島県's 府中市 would be longer and fail here.
        Assert.Equal(CInt(New OdbcCommand("SELECT COUNT(*) FROM T_住所マスタ WHERE 県コード = '13' AND 所在地名１ = '府中市'", conn).ExecuteScalar()), towns)
        frm.Close()
        conn.Close()
    End Sub

    <Fact>
    Public Sub ExportsListingsInASavedLayout()
        ' The file sits in a new temp folder of its own, so the save dialog lists nothing else and
        ' a rerun never meets an old export.
        Dim csv As String = Modal.InOwnFolder("listings.csv")
        WithMainWindow(Sub(w)
                           ' The database is swapped inside the callback, after the main window
                           ' has started on its own database.
                           Dim conn = UseNewDb()
                           AddListings(conn)
                           Dim layout As String() = Nothing
                           Dim said As New List(Of String)
                           Modal.Answering(Sub() Menu(w, "データ(&D)", "外部データ", "CSV出力", "賃貸物件").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is frmOutPutCsv Then
                                                   With CType(f, frmOutPutCsv)
                                                       ' Entries in lstDb start with the column name and
                                                       ' then a space, so matching on the name plus a space
                                                       ' picks 物件名称 itself and not a longer name that
                                                       ' starts the same way.
                                                       .lstDb.SelectedIndex = .lstDb.Items.IndexOf(.lstDb.Items.Cast(Of String).First(Function(x) x.StartsWith("物件名称 ")))
                                                       .butSet.PerformClick()
                                                       .lstDb.SelectedIndex = .lstDb.Items.IndexOf(.lstDb.Items.Cast(Of String).First(Function(x) x.StartsWith("賃料 ")))
                                                       .butSet.PerformClick()
                                                       ' Saving the layout raises a message box of its own,
                                                       ' which becomes the first entry in said.
                                                       .butSave.PerformClick()
                                                       .chkHeader.Checked = True
                                                       ' With separator index 0, the expected output has
                                                       ' commas between fields and double quotes around
                                                       ' text.
                                                       .cmbKugiri.SelectedIndex = 0
                                                       .butCSV.PerformClick()
                                                       .butClosed.PerformClick()
                                                   End With
                                               ElseIf f.GetType().Name = "MessageBoxForm" Then
                                                   Modal.Saying(said)(f)
                                               ElseIf f.GetType().Name = "DialogForm" Then
                                                   Modal.ChooseFile(f, csv)
                                               End If
                                           End Sub)
                           ' The layout is saved under the name the program opens with.
                           Modal.Answering(Sub() Menu(w, "データ(&D)", "外部データ", "CSV出力", "賃貸物件").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is frmOutPutCsv Then
                                                   layout = CType(f, frmOutPutCsv).lstCsv.Items.Cast(Of String).ToArray()
                                                   CType(f, frmOutPutCsv).butClosed.PerformClick()
                                               End If
                                           End Sub)
                           ' said keeps the layout-save message first and the export's message
                           ' second; only the second is checked.
                           Assert.Equal({"CSV出力しました。"}, said.Skip(1))
                           Assert.Equal({"物件名称", "賃料"}, layout.Select(Function(x) x.Split(" "c)(0)))
                           ' Text fields are wrapped in double quotes with inner double quotes
                           ' doubled, while numbers stay bare. The building without rooms gives
                           ' one line with an empty rent. The file is read with Encoding.Default
                           ' to match these expected lines.
                           Assert.Equal({"""物件名称"",""賃料""", """青葉'荘 """"本館"""""",65000", """青葉'荘 """"本館"""""",72000", """空き地"","},
                                        File.ReadAllLines(csv, Text.Encoding.Default))
                           conn.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub ImportsAnExportedFileBackToEqualRecords()
        Dim csv As String = Modal.InOwnFolder("listings.csv")
        WithMainWindow(Sub(w)
                           Dim source = UseNewDb()
                           AddListings(source)
                           Modal.Answering(Sub() Menu(w, "データ(&D)", "外部データ", "CSV出力", "賃貸物件").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is frmOutPutCsv Then
                                                   With CType(f, frmOutPutCsv)
                                                       ' ButSetAll takes every column, so the round trip
                                                       ' covers the whole row, not a chosen few.
                                                       .ButSetAll.PerformClick()
                                                       .chkHeader.Checked = True
                                                       .cmbKugiri.SelectedIndex = 0
                                                       .butCSV.PerformClick()
                                                       .butClosed.PerformClick()
                                                   End With
                                               ElseIf f.GetType().Name = "MessageBoxForm" Then
                                                   ' Yes rather than Saying, because the export's
                                                   ' messages are not checked here.
                                                   Modal.Yes(f)
                                               ElseIf f.GetType().Name = "DialogForm" Then
                                                   Modal.ChooseFile(f, csv)
                                               End If
                                           End Sub)
                           ' UseNewDb points the program at a second fresh database, so the import
                           ' writes there while source still holds the exported rows.
                           Dim target = UseNewDb()
                           Dim said As New List(Of String)
                           Modal.Answering(Sub() Menu(w, "データ(&D)", "外部データ", "CSV取込", "賃貸物件").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is frmInPutCsv Then
                                                   With CType(f, frmInPutCsv)
                                                       .ButSetAll.PerformClick()
                                                       .chkHeader.Checked = True
                                                       .cmbKugiri.SelectedIndex = 0
                                                       .butCSV.PerformClick()
                                                       .butClosed.PerformClick()
                                                   End With
                                               ElseIf f.GetType().Name = "MessageBoxForm" Then
                                                   Modal.Saying(said)(f)
                                               ElseIf f.GetType().Name = "DialogForm" Then
                                                   Modal.ChooseFile(f, csv)
                                               End If
                                           End Sub)
                           ' The import asks once before writing and reports once after.
                           Assert.Equal({"CSV取込してよろしいですか？", "CSV取込しました。"}, said)
                           ' SELECT * with a fixed order makes every column, NULLs included, match
                           ' the source row for row after the round trip.
                           Assert.Equal(Rows(source, "SELECT * FROM 賃貸_建物 ORDER BY 物件コード"), Rows(target, "SELECT * FROM 賃貸_建物 ORDER BY 物件コード"))
                           Assert.Equal(Rows(source, "SELECT * FROM 賃貸_部屋 ORDER BY 物件コード, 枝番"), Rows(target, "SELECT * FROM 賃貸_部屋 ORDER BY 物件コード, 枝番"))
                           source.Close()
                           target.Close()
                       End Sub)
    End Sub

    ' The display formats offered are those the database ships.
    <Fact>
    Public Sub SetsTheEnvironment()
        ' Only the other database's folder is used: the text after DBQ= is its file path, and
        ' removing \SuperV3.mdb leaves the folder that the settings dialog is pointed at.
        Dim other As String = TestDb.NewConnString()
        other = other.Substring(other.IndexOf("DBQ=") + 4).Replace("\SuperV3.mdb", "")
        WithMainWindow(Sub(w)
                           Dim conn = UseNewDb()
                           ' The shared DB object is rebuilt on the new connection, so the
                           ' settings dialog starts from this database.
                           [global].DB = New act.common.COM_DB([global].dbConnSring)
                           Dim chosen As Color
                           Modal.Answering(Sub() Menu(w, "設定(&E)").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is setEnv Then
                                                   With CType(f, setEnv)
                                                       .TabControl1.SelectedTab = .TabDb
                                                       ' Two display formats are moved with butSet, index 1
                                                       ' first and then index 0. The check below expects
                                                       ' #,##0 as No 0 and yyyy/MM/dd as No 1 in the other
                                                       ' database.
                                                       .lstDb.SelectedIndex = 1
                                                       .butSet.PerformClick()
                                                       .lstDb.SelectedIndex = 0
                                                       .butSet.PerformClick()
                                                       .TabControl1.SelectedTab = .TabGrid
                                                       ' span3, selLen, selFontSize and selSizePre are
                                                       ' checked below as the values 3, 910, 24 and 2 held
                                                       ' in memory.
                                                       .span3.PerformClick()
                                                       .selLen.Value = 910
                                                       .selFontSize.Text = "24"
                                                       .selSizePre.SelectedIndex = 2
                                                       .RadioButton3.Checked = True
                                                       ' The colour is read from the radio button itself,
                                                       ' so the checks below hold whichever colour it
                                                       ' shows.
                                                       chosen = .RadioButton3.BackColor
                                                       .TabControl1.SelectedTab = .TabPage1
                                                       ' btnDbPath opens the file dialog, which the answer
                                                       ' below fills with the other database's file.
                                                       .btnDbPath.PerformClick()
                                                       .btnOk.PerformClick()
                                                   End With
                                               ElseIf f.GetType().Name = "DialogForm" Then
                                                   Modal.ChooseFile(f, other & "/SuperV3.mdb")
                                               End If
                                           End Sub)
                           ' The database folder: the program reconnects to it and writes the display items there at once.
                           Assert.Equal(other, [global].DbPath)
                           ' The expected string uses a backslash before the file name, as the
                           ' program joins it, even though the folder came from a temp path.
                           Assert.Equal("Driver={Microsoft Access Driver (*.mdb)};DBQ=" & other & "\SuperV3.mdb", [global].dbConnSring)
                           Assert.Equal([global].dbConnSring, ComBase.pCB_ConnString)
                           Assert.Equal([global].dbConnSring, [global].DB.CONN.ConnectionString)
                           Assert.Equal({"0|#,##0", "1|yyyy/MM/dd"}, Rows([global].DB.CONN, "SELECT No, 設定項目 FROM 表示設定項目 WHERE Type = 1 ORDER BY No"))
                           ' The first fresh database received none of the display items, so they
                           ' were written only to the newly chosen one.
                           Assert.Empty(Rows(conn, "SELECT * FROM 表示設定項目 WHERE Type = 1"))
                           ' The rest is kept in memory for config.xml.
                           Assert.Equal({3, 910, 24, 2}, {[global].PaperInfo.iGridGroupCntRoom, [global].iniRoomDist, [global].roomMaxFontsize, [global].roomPresize})
                           Assert.Equal(chosen, [global].baseScreenColor)
                           ' The toolbar takes the chosen colour at once, while the window is
                           ' still open.
                           Assert.Equal(chosen, w.ToolBar1.BackColor)
                           conn.Close()
                       End Sub)
    End Sub

    ' A building keeps its prefecture after the last line there is deleted: the picker still opens.
    <Fact>
    Public Sub OpensOnAPrefectureWithNoLinesLeft()
        Dim conn = UseNewDb()
        ' The stored choice names a prefecture, line and station, but the fresh database holds no
        ' lines at all.
        Dim frm As New frmStation With {.p_Ken = "13", .p_Line = "京王線", .p_SetStation = "府中"}
        Dim failed As Exception = Nothing
        ' This handler keeps any exception that WinForms reports on Application.ThreadException
        ' while the picker is shown. It is removed straight after, so no later test keeps it
        ' attached.
        Dim caught As Threading.ThreadExceptionEventHandler = Sub(sender, e) failed = e.Exception
        AddHandler Application.ThreadException, caught
        frm.Show()
        RemoveHandler Application.ThreadException, caught
        Assert.Null(failed)
        Assert.Equal("東京都", frm.lstKen.SelectedItem)
        Assert.Empty(frm.lstLine.Items)
        Assert.Empty(frm.lstStation.Items)
        frm.Close()
        conn.Close()
    End Sub

    ' The second building fails in the database (IsNumeric takes "&H10", SQL does not): the first,
    ' already committed, is deleted again, so nothing of the file stays.
    <Fact>
    Public Sub ABadRowTakesTheWholeImportBack()
        Dim csv As String = Modal.InOwnFolder("listings.csv")
        ' There is no header line. B-1 gets two rooms, and B-2's rent &H10 is the value that
        ' passes the program's check but fails in SQL.
        File.WriteAllLines(csv, {"B-1,65000", "B-1,72000", "B-2,&H10"})
        Dim conn = UseNewDb()
        ' The import window is opened directly, without the main window or its menu.
        Dim frm As New frmInPutCsv("1", "")
        frm.Show()
        For Each col In {"物件番号 ", "賃料 "}
            frm.lstDb.SelectedIndex = frm.lstDb.Items.IndexOf(frm.lstDb.Items.Cast(Of String).First(Function(x) x.StartsWith(col)))
            frm.butSet.PerformClick()
        Next
        ' Separator index 2, unlike the index 0 used in the export tests; the file's lines are
        ' built to match it.
        frm.cmbKugiri.SelectedIndex = 2
        Dim said As New List(Of String)
        Dim chosen As Boolean = False
        Modal.Answering(Sub() frm.butCSV.PerformClick(),
                        Sub(f)
                            If f.GetType().Name = "DialogForm" Then
                                chosen = True
                                Modal.ChooseFile(f, csv)
                            ElseIf f.GetType().Name = "MessageBoxForm" Then
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.True(chosen)
        Assert.NotEmpty(said)
        Assert.DoesNotContain("件目のデータがエラーです", said(0)) ' past the check, failed in the database
        Assert.DoesNotContain("ロールバック処理に失敗しました", said(0))
        ' Both tables are empty, so B-1, written before B-2 failed, was deleted again.
        Assert.Empty(Rows(conn, "SELECT * FROM 賃貸_建物"))
        Assert.Empty(Rows(conn, "SELECT * FROM 賃貸_部屋"))
        frm.Close()
        conn.Close()
    End Sub

    ' A colour and a texture chosen for a room (under images\模様, whose paths Mono gives with "/") are
    ' kept, the texture by its folder and name, and shown when the room is picked again.
    <Fact>
    Public Sub ChoosesARoomTexture()
        ' A separate root holding images/模様/タイル/a.png, an 8 by 8 red image, so the first leaf of
        ' the texture tree is that file.
        Dim root As String = Path.Combine(Path.GetTempPath(), "jpco-root-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "images/模様/タイル"))
        Using b As New Bitmap(8, 8)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(Path.Combine(root, "images/模様/タイル/a.png"), Imaging.ImageFormat.Png)
        End Using
        WithMainWindow(Sub(w)
                           ' RootPath is swapped only inside the callback; the old value is kept
                           ' to put back.
                           Dim rootPath As String = [global].RootPath
                           [global].RootPath = root
                           Dim shown As Color
                           Modal.Answering(Sub() Menu(w, "設定(&E)").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is setEnv Then
                                                   With CType(f, setEnv)
                                                       .selRoom.SelectedIndex = 1 ' 洋室
                                                       ' The colour dialog that setColor opens is answered
                                                       ' by a nested Answering inside the setEnv answer;
                                                       ' ChooseColor clicks the red base colour and OK.
                                                       Modal.Answering(Sub() .setColor.PerformClick(), Sub(d) Modal.ChooseColor(d, Color.Red))
                                                       .selTexture.Checked = True
                                                       .TreeTexture.SelectedNode = .TreeTexture.Nodes(0).Nodes(0).Nodes(0)
                                                       .btnOk.PerformClick()
                                                   End With
                                               End If
                                           End Sub)
                           Modal.Answering(Sub() Menu(w, "設定(&E)").PerformClick(),
                                           Sub(f)
                                               If TypeOf f Is setEnv Then
                                                   With CType(f, setEnv)
                                                       .selRoom.SelectedIndex = 1
                                                       ' The pixel at the centre of the room preview, where
                                                       ' the red texture should show once the room is
                                                       ' picked again.
                                                       shown = CType(.dspRoom.Image, Bitmap).GetPixel(.dspRoom.Width \ 2, .dspRoom.Height \ 2)
                                                       .btnCancel.PerformClick()
                                                   End With
                                               End If
                                           End Sub)
                           ' Restored before the asserts, so a failing assert cannot leave
                           ' RootPath pointing at the temp folder.
                           [global].RootPath = rootPath
                           ' The colour comes before "::" and the texture after it as folder and
                           ' name joined by a backslash, even though Mono gave the path with "/".
                           Assert.Equal("255::タイル\a.png", [global].envRoom("洋室"))
                           Assert.Equal(Color.Red.ToArgb(), shown.ToArgb())
                       End Sub)
    End Sub
End Class
