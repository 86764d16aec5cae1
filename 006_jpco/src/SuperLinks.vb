' Reads the program's command-line arguments to detect a batch mode selected by the third
' argument, and to fetch the CSV, target and template file paths from the arguments after it.
' setCommandPara must fill paraIn before any mode check; setModeClear empties it, after which
' every check returns False and every path getter returns "". setSellatraModeNewTargetFileName
' reads DbLan.ini and DBN.ini from the CSV's folder, may look up a permission level to pick a
' login, then inserts six room numbers and a file name into TA_SLちらし. chkCanbusType maps file
' extensions to numeric type codes.
Imports canbus
Imports com.drawing
Imports jp.co.normevan.drawing
Imports jp.co.garnotec.superlinks
Imports jp.co.act.common


Partial Public Class SuperLinks
    Inherits comMDIForm
    Dim p1 As PointF
    Dim p2 As PointF
    Dim p3 As PointF
    Dim p4 As PointF
    Dim r1 As Single
    Dim r2 As Single
    Dim r3 As Single
    Dim r4 As Single
    Dim sVer As Short
    Dim iCount As Integer
    Dim p_DrawPartsDB As String
    Private Rc(0) As System.Drawing.Region

    Dim bTextOver As Boolean
    ''' <summary>
    ''' GetCommandLineArgs puts the executable path at index 0, so the mode code sits at index 2 and
    ''' the file paths at indexes 3 to 5.
    ''' </summary>
    Public Overridable Sub setCommandPara()
        paraIn = Environment.GetCommandLineArgs()
    End Sub
    Public Function chkSellatraMode() As Boolean


        If IsNothing(paraIn) Then

            Return False

        End If
        ' The length check keeps index 2 in range; a command line such as "app.exe x 3" returns
        ' True.
        If paraIn.Length > 2 Then
            Select Case paraIn(2)

                Case "1", "2", "3", "4", "5"

                    Return True
            End Select

        End If
        Return False

    End Function


    ''' <summary>
    ''' Only mode "1" counts here, while chkSellatraMode accepts "1" through "5".
    ''' </summary>
    Public Function chkSellatraModeNew() As Boolean


        If IsNothing(paraIn) Then

            Return False

        End If
        If paraIn.Length > 2 Then
            Select Case paraIn(2)

                Case "1"

                    Return True
            End Select

        End If
        Return False

    End Function


    Public Function chkSellatraModeUpdate() As Boolean


        If IsNothing(paraIn) Then

            Return False

        End If
        If paraIn.Length > 2 Then
            Select Case paraIn(2)

                Case "2"

                    Return True
            End Select

        End If
        Return False

    End Function

    ''' <summary>
    ''' Overwrites the mode code with "2", so afterwards chkSellatraModeUpdate returns True and
    ''' chkSellatraModeNew returns False; with fewer than three arguments nothing changes.
    ''' </summary>
    Public Sub setSellatraModeUpdate()

        If IsNothing(paraIn) Then

            Exit Sub

        End If
        If paraIn.Length > 2 Then
            paraIn(2) = "2"
        End If

    End Sub

    ''' <summary>
    ''' Each path getter returns "" when its argument is absent: index 3 is the CSV, 4 the target
    ''' and 5 the template.
    ''' </summary>
    Public Function getSellatraModeCsvFileName() As String

        If IsNothing(paraIn) Then

            Return ""

        End If
        If paraIn.Length > 3 Then
            Return paraIn(3)
        End If

        Return ""

    End Function

    Public Function getSellatraModeTargetFileName() As String

        If IsNothing(paraIn) Then

            Return ""

        End If
        If paraIn.Length > 4 Then
            Return paraIn(4)
        End If

        Return ""

    End Function

    Public Function getSellatraModeTemplateFileName() As String

        If IsNothing(paraIn) Then

            Return ""

        End If
        If paraIn.Length > 5 Then
            Return paraIn(5)
        End If

        Return ""

    End Function

    Public Function getSellatraModeNewTargetFileName(ByVal pFname As String) As String


        If pFname.Length < 5 Then

            Return pFname

        End If

        Dim iC As Integer = pFname.Length - 4

        Dim iL As Integer = pFname.LastIndexOf("@")
        If iL > 0 Then
            iC = iL
        End If

        Dim strName As String = Mid(pFname, 1, iC) & "@" & Format(Now, "HHmmss") & ".zmn"
        If strName.Length > 255 Then
            strName = pFname
        End If
        Return strName

    End Function


    ''' <summary>
    ''' An empty DBName skips all database work and still reports True.
    ''' </summary>
    Public Function setSellatraModeNewTargetFileName(ByVal pId As String, _
                                                  ByVal pFname As String) As Boolean

        If DBName.Length <= 0 Then

            Return True

        End If

        Dim strConnString As String

        Dim tLstBukken As String

        strConnString = ""
        tLstBukken = ""

        Dim strPass As String = "DEFAULT_DB_PASSWORD"
        Dim strUser As String = ""

        Dim myTL As System.Diagnostics.DefaultTraceListener = Trace.Listeners("Default")
        myTL.LogFileName = "skills.log"


        Dim strFullName As String = getSellatraModeCsvFileName()
        ' The CSV path is expected to contain "sl_csv"; the text before its last occurrence is the
        ' folder that holds DbLan.ini and DBN.ini.
        Dim iPos As Integer = strFullName.LastIndexOf("sl_csv")
        Dim strSellatraPath As String = strFullName.Substring(0, iPos)
        Dim strDbName As String = getSellatraDbName(strSellatraPath)

        Dim iCount As Integer = 0

        Dim strInitFile As String = strSellatraPath & "DbLan.ini"
        Dim iFileHandle As Integer = FreeFile()
        Try
            FileOpen(iFileHandle, strInitFile, OpenMode.Input, OpenAccess.Read)
            Do While Not EOF(iFileHandle)
                Dim tReadLine As String = LineInput(iFileHandle)
                Select Case iCount
                    Case 0

                        strConnString = tReadLine

                    Case 1

                        tLstBukken = tReadLine

                    Case 3

                        strPass = getUncryptedData(tReadLine)

                End Select

                iCount += 1

            Loop
        Finally
            FileClose(iFileHandle)

        End Try

        ' The prefix forms both the read-only lookup login and the level-based logins.
        If DANGOMODE = "ICAN" Then
            strUser = "ic"
        Else

            strUser = "cm"

        End If


        ' Any login other than "sa" is treated as a staff ID. Its 権限id sets both the login, e.g.
        ' prefix "cm" and level "1" give "cminusrlv1", and the password; levels other than 0, 1
        ' and 2 share the last password. If no row is found, the login and password from the ini
        ' stay as they are.
        If Not tLstBukken = "sa" Then


            dbConnSring = "Server=" & strConnString
            dbConnSring &= ";Database=" & strDbName
            dbConnSring &= ";Uid=" & strUser & "inusrro"
            dbConnSring &= ";Pwd=READONLY_DB_PASSWORD"
            dbConnSring &= ";"

            Using dbConn2 As New SqlClient.SqlConnection(dbConnSring)
            dbConn2.Open()

            Using dbConnCmd2 As SqlClient.SqlCommand = dbConn2.CreateCommand()
            dbConnCmd2.CommandText = "select 権限id from TA_担当者情報 WHERE 担当者ＩＤ=@tantoId"
            dbConnCmd2.Parameters.AddWithValue("@tantoId", tLstBukken)

            Using dbConnReader2 As SqlClient.SqlDataReader = dbConnCmd2.ExecuteReader()


            Dim tKengen As String
            If dbConnReader2.Read Then

                tKengen = dbConnReader2.GetValue(0)

                tLstBukken = strUser & "inusrlv" & tKengen

                Select Case tKengen

                    Case "0"
                        strPass = "LEVEL0_DB_PASSWORD"
                    Case "1"
                        strPass = "LEVEL1_DB_PASSWORD"
                    Case "2"
                        strPass = "LEVEL2_DB_PASSWORD"

                    Case Else
                        strPass = "LEVEL3_DB_PASSWORD"

                End Select

            End If

            dbConnReader2.Close()
            dbConnCmd2.Dispose()
            dbConn2.Close()
            dbConn2.Dispose()
            End Using
            End Using
            End Using
        End If


        '見積書のデータベースに接続
        dbConnSring = "Server=" & strConnString
        ' The final connection uses either "sa" with the ini password or the level login chosen
        ' above.
        dbConnSring &= ";Database=" & strDbName
        dbConnSring &= ";Uid=" & tLstBukken
        dbConnSring &= ";Pwd=" & strPass
        dbConnSring &= ";"
        Using SLdbConn As New SqlClient.SqlConnection(dbConnSring)
        SLdbConn.Open()
        Dim SLdbComm As SqlClient.SqlCommand

        SLdbComm = SLdbConn.CreateCommand()
        Using SLdbComm
        SLdbComm.CommandText = "insert into TA_SLちらし " & _
            "(部屋管理No1,部屋管理No2,部屋管理No3,部屋管理No4,部屋管理No5,部屋管理No6,ファイル名,作成日) VALUES "

        Dim Rcount, rowCount As Integer
        Dim tRoomNo As String
        Dim tSeparate As String

        ' Exactly six placeholders, @room0 to @room5, are always added. A row beyond the array, a
        ' Nothing row, or a row with fewer than 58 items contributes "0". With two usable rows,
        ' @room2 to @room5 are "0"; rows after the sixth are never read.
        tSeparate = "("
        tRoomNo = "0"
        Rcount = tCsvBukkenDt.Length
        rowCount = 0


        Do

            If rowCount < Rcount Then

                If Not IsNothing(tCsvBukkenDt(rowCount)) Then


                    If tCsvBukkenDt(rowCount).Count >= 58 Then

                        tRoomNo = COM_FUNC.NVL(tCsvBukkenDt(rowCount).Item("部屋管理No"), "0")

                    End If

                End If

            End If

            SLdbComm.CommandText &= tSeparate & "@room" & rowCount
            SLdbComm.Parameters.AddWithValue("@room" & rowCount, tRoomNo)

            ' After the first value the separator becomes a comma, giving "VALUES
            ' (@room0,@room1,...".
            tSeparate = ","
            ' The reset stops a skipped row from reusing the previous row's room number.
            tRoomNo = "0"

            rowCount += 1
            If rowCount >= 6 Then
                Exit Do
            End If

        Loop

        SLdbComm.CommandText &= ",@fileName,@createdAt)"
        SLdbComm.Parameters.AddWithValue("@fileName", pFname)
        ' The creation date is sent as text in the current culture's format.
        SLdbComm.Parameters.AddWithValue("@createdAt", CStr(Now))


        Dim j As Integer = SLdbComm.ExecuteNonQuery()


        SLdbComm.Dispose()

        SLdbConn.Close()
        SLdbConn.Dispose()
        End Using
        End Using


        Return True

    End Function

    ''' <summary>
    ''' Returns the first line of DBN.ini, or "" if the file is empty; later lines are read but
    ''' ignored.
    ''' </summary>
    Private Function getSellatraDbName(ByVal pSellatraPath As String) As String

        Dim strDbNameFile As String = pSellatraPath & "DBN.ini"

        Dim strText As String = ""

        Dim iFileHandle As Integer = FreeFile()

        Dim iCount As Integer

        iCount = 0
        Try
            FileOpen(iFileHandle, strDbNameFile, OpenMode.Input, OpenAccess.Read)

            Do While Not EOF(iFileHandle)

                Dim tReadLine As String = LineInput(iFileHandle)

                Select Case iCount

                    Case 0

                        strText = tReadLine

                End Select


                iCount += 1

            Loop

            getSellatraDbName = strText
        Finally

            FileClose(iFileHandle)

        End Try

        Return getSellatraDbName

    End Function
    'ダンゴモード処理仮対応

    Public Function getSellatraModeBukkenCount() As Integer
        ' Reports one less than the array length, so an array of 4 entries gives 3.
        Return tCsvBukkenDt.Length - 1
    End Function

    Public Sub setModeClear()
        paraIn = Nothing
    End Sub

    ''' <summary>
    ''' With no declared return type, the result of getChildObject comes back as Object.
    ''' </summary>
    Public Function chkOpenCanbus()

        Return getChildObject(getChildId)

    End Function

    ''' <summary>
    ''' The extension is the text after the last dot, matched case-sensitively, so "ZMN" gives -1.
    ''' "zmn" and "tpl" both map to 1. A name without a dot is matched as a whole, so "zmn" alone
    ''' also gives 1.
    ''' </summary>
    Public Function chkCanbusType(ByVal pFileName As String) As Short

        Dim iP As Integer = pFileName.LastIndexOf(".")

        Dim fExt As String = pFileName.Substring(iP + 1)

        Select Case fExt

            Case "zmn"
                Return 1

            Case "rom"
                Return 2

            Case "map"
                Return 3
            Case "tpl"
                Return 1

            Case "prt"
                Return 4

            Case Else
                Return -1

        End Select

    End Function

    ''' <summary>
    ''' Calls the four-argument overload with empty strings for the three extra values.
    ''' </summary>
    Public Sub setDbdata(ByVal pObj As Object)

        setDbdata(pObj, "", "", "")

    End Sub

End Class
