Option Strict Off
Imports System.IO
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
End Class
