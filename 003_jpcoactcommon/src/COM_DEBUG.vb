Imports Microsoft.VisualBasic
Public Class COM_DEBUG
    Dim PATH_LOG As String
    Public Sub New(ByRef pPath As String)
        'Set System Reference
        '    Interop.Scripting >> "Microsoft Scripting Runtime"
        PATH_LOG = pPath
    End Sub
    Public Sub PutLog(ByVal pTxt As String)
        Dim FSO As New Scripting.FileSystemObject
        Dim TS As Scripting.TextStream
        ' Each call reopens the file, appends one timestamped line to eltevik.log inside the
        ' folder given to the constructor, and closes it, creating the file if it is missing.
        TS = FSO.OpenTextFile(PATH_LOG & "\eltevik.log", Scripting.IOMode.ForAppending, True)      '書込を追加
        TS.WriteLine(Format$(Now(), "yyyy/MM/dd HH:mm:ss") & ":" & pTxt)                        'ログファイルへの情報追記
        TS.Close()                                  '後処理
    End Sub
End Class
