Option Strict Off
Imports System.IO
Imports Xunit

' 002: the installer unpacks parts\parts.lzh into images\ and parts\parts2.lzh into ..\Data\, then ends;
' a damaged archive stops it on its error message.
Public Class CopierTests

    Private Shared ReadOnly AppBin As String = Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory)

    ''' <summary>
    ''' Standard output is redirected and read to its end before WaitForExit, so a child that writes
    ''' a lot cannot block on a full pipe while this waits for it.
    ''' </summary>
    Private Shared Sub Run(ByVal exe As String, ByVal args As String, ByVal dir As String)
        Dim psi As New ProcessStartInfo(exe, args) With {.WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Sub

    ' A folder <t>/app holding the copier and an archive made by jlha from the given files.
    Private Shared Function MakeInstall(ByVal ParamArray archives()() As String) As String
        ' A new GUID-named folder for each call keeps tests from sharing files; the folder
        ' returned is t, the parent of app, because the second archive is unpacked beside app into
        ' t/Data.
        Dim t As String = Path.Combine(Path.GetTempPath(), "jpco-copier-" & Guid.NewGuid().ToString("N"))
        Dim app As String = Path.Combine(t, "app")
        Directory.CreateDirectory(Path.Combine(app, "parts"))
        File.Copy(Path.Combine(AppBin, "copier.exe"), Path.Combine(app, "copier.exe"))
        File.Copy(Path.Combine(AppBin, "libunlha32.so"), Path.Combine(app, "libunlha32.so"))
        For Each a() As String In archives
            ' In each array, item 0 names the archive and the rest name its files relative to src;
            ' the sub folder lets a name such as sub/b.txt be written.
            Dim src As String = Path.Combine(t, "src-" & a(0))
            Directory.CreateDirectory(Path.Combine(src, "sub"))
            For i As Integer = 1 To a.Length - 1
                File.WriteAllText(Path.Combine(src, a(i)), "内容 " & a(i))
            Next
            ' jlha runs in src, so the relative names are stored as given and come back out as
            ' images/sub/b.txt.
            Run("jlha", "c " & Path.Combine(app, "parts", a(0)) & " " & String.Join(" ", a.Skip(1)), src)
        Next
        Return t
    End Function

    Private Shared Function StartCopier(ByVal t As String) As Process
        Dim psi As New ProcessStartInfo("mono", Path.Combine(t, "app", "copier.exe")) With {.UseShellExecute = False}
        ' MONO_IOMAP=all has Mono map the program's backslash, case-insensitive paths onto this
        ' file system.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    <Fact>
    Public Sub UnpacksBothArchivesAndEnds()
        Dim t As String = MakeInstall(New String() {"parts.lzh", "a.txt", "sub/b.txt"}, New String() {"parts2.lzh", "x.txt"})
        Using p As Process = StartCopier(t)
            ' WaitForExit returns False after 60 seconds, so a hung copier fails the test rather
            ' than stalling it.
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
        Assert.Equal("内容 sub/b.txt", File.ReadAllText(Path.Combine(t, "app", "images", "sub", "b.txt")))
        Assert.Equal("内容 a.txt", File.ReadAllText(Path.Combine(t, "app", "images", "a.txt")))
        Assert.Equal("内容 x.txt", File.ReadAllText(Path.Combine(t, "Data", "x.txt")))
    End Sub

    <Fact>
    Public Sub DamagedArchiveStopsOnTheErrorMessage()
        Dim t As String = MakeInstall(New String() {"parts.lzh", "a.txt"}, New String() {"parts2.lzh", "x.txt"})
        ' Overwriting parts.lzh with plain text makes the first unpack fail.
        File.WriteAllText(Path.Combine(t, "app", "parts", "parts.lzh"), "not an archive")
        Using p As Process = StartCopier(t)
            ' The error message (captioned 部品インストール) holds the program, before the second archive, until
            ' it is answered; then the program ends.
            Dim id As String = ""
            ' This waits up to 120 tries 500 ms apart, about a minute, and stops early if the
            ' copier has already exited, which then leaves id empty.
            For i As Integer = 1 To 120
                ' The root window tree lists each window's title in quotes; the first field of the
                ' matching line is the window id.
                id = Modal.Shell("sh -c ""xwininfo -root -tree | grep '\""部品インストール\""' | awk '{print $1}' | head -1""")
                If id <> "" OrElse p.HasExited Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.NotEqual("", id)
            ' While the message is open, Data must not exist yet, showing the second archive waits
            ' on the answer.
            Assert.False(Directory.Exists(Path.Combine(t, "Data")))
            Threading.Thread.Sleep(1000)
            ' A space key presses the message's default button, which lets the copier end.
            Modal.Shell("xdotool key --window " & id & " space")
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub
End Class
