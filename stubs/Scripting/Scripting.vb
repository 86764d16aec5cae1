' Stand-in for the Microsoft Scripting Runtime (scrrun.dll, "Scripting"), which has no COM here.
' Only the members that COM_DB, both COM_DEBUG and ComCsv call; the files are really written through System.IO.
Imports System.IO
Imports System.Text

Namespace Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Enum Tristate
        TristateUseDefault = -2
        TristateMixed = -2
        TristateTrue = -1
        TristateFalse = 0
    End Enum

    Public Class FileSystemObject

        ' Opens a text file; with create the file is made when it does not exist.
        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading, Optional ByVal Create As Boolean = False, Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            Dim enc As Encoding = If(Format = Tristate.TristateTrue, Encoding.Unicode, Encoding.Default)
            If Not File.Exists(FileName) AndAlso Not Create AndAlso IOMode <> IOMode.ForReading Then
                Throw New FileNotFoundException("File not found", FileName)
            End If
            Select Case IOMode
                Case IOMode.ForReading
                    Return New TextStream(New StreamReader(FileName, enc))
                Case IOMode.ForWriting
                    Return New TextStream(New StreamWriter(FileName, False, enc))
                Case Else
                    Return New TextStream(New StreamWriter(FileName, True, enc))
            End Select
        End Function

        ' Deletes a file; with force a read-only file is deleted too.
        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            If Not File.Exists(FileSpec) Then
                Throw New FileNotFoundException("File not found", FileSpec)
            End If
            If (File.GetAttributes(FileSpec) And FileAttributes.ReadOnly) <> 0 Then
                If Not Force Then Throw New IOException("Permission denied: " & FileSpec)
                File.SetAttributes(FileSpec, FileAttributes.Normal)
            End If
            File.Delete(FileSpec)
        End Sub
    End Class

    Public Class TextStream
        Private ReadOnly _reader As TextReader
        Private ReadOnly _writer As TextWriter

        Friend Sub New(ByVal reader As TextReader)
            _reader = reader
        End Sub

        Friend Sub New(ByVal writer As TextWriter)
            _writer = writer
        End Sub

        ' Writes the text and a CR LF line end, as the Scripting Runtime does.
        Public Sub WriteLine(Optional ByVal Text As String = "")
            _writer.Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            If _writer IsNot Nothing Then _writer.Close()
            If _reader IsNot Nothing Then _reader.Close()
        End Sub
    End Class
End Namespace
