Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

''' <summary>
''' Reads values from an old-style ini file ([section] lines and key=value lines), as
''' GetPrivateProfileString does, with plain file reading and no Windows DLL.
''' A file name without a full path is looked for in the Windows folder, as the Windows call does:
''' chkLicense reads the licence of the previous version from "sysrq201ab.ini" there. Where there
''' is no Windows folder (for example under Mono on Linux, unless windir is set) such a file is
''' not found and every value is the default.
''' </summary>
Public Class cIni

    Private _FileName As String

    Public Sub New(ByVal pFileName As String)
        _FileName = getFullPath(NVL(pFileName, ""))
    End Sub

    ''' <summary>
    ''' Returns the value of pKey in [pSection]. Section and key names are compared without regard
    ''' to case, the value is trimmed, and one pair of surrounding quotes is taken off. When the
    ''' file, the section or the key is missing, pDefault is returned with its trailing blanks
    ''' removed. The first matching section and the first matching key in it are used.
    ''' </summary>
    Public Function GetIniString(ByVal pSection As String, ByVal pKey As String, ByVal pDefault As String) As String
        Dim sDefault As String = CStr(NVL(pDefault, "")).TrimEnd(" "c, vbTab)
        Dim sSection As String = CStr(NVL(pSection, "")).Trim()
        Dim sKey As String = CStr(NVL(pKey, "")).Trim()

        If _FileName = "" OrElse Not File.Exists(_FileName) Then
            Return sDefault
        End If

        Dim inSection As Boolean = False
        For Each sLine As String In readLines()
            Dim wLine As String = sLine.Trim()
            If wLine = "" Or wLine.StartsWith(";") Then
                Continue For
            End If
            If wLine.StartsWith("[") Then
                Dim iEnd As Integer = wLine.IndexOf("]"c)
                Dim wName As String
                If iEnd < 0 Then
                    wName = wLine.Substring(1)
                Else
                    wName = wLine.Substring(1, iEnd - 1)
                End If
                ' Only the first section of that name is read.
                If inSection Then
                    Exit For
                End If
                inSection = (String.Compare(wName.Trim(), sSection, True) = 0)
                Continue For
            End If
            If Not inSection Then
                Continue For
            End If
            Dim iEq As Integer = wLine.IndexOf("="c)
            If iEq < 0 Then
                Continue For
            End If
            If String.Compare(wLine.Substring(0, iEq).Trim(), sKey, True) = 0 Then
                Return unQuote(wLine.Substring(iEq + 1).Trim())
            End If
        Next

        Return sDefault
    End Function

    ''' <summary>
    ''' The file is read as Shift_JIS (the ANSI code page of a Japanese Windows), unless it starts
    ''' with a byte order mark.
    ''' </summary>
    Private Function readLines() As String()
        Dim enc As Encoding
        Try
            enc = Encoding.GetEncoding(932)
        Catch ex As Exception
            enc = Encoding.Default
        End Try
        Dim sr As New StreamReader(_FileName, enc, True)
        Try
            Return sr.ReadToEnd().Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(vbLf.ToCharArray())
        Finally
            sr.Close()
        End Try
    End Function

    Private Shared Function unQuote(ByVal pValue As String) As String
        If pValue.Length >= 2 Then
            If (pValue.StartsWith("""") And pValue.EndsWith("""")) Or _
               (pValue.StartsWith("'") And pValue.EndsWith("'")) Then
                Return pValue.Substring(1, pValue.Length - 2)
            End If
        End If
        Return pValue
    End Function

    ''' <summary>
    ''' A file name without a full path is taken from the Windows folder, as GetPrivateProfileString
    ''' does. Returns "" when there is no Windows folder.
    ''' </summary>
    Private Shared Function getFullPath(ByVal pFileName As String) As String
        If pFileName = "" Then
            Return ""
        End If
        If Path.IsPathRooted(pFileName) Then
            Return pFileName
        End If
        Dim sWinDir As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        If sWinDir = "" Then
            sWinDir = NVL(Environment.GetEnvironmentVariable("windir"), "")
        End If
        If sWinDir = "" Then
            sWinDir = NVL(Environment.GetEnvironmentVariable("SystemRoot"), "")
        End If
        If sWinDir = "" Then
            Return ""
        End If
        Return Path.Combine(sWinDir, pFileName)
    End Function

End Class
