' Stand-in for the Microsoft Scripting Runtime (scrrun.dll, "Scripting"), which has no COM here.
' Only the members that COM_DB, both COM_DEBUG and ComCsv call (OpenTextFile for appending with create,
' GetBaseName, DeleteFile, WriteLine, Close); the files are really written through System.IO.
Imports System.IO
Imports System.Text

Namespace Scripting

    Public Enum IOMode
        ForAppending = 8
    End Enum

    Public Enum Tristate
        TristateFalse = 0
    End Enum

    Public Class FileSystemObject

        ' Opens a text file for appending; with create the file is made when it does not exist.
        Public Function OpenTextFile(ByVal FileName As String, ByVal IOMode As IOMode, ByVal Create As Boolean, Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            Return New TextStream(New StreamWriter(FileName, True, Encoding.Default))
        End Function

        ' The last name of the path, with either separator, less its extension.
        Public Function GetBaseName(ByVal Path As String) As String
            Return System.IO.Path.GetFileNameWithoutExtension(Path.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
        End Function

        ' Deletes a file; without force a read-only file is not deleted.
        Public Sub DeleteFile(ByVal FileSpec As String, ByVal Force As Boolean)
            If Not File.Exists(FileSpec) Then
                Throw New FileNotFoundException("File not found", FileSpec)
            End If
            If (File.GetAttributes(FileSpec) And FileAttributes.ReadOnly) <> 0 Then
                Throw New IOException("Permission denied: " & FileSpec)
            End If
            File.Delete(FileSpec)
        End Sub
    End Class

    Public Class TextStream
        Private ReadOnly _writer As TextWriter

        Friend Sub New(ByVal writer As TextWriter)
            _writer = writer
        End Sub

        ' Writes the text and a CR LF line end, as the Scripting Runtime does.
        Public Sub WriteLine(ByVal Text As String)
            _writer.Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            _writer.Close()
        End Sub
    End Class
End Namespace
