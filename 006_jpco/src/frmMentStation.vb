' Maintains one station row of a line in the station master table from a Windows form: adding a
' station, renaming it, or deleting it. The four-argument constructor stores the line ID, line
' name, station ID and station name, which the Load handler displays and the button handlers use
' as keys. The add, update and delete handlers each ask for confirmation, open a connection
' through COM_DB, run one parameterized statement, show any exception text, disconnect in Finally
' and then close the form.
Imports System.Data.Odbc
Imports jp.co.act.common

Public Class frmMentStation

    Private RS As OdbcDataReader

    Private dlgTitle As String = "最寄駅メンテナンス"
    Private _LCD As String
    Private _LNM As String
    Private _CD As String
    Private _NM As String


    Public Sub New()
        MyBase.New()

        '///////////////////////////////////////////////////////////
        'フォーム デザイナーで必要です。
        InitializeComponent()

        '///////////////////////////////////////////////////////////
    End Sub

    ''' <summary>
    ''' Callers pass the line and station to edit; the parameterless constructor leaves all four
    ''' fields Nothing, so the label shows only its prefix and the key parameters become empty
    ''' strings.
    ''' </summary>
    Public Sub New(ByVal pLineCd As String, ByVal pLineNm As String, ByVal pCd As String, ByVal pNm As String)
        MyBase.New()

        '///////////////////////////////////////////////////////////
        'フォーム デザイナーで必要です。
        InitializeComponent()

        '///////////////////////////////////////////////////////////
        _LCD = pLineCd
        _LNM = pLineNm
        _CD = pCd
        _NM = pNm
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click
        Dim myDB As COM_DB
        Dim strSQL As String
        Dim strNO As String

        ' An empty station name stops the handler before any confirmation or connection, and focus
        ' returns to the text box.
        If txtStation.Text.Length <= 0 Then
            MsgBox("駅名を入力してください", MsgBoxStyle.Exclamation, dlgTitle)
            txtStation.Focus()
            Exit Sub
        End If

        If MsgBox("最寄駅を追加してよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        myDB = New COM_DB([global].dbConnSring)

        Try
            '現在の連番ＩＤを取得する
            strNO = "001"

            strSQL = "SELECT MAX(駅ＩＤ) As MAXID FROM [T_駅マスタ]  WHERE 沿線ＩＤ = ?"
            Dim DCOM As OdbcCommand = New OdbcCommand(strSQL, myDB.CONN)
            ' Appending an empty string turns a Nothing line ID into an empty string, so the
            ' parameter is never bound as null.
            DCOM.Parameters.AddWithValue("沿線ＩＤ", _LCD & "")

            RS = DCOM.ExecuteReader
            Try
                If RS.Read Then
                    ' The new ID is the highest existing ID plus one, padded to three digits: a
                    ' maximum of "007" gives 7 + 1 = 8, formatted as "008". When the line has no
                    ' stations, the conversion of the null MAX fails and the empty Catch keeps the
                    ' default "001".
                    strNO = CStr(Format(CLng(RS.Item("MAXID")) + 1, "000"))
                End If
            Catch ex As Exception
            Finally
                ' The reader is closed here, before the INSERT runs on the same connection.
                RS.Close()
                DCOM.Dispose()
            End Try

            strSQL = "INSERT INTO  T_駅マスタ ( 沿線ＩＤ, 駅ＩＤ, 駅名 ) VALUES ( ?, ?, ? )"
            DCOM = New OdbcCommand(strSQL, myDB.CONN)
            DCOM.Parameters.AddWithValue("沿線ＩＤ", _LCD & "")
            DCOM.Parameters.AddWithValue("駅ＩＤ", strNO)
            DCOM.Parameters.AddWithValue("駅名", txtStation.Text)
            DCOM.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)
        Finally
            myDB.DisConnect()
        End Try

        ' The form closes even when the insert failed, after the error message has been shown.
        Me.Close()
    End Sub

    Private Sub butUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpd.Click
        Dim myDB As COM_DB
        Dim strSQL As String

        If txtStation.Text.Length <= 0 Then
            MsgBox("駅名を入力してください", MsgBoxStyle.Exclamation, dlgTitle)
            txtStation.Focus()
            Exit Sub
        End If

        If MsgBox("駅名称を変更してよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        myDB = New COM_DB([global].dbConnSring)

        ' The row is located by the line ID and station ID from the constructor, and only its name
        ' changes to the text box value.
        strSQL = "UPDATE T_駅マスタ SET 駅名 = ? WHERE 沿線ＩＤ = ? AND 駅ＩＤ = ?"

        Try
            Dim DCOM As OdbcCommand = New OdbcCommand(strSQL, myDB.CONN)
            DCOM.Parameters.AddWithValue("駅名", txtStation.Text)
            DCOM.Parameters.AddWithValue("沿線ＩＤ", _LCD & "")
            DCOM.Parameters.AddWithValue("駅ＩＤ", _CD & "")
            DCOM.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)
        Finally
            myDB.DisConnect()
        End Try

        Me.Close()

    End Sub

    Private Sub butDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDel.Click
        Dim myDB As COM_DB
        Dim strSQL As String

        ' Deletion uses only the constructor keys, so the station name in the text box is not
        ' checked here.
        If MsgBox("最寄駅を削除してよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        myDB = New COM_DB([global].dbConnSring)

        strSQL = "DELETE FROM T_駅マスタ WHERE 沿線ＩＤ = ? AND 駅ＩＤ = ?"
        Try
            Dim DCOM As OdbcCommand = New OdbcCommand(strSQL, myDB.CONN)
            DCOM.Parameters.AddWithValue("沿線ＩＤ", _LCD & "")
            DCOM.Parameters.AddWithValue("駅ＩＤ", _CD & "")
            DCOM.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)
        Finally
            myDB.DisConnect()
        End Try

        Me.Close()

    End Sub

    Private Sub frmMentStation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label and text box are filled from the values stored by the constructor, which must
        ' therefore be set before the form loads.
        lblLine.Text = "沿線：" & _LNM
        txtStation.Text = _NM
    End Sub
End Class
