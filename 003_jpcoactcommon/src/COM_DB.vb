Imports System.Data.Odbc
Imports System.Web
Imports Microsoft.VisualBasic

Public Class COM_DB
    ''' <summary>
    ''' Open connection shared with callers, who run their commands on it; it stays Nothing when the
    ''' parameterless constructor is used, so a later DisConnect only reaches its catch.
    ''' </summary>
    Public CONN As OdbcConnection
    Private p_ExePath As String ','プロセス_ｺｰﾙﾊﾞｯｸでExePath参照させる 04/09/17
    Private p_LogPath As String
    Private p_ExeName As String
    Private p_LogName As String

    Public Sub New()

    End Sub
    Public Sub New(ByVal pConnString As String)

        CONN = New OdbcConnection
        CONN.ConnectionString = pConnString

        ' An OdbcException from Open is swallowed here, so callers must check CONN.State before
        ' running commands.
        Try
            ' データベース オープン
            CONN.Open()
        Catch ex As OdbcException
        End Try
    End Sub
    Public Sub New(ByVal pConnString As String, ByVal sExePath As String)
        CONN = New OdbcConnection
        CONN.ConnectionString = pConnString

        If Not sExePath = "" Then
            'DBのログパス取得
            p_ExePath = sExePath          ''プロセス_ｺｰﾙﾊﾞｯｸでExePath参照させる 04/09/17
            ' Clearing the path right after setting it makes DBPutLogPath return at once and makes
            ' every later DBPutLog check in this class skip writing.
            p_ExePath = "" ''ログ出力は不要
            '''普通のログ停止 05/8/17
            Call DBPutLogPath()
        End If

        Try
            ' データベース オープン
            CONN.Open()
            If Not p_ExePath = "" Then
                Call DBPutLog("COM_DB：--- CONNECT --- OK!!")
            End If
        Catch ex As OdbcException
            If Not p_ExePath = "" Then
                Call DBPutLog("COM_DB:CONNECT ERR：" & ex.Message)
            End If
        End Try
    End Sub
    Public Sub DisConnect()
        Try
            ' データベース クローズ
            CONN.Close()
            If Not p_ExePath = "" Then
                Call DBPutLog("COM_DB：--- DISCONNECT --- OK!!")
            End If
        Catch ex As Exception
            If Not p_ExePath = "" Then
                Call DBPutLog("COM_DB:DisConnect ERR：" & ex.Message)
            End If
        End Try
    End Sub
    Private Sub DBPutLogPath()
        Dim spath As String
        Dim Exe_Path As String
        Dim Exe_Name As String
        spath = p_ExePath          ''プロセス_ｺｰﾙﾊﾞｯｸでExePath参照させる 04/09/17
        If spath = "" Then
            Exit Sub
        End If
        ' Splits at the first "\bin\": for C:\app\bin\tool.exe the log becomes
        ' C:\app\Log\tool.log; a path without "\bin\" or ".exe" makes InStr return 0, so Left gets
        ' -1 and throws.
        p_LogPath = Left(spath, InStr(1, spath, "\bin\") - 1) & "\Log"
        p_ExeName = Mid(spath, InStr(1, spath, "\bin\") + Len("\bin\"))
        p_LogName = Left(p_ExeName, InStr(1, p_ExeName, ".exe") - 1) & ".log"
    End Sub
    Private Sub DBPutLog(ByVal pTxt As String)
        Dim FSO As New Scripting.FileSystemObject
        Dim TS As Scripting.TextStream
        ' Opens in append mode and creates the file if absent, but the Log folder itself must
        ' already exist.
        TS = FSO.OpenTextFile(p_LogPath & "\" & p_LogName, Scripting.IOMode.ForAppending, True)      '書込を追加
        TS.WriteLine(Format$(Now(), "yyyy/MM/dd HH:mm:ss") & ":" & pTxt)                        'ログファイルへの情報追記
        TS.Close()                                  '後処理
    End Sub
End Class
