' Stand-in for two members of the Visual Basic run-time library (Microsoft.VisualBasic.FileSystem) that Mono's copy
' does otherwise than .NET Framework: in Binary mode .NET writes a String (FilePut) and reads a line (LineInput) in the
' system's ANSI code page, Encoding.Default, while Mono writes "?" for every character outside ASCII and reads each byte
' as a character of its own. The drawing files (saveDefFile, getPartsDef) hold Japanese text that way.
' Built into the program (006), where it stands before the library's members of the same names; in any other mode and
' for byte arrays the calls go on to the library unchanged.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports VBFile = Microsoft.VisualBasic.FileSystem

Public Module FileSystemAnsi

    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As String)
        If VBFile.FileAttr(FileNumber) = Microsoft.VisualBasic.OpenMode.Binary Then
            VBFile.FilePut(FileNumber, Encoding.Default.GetBytes(Value))
        Else
            VBFile.FilePut(FileNumber, Value)
        End If
    End Sub

    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Byte())
        VBFile.FilePut(FileNumber, Value)
    End Sub

    ' A line ends at a line feed, with or without a carriage return before it; the end of the file ends the last one.
    Public Function LineInput(ByVal FileNumber As Integer) As String
        If VBFile.FileAttr(FileNumber) <> Microsoft.VisualBasic.OpenMode.Binary Then Return VBFile.LineInput(FileNumber)
        If VBFile.EOF(FileNumber) Then Throw New EndOfStreamException()
        Dim bytes As New List(Of Byte)
        Dim one As Byte
        Do Until VBFile.EOF(FileNumber)
            VBFile.FileGet(FileNumber, one)
            If one = 10 Then Exit Do
            bytes.Add(one)
        Loop
        If bytes.Count > 0 AndAlso bytes(bytes.Count - 1) = 13 Then bytes.RemoveAt(bytes.Count - 1)
        Return Encoding.Default.GetString(bytes.ToArray())
    End Function

End Module
