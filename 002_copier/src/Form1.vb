Imports System.Runtime.InteropServices
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します

    End Sub

    ''' <summary>
    ''' All the work happens at load, and the process ends with End whether or not the steps
    ''' succeed, so the form is never shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path1 As String
        Dim path2 As String
        Dim path3 As String

        path1 = """" & Application.StartupPath & "\"   'exe のフォルダ
        ' This drops the leading quote and the trailing backslash, so a startup path of C:\App
        ' becomes "C:\App" with the quote wrapped around it, and then just C:\App.
        path1 = path1.Substring(1, path1.LastIndexOf("\") - 1)

        ' The closing quote and the trailing space let path3 be appended directly as the next
        ' argument on the command line.
        path2 = """" & path1 & "\parts\parts.lzh"" "
        path3 = """" & path1 & "\images\"""
        '解凍
        If LHA(Me.Handle, "x -c " & path2 & path3) = False Then
            ' A failed extraction shows this message and ends the program, so the second archive
            ' is never tried.
            MsgBox("部品解凍エラー１", MsgBoxStyle.Critical, "部品インストール")
            End
        End If

        path2 = """" & path1 & "\parts\parts2.lzh"" "
        path3 = """" & path1 & "\..\Data\"""
        '解凍
        If LHA(Me.Handle, "x -c " & path2 & path3) = False Then
            MsgBox("部品解凍エラー２", MsgBoxStyle.Critical, "部品インストール")
            End
        End If

        'もしもwin2000
        If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then

            'シェルプロセスを作成する
            Dim p As Process


            'ProcessStartInfoオブジェクトを作成する
            Dim path As String = path1 & "\.."
            Dim psi As New ProcessStartInfo()
            'ComSpec(OSのシェル)のパスを取得して設定
            On Error Resume Next
            psi.FileName = System.Environment.GetEnvironmentVariable("ComSpec")
            '出力を読み取れるようにする
            psi.RedirectStandardInput = False
            psi.RedirectStandardOutput = True
            'ウィンドウを表示しないようにする()
            psi.UseShellExecute = False
            psi.CreateNoWindow = True

            ' echo y answers the confirmation prompt from cacls, and /T /E /G gives everyone
            ' change access, recursively, to the folder above the exe.
            psi.Arguments = "/c echo y|cacls """ & path & """ /T /E /G everyone:C"
            '起動
            p = Process.Start(psi)
            ' Reading all redirected output before WaitForExit keeps a full pipe from blocking the
            ' child process.
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()


        End If
        End
    End Sub
#Region " 解凍ルーチン "
    Declare Function Unlha Lib "unlha32" Alias "Unlha" (ByVal hWindows As IntPtr, ByVal CmdLine As String, ByVal Console As String, ByVal size As Integer) As Integer
    Public Function LHA(ByVal hwd As IntPtr, ByVal para As String) As Boolean
        Dim Out As String
        Dim LHAStatus As Long
        Out = Space(256&)
        ' Unlha writes up to 256 characters of output into Out, and any nonzero status is reported
        ' as False.
        LHAStatus = Unlha(hwd, para, Out, 256&)
        If LHAStatus Then
            LHA = False
        Else
            LHA = True
        End If
    End Function
#End Region
End Class
