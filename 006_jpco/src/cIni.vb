Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Reads a value by section and key from an old-style ini file, as GetPrivateProfileString does,
''' with no Windows DLL. chkLicense reads the licence of the previous version from "sysrq201ab.ini"
''' in the Windows folder; where there is none (Mono on Linux) every value is the default.
''' </summary>
Public Class cIni

    Private _FileName As String = ""

    Public Sub New(ByVal pFileName As String)
        Dim sWinDir As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        If sWinDir <> "" Then
            _FileName = Path.Combine(sWinDir, pFileName)
        End If
    End Sub

    ''' <summary>
    ''' Returns the value of pKey in [pSection], trimmed, with section and key names compared
    ''' without regard to case. When the file, the section or the key is missing, pDefault is returned.
    ''' </summary>
    Public Function GetIniString(ByVal pSection As String, ByVal pKey As String, ByVal pDefault As String) As String
        Dim sLine As String
        Dim inSection As Boolean = False
        Dim i As Integer

        If Not File.Exists(_FileName) Then
            Return pDefault
        End If

        For Each sLine In File.ReadAllLines(_FileName)
            sLine = Trim(sLine)
            If Left(sLine, 1) = "[" Then
                inSection = (StrComp(sLine, "[" & pSection & "]", CompareMethod.Text) = 0)
            ElseIf inSection Then
                i = InStr(sLine, "=")
                If i > 0 AndAlso StrComp(Trim(Left(sLine, i - 1)), pKey, CompareMethod.Text) = 0 Then
                    Return Trim(Mid(sLine, i + 1))
                End If
            End If
        Next

        Return pDefault
    End Function

End Class
