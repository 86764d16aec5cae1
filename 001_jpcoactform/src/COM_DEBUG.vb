''' <summary>
''' Appends lines stamped with the current time to a .log file named after the running assembly, in
''' a Log folder beside the bin folder that holds it; PutLog returns without writing while
''' P_Debag_MODE is 0.
''' </summary>
Public Class COM_DEBUG


    Private Shared P_Debag_MODE = 0

    Public Shared APP_EXEPATH As String = Replace(System.Reflection.Assembly.GetExecutingAssembly.Location, "/", "\")
    ''' <summary>
    ''' Assumes the assembly path contains \bin\; without it InStr returns 0 and this cut fails.
    ''' </summary>
    Public Shared APP_LOGPATH As String = Left(APP_EXEPATH, InStr(1, APP_EXEPATH, "\bin\") - 1) & "\Log"
    Public Shared APP_EXENAME As String = Mid(APP_EXEPATH, InStr(1, APP_EXEPATH, "\bin\") + Len("\bin\"))
    Public Shared Sub PutLog(ByVal pTxt As String)
        If P_Debag_MODE = 0 Then
            Exit Sub
        End If

        Dim objFso As Scripting.FileSystemObject = New Scripting.FileSystemObject

        Dim objData As Scripting.TextStream = objFso.OpenTextFile(APP_LOGPATH & "\" & objFso.GetBaseName(APP_EXEPATH) & ".log", Scripting.IOMode.ForAppending, True)
        objData.WriteLine(Format(Now, "yyyy/MM/dd HH:mm:ss") & ":" & pTxt)

        objData.Close()

    End Sub

End Class
