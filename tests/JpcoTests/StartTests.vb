Option Strict Off
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports jp.co

' The main window as the program starts it, behind the licence check: Load's other parts run, the check does not.
Public Class MainWindow
    Inherits MDIForm1
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        loadMain(loadStart())
    End Sub
End Class

' Answers the modal windows that a job opens, as a user would: each window that appears while the job runs
' is handed to answer, which runs outside the timer's tick, so that a window it opens in turn is answered too
' and it can go on once that window has closed. A window that answer fails on, or that is still open after
' a minute, is closed, and the job fails naming it.
Public Module Modal
    Public Sub Answering(ByVal job As Action, ByVal answer As Action(Of Form))
        Dim before As Form() = Application.OpenForms.Cast(Of Form).ToArray()
        Dim seen As New HashSet(Of Form)(before)
        Dim left As New List(Of String)
        Dim started As Date = Now
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   ' Canvases are the program's own windows, not questions to answer.
                                   If Not f.Visible OrElse f.IsMdiChild Then Continue For
                                   If seen.Add(f) Then
                                       Dim shown As Form = f
                                       f.BeginInvoke(New MethodInvoker(Sub()
                                                                           Try
                                                                               answer(shown)
                                                                           Catch ex As Exception
                                                                               left.Add(shown.GetType().Name & " """ & MessageText(shown) & """: " & ex.Message)
                                                                               shown.Close()
                                                                           End Try
                                                                       End Sub))
                                   End If
                                   If (Now - started).TotalSeconds > 60 AndAlso Not before.Contains(f) Then
                                       left.Add(f.GetType().Name & " """ & MessageText(f) & """ left open")
                                       If f.GetType().Name = "MessageBoxForm" Then f.DialogResult = DialogResult.Cancel Else f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            job()
        Finally
            t.Stop()
        End Try
        If left.Count > 0 Then Throw New Xunit.Sdk.XunitException("Unanswered: " & String.Join("; ", left))
    End Sub

    ' An answer that keeps each message box's text in said and answers it with its first button.
    Public Function Saying(ByVal said As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   said.Add(MessageText(f))
                   Yes(f)
               End Sub
    End Function

    ' Answers a message box with its first button (Yes, OK).
    Public Sub Yes(ByVal f As Form)
        f.Controls.OfType(Of Button)().First().PerformClick()
    End Sub

    ' Types pPath into the file name box of Mono's file dialog and presses Open or Save.
    Public Sub ChooseFile(ByVal f As Form, ByVal pPath As String)
        f.Controls.OfType(Of ComboBox)().First(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = pPath
        CType(f.AcceptButton, Button).PerformClick()
    End Sub

    ' Clicks the base colour pColor in Mono's colour dialog and presses OK.
    Public Sub ChooseColor(ByVal f As Form, ByVal pColor As Color)
        Dim base As Control = f.Controls.Cast(Of Control).First(Function(k) k.GetType().Name = "BaseColorControl")
        Dim chip As Control = base.Controls.Cast(Of Control).First(Function(k) CType(k.GetType().GetProperty("InternalColor", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(k), Color).ToArgb() = pColor.ToArgb())
        Raise(chip, "OnClick", EventArgs.Empty)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    ' Raises a protected On* event method of a control, as the system would.
    Public Sub Raise(ByVal c As Control, ByVal pMethod As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(pMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
        Application.DoEvents()
    End Sub

    ' A path for pName in a new folder of its own, so that a file dialog opened there lists only it.
    Public Function InOwnFolder(ByVal pName As String) As String
        Return Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "jpco-" & Guid.NewGuid().ToString("N"))).FullName, pName)
    End Function

    ' Runs a command line and returns what it printed.
    Public Function Shell(ByVal cmd As String) As String
        Dim i As Integer = cmd.IndexOf(" "c)
        Dim psi As New ProcessStartInfo(cmd.Substring(0, i), cmd.Substring(i + 1)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim out As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return out
        End Using
    End Function

    ' The text of a message box (Mono's message box form keeps it in msgbox_text).
    Public Function MessageText(ByVal f As Form) As String
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function
End Module

Public Class StartTests

    <Fact>
    Public Sub StartsBehindTheLicenceCheck()
        Dim w As New MainWindow
        w.Show()
        Application.DoEvents()
        Assert.Equal(Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory).TrimEnd("/"c), [global].RootPath)
        Assert.True(File.Exists(Path.Combine(TestDb.AppDir, "Data/DB/SuperV3.mdb")))
        Assert.Contains("DBQ=", [global].dbConnSring)
        Assert.Equal(ConnectionState.Open, [global].DB.CONN.State)
        Assert.Contains("物件名称", [global].DBColChin)
        Assert.True(w.Menu.MenuItems.Count > 5)
        Assert.Equal(2, w.StatusBar.Panels.OfType(Of DateTimePanel).Count())
        Assert.True(w.selFont.Items.Count > 0)
        w.Close()
    End Sub

    ' Help→ライセンス opens the licence dialog with the system ID; a wrong ID is answered with the code's message.
    <Fact>
    Public Sub LicenceDialogRefusesAWrongId()
        Dim w As New MainWindow
        w.Show()
        Dim sysId As String = Nothing, message As String = Nothing
        [global].BaseSystemId = ""   ' as the licence check at the start leaves it with no licence
        Modal.Answering(Sub() w.mnuLicense.PerformClick(),
                        Sub(f)
                            If TypeOf f Is setLicenseId Then
                                Dim d As setLicenseId = f
                                sysId = d.systemId.Text
                                d.Id1.Text = "1234" : d.Id2.Text = "5678" : d.Id3.Text = "9012"
                                Modal.Answering(Sub() d.OKButton.PerformClick(),
                                                Sub(m)
                                                    message = Modal.MessageText(m)
                                                    m.Close()
                                                End Sub)
                                d.CancelButton.PerformClick()
                            End If
                        End Sub)
        Assert.False(String.IsNullOrEmpty(sysId))
        Assert.Equal("ライセンスＩＤが正しくありません。確認してください。", message)
        w.Close()
    End Sub

    ' Exit writes the settings to config.xml (and the login to the registry).
    <Fact>
    Public Sub ExitSavesTheSettings()
        Dim ini As String = Path.Combine(TestDb.AppDir, "ini/config.xml")
        Dim saved As String = File.ReadAllText(ini)
        Try
            Dim w As New MainWindow
            w.Show()
            [global].PaperInfo.iMarginLeft = 33
            [global].LoginId = "tester"
            w.mnuExit.PerformClick()
            Assert.Equal("33", New COM_INI(Path.Combine(TestDb.AppDir, "ini")).getTextNode("MARGIN", "LEFT"))
            Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\SpLinksV3.52\NORMAL")
                Assert.Equal("tester", k.GetValue("LoginId"))
            End Using
        Finally
            File.WriteAllText(ini, saved)
            [global].LoginId = ""
        End Try
    End Sub

    ' Window arrangement, toolbars, the black-and-white view and the version window.
    <Fact>
    Public Sub WindowMenuAndViews()
        Dim w As New MainWindow
        w.Show()
        w.openCanbus("", 3, "")
        w.openCanbus("", 3, "")
        Dim kids() As Form = w.MdiChildren
        Assert.Equal(2, kids.Length)
        w.mnuV.PerformClick()
        Assert.Equal(kids(0).Top, kids(1).Top)
        w.mnuH.PerformClick()
        Assert.Equal(kids(0).Left, kids(1).Left)
        w.mnuD.PerformClick()
        Assert.NotEqual(kids(0).Left, kids(1).Left)

        w.mnuToolbarMain.PerformClick()
        Assert.False(w.toolBarMain.Visible)
        w.mnuToolbarMain.PerformClick()
        Assert.True(w.toolBarMain.Visible)
        w.mnuColorOff.PerformClick()
        Assert.True([global].bColor)
        w.mnuColorOff.PerformClick()
        Assert.False([global].bColor)

        w.mnuVersion.PerformClick()
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Version)
        Modal.Answering(AddressOf w.Close, AddressOf Modal.Yes)
    End Sub

    ' The wizard starts a new room plan (after the grid dialog).
    <Fact>
    Public Sub WizardStartsANewRoomPlan()
        Dim w As New MainWindow
        w.Show()
        Modal.Answering(Sub() w.mnuWizzard.PerformClick(),
                        Sub(f)
                            If TypeOf f Is WizzardNew Then
                                CType(f, WizzardNew).btnNew.PerformClick()
                            ElseIf TypeOf f Is setGrid Then
                                CType(f, setGrid).btnOk.PerformClick()
                            End If
                        End Sub)
        Dim c As MainCanbus = w.MdiChildren.OfType(Of MainCanbus).Single()
        Assert.Equal(2, CInt(c.G_CurCbus))
        Modal.Answering(AddressOf w.Close, AddressOf Modal.Yes)
    End Sub

    ' A real start with no registered licence opens the licence dialog; cancelling it ends the program.
    <Fact>
    Public Sub RealStartStopsAtTheLicenceDialog()
        Dim psi As New ProcessStartInfo("mono", "jpco.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Using p As Process = Process.Start(psi)
            Dim id As String = ""
            For i As Integer = 1 To 120
                id = Modal.Shell("sh -c ""xwininfo -root -tree | grep '\""ライセンスＩＤ登録\""' | awk '{print $1}' | head -1""")
                If id <> "" OrElse p.HasExited Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.NotEqual("", id)
            Threading.Thread.Sleep(1000)
            Modal.Shell("xdotool key --window " & id & " Tab")   ' from 登録する to 登録しない
            Threading.Thread.Sleep(500)
            Modal.Shell("xdotool key --window " & id & " space")
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub
End Class
