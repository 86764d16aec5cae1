Option Strict Off
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports jp.co
Imports jp.co.act.common

' Drives the program's modal windows from a timer as a user would: each step waits until its window
' (by class name) is the top one, then acts on it; a message box is answered with its own button.
Friend Class Script
    Private ReadOnly steps As New Queue(Of Tuple(Of String, Action(Of Form)))
    Public ReadOnly Said As New List(Of String)
    Private WithEvents tmr As New Timer With {.Interval = 20}
    Private waiting As Boolean
    Private answered As Form
    Private limit As Date

    Public Function [Then](ByVal name As String, ByVal act As Action(Of Form)) As Script
        steps.Enqueue(Tuple.Create(name, act))
        Return Me
    End Function

    ' Answers the next message box with the button of that text (OK, Cancel, Yes, No).
    Public Function Answer(ByVal button As String) As Script
        Return [Then]("MessageBoxForm", Sub(f) Press(f, button))
    End Function

    ' Runs start (which shows the first window modally) and fails if a step is left when it returns.
    Public Sub Run(ByVal start As Action)
        limit = Date.Now.AddSeconds(60)
        tmr.Start()
        start()
        tmr.Stop()
        Assert.True(steps.Count = 0, "waiting for " & If(steps.Count > 0, steps.Peek().Item1, "") & "; said: " & String.Join(" | ", Said))
    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        If waiting Then Exit Sub
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible Then top = f
        Next
        If top Is Nothing Then Exit Sub
        If Date.Now > limit Then        ' stuck: close what is open so that the test ends and fails
            Said.Add("stuck at " & top.GetType().Name)
            If top.GetType().Name = "MessageBoxForm" Then top.DialogResult = DialogResult.Cancel Else top.Close()
            Exit Sub
        End If
        ' A message box already answered runs its loop until its window is gone: the next step waits for that.
        If answered IsNot Nothing AndAlso answered.IsHandleCreated Then Exit Sub
        If steps.Count = 0 OrElse top.GetType().Name <> steps.Peek().Item1 Then Exit Sub
        Dim s As Tuple(Of String, Action(Of Form)) = steps.Dequeue()
        If s.Item1 = "MessageBoxForm" Then
            Said.Add(CStr(top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(top)))
            answered = top
        End If
        waiting = True
        ' Acts outside the tick, so that a window the action opens gets its own ticks.
        top.BeginInvoke(New MethodInvoker(Sub()
                                              waiting = False
                                              Try
                                                  s.Item2.Invoke(top)
                                              Catch ex As Exception
                                                  Said.Add(ex.ToString())
                                              End Try
                                          End Sub))
    End Sub

    ' A control of a window by its Name (the column name on the record forms).
    Public Shared Function Ctl(ByVal f As Control, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Clicks the button of that Name (after choosing its tab, as a user must), or on a message box the
    ' button of that text.
    Public Shared Sub Press(ByVal f As Form, ByVal name As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text = name Then CType(c, Button).PerformClick() : Exit Sub
        Next
        Dim b As Button = Ctl(f, name)
        Reveal(b)
        b.PerformClick()
    End Sub

    ' Chooses the tabs that hold the control.
    Public Shared Sub Reveal(ByVal c As Control)
        Dim p As Control = c.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        End While
    End Sub
End Class

' Issue 9: the property record forms (jobs 35-41) and binding their data to a flyer (job 34).
Public Class PropertyRecordsTests
    Private ReadOnly conn As String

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

    ' Jobs 35-37: a building and a room entered from the list (the move-in month from the calendar),
    ' then found by name.
    <Fact>
    Public Sub RentalBuildingAndRoomAreEnteredFromTheList()
        Dim mdi As New MDIForm1()
        Dim s As New Script()
        s.Then("frmChintaiView", Sub(f) Script.Press(f, "butNew")) _
         .Then("frmChintaiTatemono", Sub(f)
                                         Script.Ctl(f, "物件名称").Text = "テスト荘"
                                         Script.Press(f, "butUpdate")
                                     End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmChintaiTatemono", Sub(f) Script.Press(f, "butNew")) _
         .Then("frmChintaiHeya", Sub(f) Script.Press(f, "but引渡時期")) _
         .Then("frmCalender", Sub(f)
                                  CType(Script.Ctl(f, "calDate"), MonthCalendar).SetDate(#4/10/2025#)
                                  Script.Press(f, "btnOk")
                              End Sub) _
         .Then("frmChintaiHeya", Sub(f)
                                     Script.Ctl(f, "部屋番号").Text = "101"
                                     Script.Ctl(f, "賃料").Text = "65000"
                                     Script.Press(f, "butUpdate")
                                 End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmChintaiHeya", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmChintaiTatemono", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmChintaiView", Sub(f)
                                     Script.Ctl(f, "物件名称").Text = "テスト"
                                     Script.Press(f, "butSearch")
                                 End Sub) _
         .Then("frmChintaiView", Sub(f)
                                     Dim g As DataGrid = Script.Ctl(f, "DataGrid")
                                     Assert.Equal("101", CStr(g.Item(0, 6)))
                                     Script.Press(f, "butClosed")
                                 End Sub)
        s.Run(Sub() mdi.mnuChintai.PerformClick())
        Assert.Equal("テスト荘", Scalar("SELECT 物件名称 FROM 賃貸_建物 WHERE 物件コード = ?", "0000000001"))
        Assert.Equal(65000.0, CDbl(Scalar("SELECT 賃料 FROM 賃貸_部屋 WHERE 物件コード = ? AND 枝番 = 1", "0000000001")))
        Assert.Equal("2025/04", Scalar("SELECT 引渡時期_年 || '/' || 引渡時期_月 FROM 賃貸_部屋 WHERE 物件コード = ?", "0000000001"))
    End Sub
    ' Jobs 38-40: a 売マンション and a 区画 entered from the list; a letter in 建ぺい率 is refused on leaving it.
    <Fact>
    Public Sub SaleBuildingAndRoomAreEnteredFromTheList()
        Dim mdi As New MDIForm1()
        Dim s As New Script()
        s.Then("frmBaibaiView", Sub(f) Script.Press(f, "butNew")) _
         .Then("frmBaibaiTatemono", Sub(f)
                                        Script.Ctl(f, "物件種類").Text = "売マンション"
                                        Script.Ctl(f, "所在地１").Text = "港区芝"
                                        Script.Press(f, "butUpdate")
                                    End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f)
                                        Dim ratio As TextBox = Script.Ctl(f, "建ぺい率")
                                        Script.Reveal(ratio)
                                        ratio.Focus()
                                        ratio.Text = "6a"
                                        CType(Script.Ctl(f, "容積率"), TextBox).Focus()
                                    End Sub) _
         .Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f)
                                        Script.Ctl(f, "建ぺい率").Text = "60"
                                        Script.Press(f, "butUpdate")
                                    End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f) Script.Press(f, "butNew")) _
         .Then("frmBaibaiHeya", Sub(f)
                                    Script.Ctl(f, "物件名称").Text = "芝マンション"
                                    Script.Ctl(f, "価格").Text = "3980"
                                    Script.Press(f, "butUpdate")
                                End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmBaibaiHeya", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmBaibaiTatemono", Sub(f)
                                        Script.Press(f, "butClosed")
                                    End Sub) _
         .Then("frmBaibaiView", Sub(f)
                                    Dim g As DataGrid = Script.Ctl(f, "DataGrid")
                                    Assert.Equal("芝マンション", CStr(g.Item(0, 4)))
                                    Script.Press(f, "butClosed")
                                End Sub)
        s.Run(Sub() mdi.mnuBaibai.PerformClick())
        Assert.Equal("入力が正しくありません。", s.Said(2))
        Assert.Equal("港区芝", Scalar("SELECT 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000001"))
        Assert.Equal(60.0, CDbl(Scalar("SELECT 建ぺい率 FROM 売買_建物 WHERE 物件コード = ?", "0000000001")))
        Assert.Equal(3980.0, CDbl(Scalar("SELECT 価格 FROM 売買_部屋 WHERE 物件コード = ? AND 枝番 = 1", "0000000001")))
    End Sub
    ' Jobs 35 and 38: a row with blank cells (a building without rooms, a room without its number
    ' fields) opens from the list below a row that has them.
    <Fact>
    Public Sub RowsWithBlankCellsOpenFromTheLists()
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000001", "一号荘")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番, 賃料, 間取部屋数) VALUES (?, 1, 65000, 2)", "0000000001")
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000002", "二号荘")
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類) VALUES (?, ?)", "0000000001", "売マンション")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番, 価格, 間取１部屋数) VALUES (?, 1, 3980, 3)", "0000000001")
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類) VALUES (?, ?)", "0000000002", "売マンション")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番, 物件名称) VALUES (?, 1, ?)", "0000000002", "二号室")
        Dim mdi As New MDIForm1()
        Dim opened As New List(Of String)
        For Each list In {"Chintai", "Baibai"}
            Dim view As String = "frm" & list & "View", form As String = If(list = "Chintai", "frmChintaiTatemono", "frmBaibaiHeya")
            Dim s As New Script()
            s.Then(view, Sub(f)
                             CType(Script.Ctl(f, "DataGrid"), DataGrid).CurrentCell = New DataGridCell(1, 0)
                             Script.Press(f, If(list = "Chintai", "butTatemono", "butHeya"))
                         End Sub) _
             .Then(form, Sub(f)
                             opened.Add(Script.Ctl(f, "物件名称").Text)
                             Script.Press(f, "butClosed")
                         End Sub) _
             .Then(view, Sub(f) Script.Press(f, "butClosed"))
            Dim item As MenuItem = If(list = "Chintai", mdi.mnuChintai, mdi.mnuBaibai)
            s.Run(Sub() item.PerformClick())
        Next
        Assert.Equal({"二号荘", "二号室"}, opened.ToArray())
    End Sub
    ' Job 41: with no company yet the list opens the entry form by itself; the trade name is required,
    ' and a second company under the same member number gets the form's own message.
    <Fact>
    Public Sub CompanyIsEnteredAndADuplicateMemberNumberIsRefused()
        Dim mdi As New MDIForm1()
        Dim s As New Script()
        s.Then("frmMstJisya", Sub(f) Script.Press(f, "butUpdate")) _
         .Answer("OK") _
         .Then("frmMstJisya", Sub(f)
                                  Script.Ctl(f, "商号").Text = "株式会社テスト不動産"
                                  Script.Press(f, "butUpdate")
                              End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmMstJisya", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmJisyaView", Sub(f) Script.Press(f, "butNew")) _
         .Then("frmMstJisya", Sub(f)
                                  Script.Ctl(f, "商号").Text = "別の会社"
                                  Script.Press(f, "butUpdate")
                              End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmMstJisya", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmJisyaView", Sub(f) Script.Press(f, "butClosed"))
        s.Run(Sub() mdi.mnuCampany.PerformClick())
        Assert.Equal({"商号を入力してください。", "新規登録してよろしいですか？", "新規登録しました。",
                      "新規登録してよろしいですか？", "会員番号が重複していますので変更してください。"}, s.Said.ToArray())
        Assert.Equal("株式会社テスト不動産", Scalar("SELECT 商号 FROM T_自社マスタ WHERE 会員番号 = ?", "000000000001"))
    End Sub
    ' Adds a part to the canvas as a mouse drag with the part's tool armed does (setCanbusInfo).
    Private Shared Function AddPart(ByVal mdi As MDIForm1, ByVal c As MainCanbus, ByVal kind As String, ByVal y As Single) As Integer
        c.G_CurParts = New Object(1) {}
        c.G_CurParts(0) = UBound(c.Def, 2)
        [global].DrawParts = kind
        [global].X1 = 100 : [global].Y1 = y : [global].X2 = 400 : [global].Y2 = y + 30
        mdi.setCanbusInfo(c, "ADD", False)
        Return CInt(c.G_CurParts(0))
    End Function

    ' Job 34: on a new flyer a data area (物件を追加) grouped with two texts bound to columns; a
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
        [global].DB = New COM_DB(conn)
        mdi.openCanbus("", 1, "")
        Dim c As MainCanbus = mdi.getChildObject(mdi.getChildId())
        Dim area As Integer = AddPart(mdi, c, "DB", 100)
        [global].TextInfo = New [global].strTextInfo With {.TargetText = "物件名称", .FontName = "ＭＳ ゴシック", .FontSize = 12,
            .FontStyle = "0", .FontTate = "0", .TextAlign = "0", .TextValign = "0", .TextPos = "0", .DbCol = "物件名称", .DbFormat = ""}
        Dim name As Integer = AddPart(mdi, c, "TX", 150)
        [global].TextInfo.DbCol = "賃料"
        [global].TextInfo.DbFormat = "#,##0"
        Dim rent As Integer = AddPart(mdi, c, "TX", 200)
        c.G_CurParts = New Object() {area, name, rent, Nothing}
        mdi.setGroup(c, True)
        c.G_CurPartsNo = area

        Dim s As New Script()
        s.Then("openMentForm", Sub(f)
                                   CType(Script.Ctl(f, "chkDB"), CheckBox).Checked = True
                                   CType(Script.Ctl(f, "selChintai"), RadioButton).Checked = True
                               End Sub) _
         .Answer("Yes") _
         .Then("openMentForm", Sub(f) Script.Press(f, "btnOK")) _
         .Then("frmChintaiView", Sub(f) Script.Press(f, "butOk")) _
         .Answer("Yes")
        s.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty}))
        Assert.Equal("テスト荘", c.Def(36, name))
        Assert.Equal("65,000", c.Def(36, rent))
        Assert.Equal({"賃貸", "0000000007", "2"}, {c.Def(44, area), c.Def(45, area), c.Def(46, area)})
    End Sub
    ' Job 36: a building opened from its room's row is deleted with all its rooms, not only the one shown.
    <Fact>
    Public Sub RentalBuildingIsDeletedWithItsRooms()
        Scalar("INSERT INTO 賃貸_建物 (物件コード, 物件名称) VALUES (?, ?)", "0000000003", "削除荘")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番) VALUES (?, 1)", "0000000003")
        Scalar("INSERT INTO 賃貸_部屋 (物件コード, 枝番) VALUES (?, 2)", "0000000003")
        Dim mdi As New MDIForm1()
        Dim s As New Script()
        s.Then("frmChintaiView", Sub(f) Script.Press(f, "butTatemono")) _
         .Then("frmChintaiTatemono", Sub(f) Script.Press(f, "butDelete")) _
         .Answer("OK").Answer("OK") _
         .Then("frmChintaiView", Sub(f) Script.Press(f, "butClosed"))
        s.Run(Sub() mdi.mnuChintai.PerformClick())
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM 賃貸_部屋")))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM 賃貸_建物")))
    End Sub

    ' Job 39: a 売マンション with two 区画 keeps its kind; it is updated, and copied under a new code
    ' without its rooms.
    <Fact>
    Public Sub SaleBuildingKeepsItsKindIsUpdatedAndCopied()
        Scalar("INSERT INTO 売買_建物 (物件コード, 物件種類, 所在地１) VALUES (?, ?, ?)", "0000000005", "売マンション", "旧住所")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番) VALUES (?, 1)", "0000000005")
        Scalar("INSERT INTO 売買_部屋 (物件コード, 枝番) VALUES (?, 2)", "0000000005")
        Dim mdi As New MDIForm1()
        Dim s As New Script()
        s.Then("frmBaibaiView", Sub(f) Script.Press(f, "butTatemono")) _
         .Then("frmBaibaiTatemono", Sub(f) Script.Ctl(f, "物件種類").Text = "売一戸建") _
         .Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f)
                                        Script.Ctl(f, "所在地１").Text = "新住所"
                                        Script.Press(f, "butUpdate")
                                    End Sub) _
         .Answer("OK").Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f) Script.Press(f, "butCopy")) _
         .Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f) Script.Press(f, "butUpdate")) _
         .Answer("OK").Answer("OK") _
         .Then("frmBaibaiTatemono", Sub(f) Script.Press(f, "butClosed")) _
         .Then("frmBaibaiView", Sub(f) Script.Press(f, "butClosed"))
        s.Run(Sub() mdi.mnuBaibai.PerformClick())
        Assert.Equal({"物件種類を変更できません。", "更新してよろしいですか？", "更新しました。", "表示中の物件 建物情報を複写作成してよろしいですか？",
                      "新規登録してよろしいですか？", "新規登録しました。"}, s.Said.ToArray())
        Assert.Equal("売マンション新住所", Scalar("SELECT 物件種類 || 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000005"))
        Assert.Equal("売マンション新住所", Scalar("SELECT 物件種類 || 所在地１ FROM 売買_建物 WHERE 物件コード = ?", "0000000006"))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM 売買_部屋")))
    End Sub
End Class
