' Edits one row of T_沿線マスタ, which holds a line name and up to ten prefecture IDs, and on delete
' also removes its T_駅マスタ rows. The caller passes in parallel prefecture code and name arrays,
' plus the current line ID and name. Load fills ten prefecture combo boxes, each with a blank
' first entry, so combo index k stands for _KenCD(k - 1). Add, update and delete each validate,
' ask for confirmation, build one parameterised ODBC statement, disconnect, then close the form.
Option Strict Off
Option Explicit On 
Imports jp.co.act.form
Imports System.Data.Odbc
Imports jp.co.act.common
Public Class frmMentLine

    ''' <summary>
    ''' Shared reader reused by the add and load handlers; each closes it in its own Finally block
    ''' before the connection is dropped.
    ''' </summary>
    Dim RS As OdbcDataReader

    Dim dlgTitle As String = "沿線メンテナンス"


    Private _LCD As String
    Private _CD As String
    Private _NM As String

    Private _KenCD() As String
    Private _KenNM() As String

    ''' <summary>
    ''' Only slots 0 to 9 are filled by the constructor, and every loop in the form touches only
    ''' those ten.
    ''' </summary>
    Private combtbl(20) As ComboBox


    Public Sub New()
        MyBase.New()

        '   この呼び出しは、Windows フォーム デザイナで必要です。。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' pKenCd and pKenNm must be the same length and in the same order, because a name's combo
    ''' position minus one is used as its index into the code array. Only this constructor fills
    ''' combtbl, which the load handler needs.
    ''' </summary>
    Public Sub New(ByVal pKenCd() As String, ByVal pKenNm() As String, ByVal pCd As String, ByVal pNm As String)
        MyBase.New()

        '   この呼び出しは、Windows フォーム デザイナで必要です。。
        InitializeComponent()
        _KenCD = pKenCd
        _KenNM = pKenNm
        _CD = pCd
        _NM = pNm
        combtbl(0) = combKen1
        combtbl(1) = combKen2
        combtbl(2) = combKen3
        combtbl(3) = combKen4
        combtbl(4) = combKen5
        combtbl(5) = combKen6
        combtbl(6) = combKen7
        combtbl(7) = combKen8
        combtbl(8) = combKen9
        combtbl(9) = combKen10

    End Sub

#Region "戻る"
    '*****************************************************************************************
    '　機能　 メニューへ戻る
    '　引数　　 なし
    '　戻値    なし
    '   備考   
    '*****************************************************************************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
#End Region

#Region "追加"
    '*****************************************************************************************
    '　機能　 追加
    '　引数　　 なし
    '　戻値    なし
    '   備考   
    '*****************************************************************************************
    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click

        If txtLine.Text.Length <= 0 Then
            MsgBox("沿線名を入力してください", MsgBoxStyle.Exclamation, dlgTitle)
            txtLine.Focus()
            Exit Sub
        End If


        Dim idx As Integer

        ' The loop stops at the first combo with a real choice. If every combo is blank (0) or
        ' unselected (-1), the For ends with idx = 10, which the next check catches.
        For idx = 0 To 9
            If combtbl(idx).SelectedIndex > 0 Then
                Exit For
            End If
        Next

        If idx > 9 Then
            MsgBox("都道府県を１つ以上指定してください", MsgBoxStyle.Exclamation, dlgTitle)
            combtbl(0).Focus()
            Exit Sub
        End If


        If MsgBox("沿線を追加してよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim db As New jp.co.act.common.COM_DB(dbConnSring)

        Try
            '沿線マックスを求める
            Dim newID As String = "0001"
            Dim sql As String
            Dim cmd As OdbcCommand

            sql = "SELECT MAX(沿線ＩＤ) As MAXID FROM T_沿線マスタ"
            cmd = New OdbcCommand(sql, db.CONN)
            RS = cmd.ExecuteReader
            Try
                If RS.Read() Then
                    newID = Format(CLng(RS("MAXID")) + 1, "0000")
                End If
            Catch ex As Exception

            Finally
                RS.Close()
                cmd.Dispose()
            End Try


            '沿線を追加
            Dim prms As New List(Of String)
            ' Values go in the same order as the ? marks: ID, name, then each chosen prefecture
            ' code in slot order.
            prms.Add(newID)
            prms.Add(txtLine.Text)

            sql = "INSERT INTO  T_沿線マスタ ( 沿線ＩＤ, 沿線名, 都道府県ＩＤ１, 都道府県ＩＤ２, 都道府県ＩＤ３, 都道府県ＩＤ４, 都道府県ＩＤ５, 都道府県ＩＤ６, 都道府県ＩＤ７, 都道府県ＩＤ８, 都道府県ＩＤ９, 都道府県ＩＤ１０) VALUES (?, ?"

            For idx = 0 To 9

                ' A blank or unselected slot becomes a literal NULL with no parameter added, so
                ' the parameter count always matches the ? count. With slots 1 and 3 chosen, the
                ' tail reads ",?,NULL,?,NULL,...".
                If combtbl(idx).SelectedIndex <= 0 Then
                    sql = sql + ",NULL"
                Else
                    sql = sql + ",?"
                    ' The minus one skips the blank item that the load handler put at index 0.
                    prms.Add(_KenCD(combtbl(idx).SelectedIndex - 1))
                End If

            Next
            sql = sql + ")"

            cmd = New OdbcCommand(sql, db.CONN)
            For Each prm As String In prms
                cmd.Parameters.AddWithValue("?", prm)
            Next
            cmd.ExecuteNonQuery()
            cmd.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)

        Finally
            db.DisConnect()
        End Try

        ' Reached after an error message as well, so the form closes whether or not the insert
        ' succeeded.
        Me.Close()

    End Sub
#End Region

#Region "更新"
    '*****************************************************************************************
    '　機能　 沿線レコードを更新する
    '　引数　　 なし
    '　戻値    なし
    '   備考   
    '*****************************************************************************************
    Private Sub butUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpd.Click
        If txtLine.Text.Length <= 0 Then
            MsgBox("沿線名を入力してください", MsgBoxStyle.Exclamation, dlgTitle)
            Exit Sub
        End If

        Dim idx As Integer

        For idx = 0 To 9
            If combtbl(idx).SelectedIndex > 0 Then
                Exit For
            End If
        Next

        If idx > 9 Then
            MsgBox("都道府県を１つ以上指定してください", MsgBoxStyle.Exclamation, dlgTitle)
            Exit Sub
        End If


        If MsgBox("沿線情報を変更してよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim db As New jp.co.act.common.COM_DB(dbConnSring)

        Dim prms As New List(Of String)
        ' The name is the first parameter; prefecture codes follow, and the line ID comes last,
        ' matching the WHERE clause.
        Dim SQL As String = "UPDATE T_沿線マスタ SET 沿線名 =?"
        prms.Add(txtLine.Text)


        For idx = 0 To 9

            ' Converting to wide form gives full-width digits that match the column names: idx 0
            ' gives 都道府県ＩＤ１, and idx 9 gives 都道府県ＩＤ１０.
            SQL = SQL + ", 都道府県ＩＤ" + StrConv(idx + 1, vbWide)
            If combtbl(idx).SelectedIndex <= 0 Then
                SQL += "=NULL"
            Else

                SQL = SQL + "=?"
                prms.Add(_KenCD(combtbl(idx).SelectedIndex - 1))
            End If
        Next

        SQL = SQL + " WHERE 沿線ＩＤ =?"
        prms.Add(_CD)

        Try
            Dim cmd As New OdbcCommand(SQL, db.CONN)
            For Each prm As String In prms
                cmd.Parameters.AddWithValue("?", prm)
            Next
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)

        Finally
            db.DisConnect()
        End Try

        ' Closes even if the update failed and its message was shown.
        Me.Close()
    End Sub
#End Region

#Region "削除"
    '*****************************************************************************************
    '　機能　 沿線レコードを削除する
    '　引数　　 なし
    '　戻値    なし
    '   備考   
    '*****************************************************************************************
    Private Sub butDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDel.Click

        If MsgBox("沿線名を削除してよろしいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, dlgTitle) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim db As New jp.co.act.common.COM_DB(dbConnSring)

        ' The line row is deleted first, then stations with the same ID. If the first statement
        ' throws, the station delete does not run.
        Dim SQL As String = "DELETE FROM T_沿線マスタ WHERE 沿線ＩＤ =?"
        Try
            Dim cmd As New OdbcCommand(SQL, db.CONN)
            cmd.Parameters.AddWithValue("?", _CD)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            SQL = "DELETE FROM T_駅マスタ WHERE 沿線ＩＤ =?"
            cmd = New OdbcCommand(SQL, db.CONN)
            cmd.Parameters.AddWithValue("?", _CD)
            cmd.ExecuteNonQuery()
            cmd.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)
        Finally
            db.DisConnect()
        End Try

        Me.Close()
    End Sub
#End Region

#Region "Loadイベント"
    '*****************************************************************************************
    '　機能　 Loadイベント
    '　引数　　 なし
    '　戻値    なし
    '   備考   
    '*****************************************************************************************
    Private Sub frmMentLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim idx As Integer
        For idx = 0 To 9
            ' The blank entry at index 0 lets the user clear a slot, and it shifts every
            ' prefecture name up by one position.
            combtbl(idx).Items.Add("")
            combtbl(idx).Items.AddRange(_KenNM)
            combtbl(idx).SelectedIndex = -1

        Next

        ' The name shown comes from the constructor argument, not from the row read below.
        txtLine.Text = _NM

        Dim db As New jp.co.act.common.COM_DB(dbConnSring)

        Try 'データの取得
            Dim sql As String

            sql = "SELECT * FROM T_沿線マスタ WHERE 沿線ＩＤ =?"

            Dim cmd As New OdbcCommand(sql, db.CONN)
            cmd.Parameters.AddWithValue("?", _CD)
            RS = cmd.ExecuteReader

            Try
                If RS.Read() Then
                    Dim pCD As String
                    For idx = 0 To 9
                        ' The column is built the same way as in the update handler, so slot idx
                        ' reads the ID stored at position idx + 1.
                        pCD = NVL(RS("都道府県ＩＤ" + StrConv(idx + 1, vbWide)), "")

                        ' Linear search of the code array. A match at j selects combo entry j + 1.
                        ' A code found nowhere leaves that combo at -1, which the add and update
                        ' handlers treat as blank.
                        For j As Integer = 0 To UBound(_KenCD)
                            If _KenCD(j) = pCD Then
                                combtbl(idx).SelectedIndex = j + 1
                                Exit For
                            End If
                        Next

                    Next


                End If

            Finally
                RS.Close()
                cmd.Dispose()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, dlgTitle)

        Finally
            db.DisConnect()
        End Try

    End Sub
#End Region

End Class
