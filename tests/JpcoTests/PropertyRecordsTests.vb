Option Strict Off
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports Xunit
Imports jp.co
Imports jp.co.act.common

' The property record forms and binding their data to a flyer.
Public Class PropertyRecordsTests
    Private ReadOnly conn As String

    ''' <summary>
    ''' Each test gets its own database. It is set both in [global] and in ComBase's shared
    ''' connection string, because the record forms and the canvas read it from these two places.
    ''' </summary>
    Public Sub New()
        conn = TestDb.NewConnString()
        [global].dbConnSring = conn
        jp.co.act.form.ComBase.pCB_ConnString = conn
    End Sub

    Private Function Scalar(ByVal sql As String, ParamArray args() As Object) As Object
        Dim db As New COM_DB(conn)
        Try
            Dim cmd As New OdbcCommand(sql, db.CONN)
            For Each a As Object In args
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, a)
            Next
            Return cmd.ExecuteScalar()
        Finally
            db.DisConnect()
        End Try
    End Function

    ' A control of a window by its Name (the column name on the record forms).
    Private Shared Function Ctl(ByVal f As Control, ByVal name As String) As Object
        ' Find with True searches nested containers. (0) takes the first match, and an unknown
        ' name throws.
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Clicks the button of that Name, after choosing the tabs that hold it, as a user must.
    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        ' PerformClick raises Click only for a control that can be selected, which a button on a
        ' hidden tab page cannot, so its tabs are chosen first.
        Dim b As Button = Ctl(f, name)
        Reveal(b)
        b.PerformClick()
    End Sub

    Private Shared Sub Reveal(ByVal c As Control)
        ' Every ancestor is walked, so nested tab controls are each switched to the page holding
        ' the control.
        Dim p As Control = c.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        End While
    End Sub

    ' A building and a room entered from the list (the move-in month from the calendar),
    ' then found by name.
    <Fact>
    Public Sub RentalBuildingAndRoomAreEnteredFromTheList()
        ' Forms open inside each other's handlers, so one handler dispatches by type. The list's
        ' 新規 opens the building form, whose 新規 opens the room form, whose move-in button opens the
        ' calendar. Any other window is a message box whose text is collected.
        Dim mdi As New MDIForm1()
        Dim found As String = Nothing
        Dim said As New List(Of String)
        Modal.Answering(Sub() mdi.mnuChintai.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmChintaiView Then
                                ' New first, then a search by part of the name. Row 0, column 6 of
                                ' the grid holds the room number entered in the nested room form.
                                Press(f, "butNew")
                                Ctl(f, "物件名称").Text = "テスト"
                                Press(f, "butSearch")
                                found = CStr(CType(Ctl(f, "DataGrid"), DataGrid).Item(0, 6))
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmChintaiTatemono Then
                                Ctl(f, "物件名称").Text = "テスト荘"
                                ' The building is saved before 新規 opens the room form.
                                Press(f, "butUpdate")
                                Press(f, "butNew")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmChintaiHeya Then
                                ' The calendar's date, 10 April 2025, is stored as year and month
                                ' fields and read back at the end as "2025/04".
                                Press(f, "but引渡時期")
                                Ctl(f, "部屋番号").Text = "101"
                                Ctl(f, "賃料").Text = "65000"
                                Press(f, "butUpdate")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmCalender Then
                                CType(Ctl(f, "calDate"), MonthCalendar).SetDate(#4/10/2025#)
                                Press(f, "btnOk")
                            Else
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Equal("101", found)
        ' Two messages for each save, a confirmation and a report, for the building and the room.
        Assert.Equal(4, said.Count)
        ' On an empty database the first building gets code 0000000001 and its first room 枝番 1.
        Assert.Equal("テスト荘", Scalar("SELECT 物件名称 FROM 賃貸_建物 WHERE 物件コード = ?", "0000000001"))
        Assert.Equal(65000.0, CDbl(Scalar("SELECT 賃料 FROM 賃貸_部屋 WHERE 物件コード = ? AND 枝番 = 1", "0000000001")))
        Assert.Equal("2025/04", Scalar("SELECT 引渡時期_年 || '/' || 引渡時期_月 FROM 賃貸_部屋 WHERE 物件コード = ?", "0000000001"))
    End Sub
    ' A 売マンション and a 区画 entered from the list; a letter in 建ぺい率 is refused on leaving it.
    <Fact>
    Public Sub SaleBuildingAndRoomAreEnteredFromTheList()
        ' The list is not searched here. After the forms close, column 4 of row 0 holds the 区画's
        ' 物件名称.
        Dim mdi As New MDIForm1()
        Dim found As String = Nothing
        Dim said As New List(Of String)
        Modal.Answering(Sub() mdi.mnuBaibai.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmBaibaiView Then
                                Press(f, "butNew")
                                found = CStr(CType(Ctl(f, "DataGrid"), DataGrid).Item(0, 4))
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmBaibaiTatemono Then
                                Ctl(f, "物件種類").Text = "売マンション"
                                Ctl(f, "所在地１").Text = "港区芝"
                                Press(f, "butUpdate")
                                ' Validation runs on leaving the field. Focus is put into it, a
                                ' letter entered, and focus moved to 容積率. DoEvents lets the focus
                                ' change be processed, so the refusal message appears before the
                                ' valid value is saved.
                                Dim ratio As TextBox = Ctl(f, "建ぺい率")
                                Reveal(ratio)
                                ratio.Focus()
                                ratio.Text = "6a"
                                CType(Ctl(f, "容積率"), TextBox).Focus()
                                Application.DoEvents()
                                ratio.Text = "60"
                                Press(f, "butUpdate")
                                Press(f, "butNew")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmBaibaiHeya Then
                                Ctl(f, "物件名称").Text = "芝マンション"
                                Ctl(f, "価格").Text = "3980"
                                Press(f, "butUpdate")
                                Press(f, "butClosed")
                            Else
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Equal("芝マンション", found)
        ' said(2) comes after the first save's confirmation and report.
        Assert.Equal("入力が正しくありません。", said(2))
        Assert.Equal("港区芝", Scalar("SELECT 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000001"))
        Assert.Equal(60.0, CDbl(Scalar("SELECT 建ぺい率 FROM 売買_建物 WHERE 物件コード = ?", "0000000001")))
        Assert.Equal(3980.0, CDbl(Scalar("SELECT 価格 FROM 売買_部屋 WHERE 物件コード = ? AND 枝番 = 1", "0000000001")))
    End Sub
    ' A row with blank cells (a building without rooms, a room without its number
    ' fields) opens from the list below a row that has them.
    <Fact>
    Public Sub RowsWithBlankCellsOpenFromTheLists()
        ' Building 1 has a room with its fields, building 2 has none. Sale room 2 has a name but
        ' no 間取 fields, so the second row of each list has blank cells.
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000001", "一号荘")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番, 賃料, 間取部屋数) VALUES (?, 1, 65000, 2)", "0000000001")
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000002", "二号荘")
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類) VALUES (?, ?)", "0000000001", "売マンション")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番, 価格, 間取１部屋数) VALUES (?, 1, 3980, 3)", "0000000001")
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類) VALUES (?, ?)", "0000000002", "売マンション")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番, 物件名称) VALUES (?, 1, ?)", "0000000002", "二号室")
        Dim mdi As New MDIForm1()
        Dim opened As New List(Of String)
        Dim answer = Sub(f As Form)
                         If TypeOf f Is frmChintaiView OrElse TypeOf f Is frmBaibaiView Then
                             ' Row 1 is the row with blanks. The rental list opens its building,
                             ' the sale list its 区画.
                             CType(Ctl(f, "DataGrid"), DataGrid).CurrentCell = New DataGridCell(1, 0)
                             Press(f, If(TypeOf f Is frmChintaiView, "butTatemono", "butHeya"))
                             Press(f, "butClosed")
                         Else
                             opened.Add(Ctl(f, "物件名称").Text)
                             Press(f, "butClosed")
                         End If
                     End Sub
        ' The same handler serves both menus, since each list opens one record form that only
        ' reports its name and closes.
        Modal.Answering(Sub() mdi.mnuChintai.PerformClick(), answer)
        Modal.Answering(Sub() mdi.mnuBaibai.PerformClick(), answer)
        Assert.Equal({"二号荘", "二号室"}, opened.ToArray())
    End Sub
    ' With no company yet the list opens the entry form by itself; the trade name is required,
    ' and a second company under the same member number gets the form's own message.
    <Fact>
    Public Sub CompanyIsEnteredAndADuplicateMemberNumberIsRefused()
        Dim mdi As New MDIForm1()
        Dim said As New List(Of String)
        Dim entries As Integer = 0
        Modal.Answering(Sub() mdi.mnuCampany.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmMstJisya Then
                                entries += 1
                                ' The first entry is saved once with no trade name, giving the
                                ' required-field message, then again with one. The second entry
                                ' changes only the trade name, so its member number clashes with
                                ' the first company's.
                                If entries = 1 Then Press(f, "butUpdate")
                                Ctl(f, "商号").Text = If(entries = 1, "株式会社テスト不動産", "別の会社")
                                Press(f, "butUpdate")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmJisyaView Then
                                ' Its Load opens the entry form while the list is empty: that one goes first.
                                While entries = 0 OrElse Application.OpenForms.OfType(Of frmMstJisya).Any(Function(m) m.Visible)
                                    ' Pumping messages until the automatically opened entry form
                                    ' has been handled and hidden keeps its messages ahead of
                                    ' those from 新規 below.
                                    Application.DoEvents()
                                End While
                                Press(f, "butNew")
                                Press(f, "butClosed")
                            Else
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Equal({"商号を入力してください。", "新規登録してよろしいですか？", "新規登録しました。",
                      "新規登録してよろしいですか？", "会員番号が重複していますので変更してください。"}, said.ToArray())
        ' Only the first company is stored under member number 000000000001.
        Assert.Equal("株式会社テスト不動産", Scalar("SELECT 商号 FROM T_自社マスタ WHERE 会員番号 = ?", "000000000001"))
    End Sub
    ' Adds a part to the canvas as a mouse drag with the part's tool armed does (setCanbusInfo).
    Private Shared Function AddPart(ByVal mdi As MDIForm1, ByVal c As MainCanbus, ByVal kind As String, ByVal y As Single) As Integer
        ' Two slots with the last Def index in slot 0, as NewDrawing sets them; setCanbusInfo
        ' leaves the new part's index there.
        c.G_CurParts = New Object(1) {}
        c.G_CurParts(0) = UBound(c.Def, 2)
        [global].DrawParts = kind
        ' A fixed 300 x 30 drag from x 100 to 400 starting at y. These are set as screen positions
        ' directly, with no conversion from drawing coordinates.
        [global].X1 = 100 : [global].Y1 = y : [global].X2 = 400 : [global].Y2 = y + 30
        mdi.setCanbusInfo(c, "ADD", False)
        Return CInt(c.G_CurParts(0))
    End Function

    ' On a new flyer a data area (物件を追加) grouped with two texts bound to columns; a
    ' double-click on it opens openMentForm, the rental list picks the room, and the texts show it.
    <Fact>
    Public Sub FlyerTextsShowTheChosenRoom()
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000007", "テスト荘")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番, 賃料) VALUES (?, 2, 65000)", "0000000007")
        Dim mdi As New MainWindow()     ' started behind the licence check (StartTests)
        mdi.Show()
        Application.DoEvents()
        [global].dbConnSring = conn
        jp.co.act.form.ComBase.pCB_ConnString = conn
        ' [global].DB gives the canvas a connection to the test database for filling bound texts.
        [global].DB = New COM_DB(conn)
        mdi.openCanbus("", 1, "")
        Dim c As MainCanbus = mdi.getChildObject(mdi.getChildId())
        Dim area As Integer = AddPart(mdi, c, "DB", 100)
        ' TextInfo holds the settings the TX tool gives a new text. DbCol binds it to a column,
        ' and DbFormat "#,##0" turns the rent 65000 into "65,000".
        [global].TextInfo = New [global].strTextInfo With {.TargetText = "物件名称", .FontName = "ＭＳ ゴシック", .FontSize = 12,
            .FontStyle = "0", .FontTate = "0", .TextAlign = "0", .TextValign = "0", .TextPos = "0", .DbCol = "物件名称", .DbFormat = ""}
        Dim name As Integer = AddPart(mdi, c, "TX", 150)
        [global].TextInfo.DbCol = "賃料"
        [global].TextInfo.DbFormat = "#,##0"
        Dim rent As Integer = AddPart(mdi, c, "TX", 200)
        ' The area and both texts form one group. The array ends with an empty slot, like the
        ' two-slot arrays AddPart builds.
        c.G_CurParts = New Object() {area, name, rent, Nothing}
        mdi.setGroup(c, True)
        ' The double-click acts on the current part, here the data area.
        c.G_CurPartsNo = area

        ' Raise calls the canvas's protected OnDoubleClick, as a real double-click would.
        Modal.Answering(Sub() Modal.Raise(c, "OnDoubleClick", EventArgs.Empty),
                        Sub(f)
                            If TypeOf f Is openMentForm Then
                                ' Choosing data and the rental list opens frmChintaiView. Its OK
                                ' takes the selected row, the only room (0000000007, 枝番 2), and
                                ' other prompts are answered Yes.
                                CType(Ctl(f, "chkDB"), CheckBox).Checked = True
                                CType(Ctl(f, "selChintai"), RadioButton).Checked = True
                                Press(f, "btnOK")
                            ElseIf TypeOf f Is frmChintaiView Then
                                Press(f, "butOk")
                            Else
                                Modal.Yes(f)
                            End If
                        End Sub)
        Assert.Equal("テスト荘", c.Def(36, name))
        Assert.Equal("65,000", c.Def(36, rent))
        ' The area keeps the source, the building code and the 枝番 in Def rows 44 to 46. The
        ' grouped texts take their values from that row.
        Assert.Equal({"賃貸", "0000000007", "2"}, {c.Def(44, area), c.Def(45, area), c.Def(46, area)})
    End Sub
    ' A building opened from its room's row is deleted with all its rooms, not only the one shown.
    <Fact>
    Public Sub RentalBuildingIsDeletedWithItsRooms()
        ' One building with two rooms. The list's first row is a room row, yet deleting from the
        ' building form must empty both tables; the confirmation is answered Yes.
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000003", "削除荘")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番) VALUES (?, 1)", "0000000003")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番) VALUES (?, 2)", "0000000003")
        Dim mdi As New MDIForm1()
        Modal.Answering(Sub() mdi.mnuChintai.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmChintaiView Then
                                Press(f, "butTatemono")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmChintaiTatemono Then
                                Press(f, "butDelete")
                            Else
                                Modal.Yes(f)
                            End If
                        End Sub)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM 賃貸_部屋")))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM 賃貸_建物")))
    End Sub

    ' A 売マンション with two 区画 keeps its kind; it is updated, and copied under a new code
    ' without its rooms.
    <Fact>
    Public Sub SaleBuildingKeepsItsKindIsUpdatedAndCopied()
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類, 所在地１) VALUES (?, ?, ?)", "0000000005", "売マンション", "旧住所")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番) VALUES (?, 1)", "0000000005")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番) VALUES (?, 2)", "0000000005")
        Dim mdi As New MDIForm1()
        Dim said As New List(Of String)
        Modal.Answering(Sub() mdi.mnuBaibai.PerformClick(),
                        Sub(f)
                            If TypeOf f Is frmBaibaiView Then
                                Press(f, "butTatemono")
                                Press(f, "butClosed")
                            ElseIf TypeOf f Is frmBaibaiTatemono Then
                                ' The kind change is refused with the first message, but the
                                ' address update still goes through.
                                Ctl(f, "物件種類").Text = "売一戸建"
                                Ctl(f, "所在地１").Text = "新住所"
                                Press(f, "butUpdate")
                                ' The copy is confirmed and then saved as a new record. It takes
                                ' the next code, 0000000006, and the same kind and address.
                                Press(f, "butCopy")
                                Press(f, "butUpdate")
                                Press(f, "butClosed")
                            Else
                                Modal.Saying(said)(f)
                            End If
                        End Sub)
        Assert.Equal({"物件種類を変更できません。", "更新してよろしいですか？", "更新しました。", "表示中の物件 建物情報を複写作成してよろしいですか？",
                      "新規登録してよろしいですか？", "新規登録しました。"}, said.ToArray())
        Assert.Equal("売マンション新住所", Scalar("SELECT 物件種類 || 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000005"))
        Assert.Equal("売マンション新住所", Scalar("SELECT 物件種類 || 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000006"))
        ' Still two rooms: the copy was made without the original's 区画.
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM 売買_部屋")))
    End Sub
End Class
