' Lets the user pick an address from an ODBC address master table through three linked list boxes:
' prefecture, locality name 1, then locality name 2. The list can be narrowed by postal-code parts
' placed in p_Post1/p_Post2 before the form loads. Load builds a WHERE fragment and a parameter
' list once, and every query reuses them. Selecting in lstAdr1 reloads lstAdr2 and selects its
' first entry, which reloads lstAdr3. OK writes the chosen row's codes and names back into the
' public fields, while Cancel blanks them. Each load opens its own COM_DB connection and
' disconnects it.
Option Explicit On 


Imports System.Data.Odbc
Imports jp.co.act.common

Namespace act.form
Public Class frmAddress
    Inherits jp.co.act.form.ComDataAdd

    ''' <summary>
    ''' These fields are postal-code filters on input; OK overwrites them with the selected row's
    ''' values, and Cancel sets them to empty strings.
    ''' </summary>
    Public p_Post1 As String
    Public p_Post2 As String
    Public p_Adr1 As String
    Public p_Adr2 As String
    Public p_Adr3 As String

    ''' <summary>
    ''' Parallel arrays whose index matches lstAdr1's item index; SetAdr2 and SetAdr3 read the
    ''' prefecture code from p_Adr1CD.
    ''' </summary>
    Private p_Adr1CD() As String
    Private p_Adr1NM() As String
    ''' <summary>
    ''' Filled by SetAdr3 in step with lstAdr3's items, so lstAdr3 index N maps to element N of both
    ''' arrays.
    ''' </summary>
    Private p_Post1CD() As String
    Private p_Post2CD() As String
    ''' <summary>
    ''' Holds ? placeholders only; p_SqlParams supplies their values in the same order. Load appends
    ''' to the list, so Load must run once per instance.
    ''' </summary>
    Private p_SqlWhere As String = ""
    Private p_SqlParams As New List(Of String)
    ''' <summary>
    ''' A reader shared by the three Set functions; each one closes it in its Finally block.
    ''' </summary>
    Private REC1 As OdbcDataReader

    Private Sub frmAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const c_Adr1 As String = "東京都"
        Dim Ret As String
        Dim xDefaultAdr1 As String
        Dim bFind As Boolean
        Dim i As Integer
        Me.BackColor = baseScreenColor
        Dim db As New COM_DB(dbConnSring)
        Cursor = Cursors.WaitCursor
        lstAdr1.Items.Clear()
        lstAdr2.Items.Clear()
        lstAdr3.Items.Clear()
        ' Example: with p_Post1 "123" and p_Post2 "45", the fragment becomes "…郵便番号１ = ? AND
        ' …郵便番号２ = ? " and the params are "123" then "45".
        If p_Post1 <> "" Then
            p_SqlWhere = "T_住所マスタ.郵便番号１ = ? "
            p_SqlParams.Add(p_Post1)
        End If
        If p_Post2 <> "" Then
            If p_SqlWhere <> "" Then p_SqlWhere = p_SqlWhere & "AND "
            p_SqlWhere = p_SqlWhere & "T_住所マスタ.郵便番号２ = ? "
            p_SqlParams.Add(p_Post2)
        End If
        ' Returns "" on success; otherwise it returns the exception message, which is shown here
        ' before the form stops loading.
        Ret = Me.SetAdr1(db.CONN)
        If Ret <> "" Then
            MsgBox(Ret, MsgBoxStyle.Exclamation)
            db.DisConnect()
            Cursor = Cursors.Default
            Exit Sub
        End If
        db.DisConnect()
        ' p_Adr1NM stays Nothing when no prefecture row was read, so the list then stays empty and
        ' OK stays disabled.
        If IsNothing(p_Adr1NM) = False Then
            ' With a postal filter, the default is the first prefecture returned (lowest code);
            ' without one, it is the constant. Setting SelectedIndex fires
            ' lstAdr1_SelectedIndexChanged, which starts the cascading loads.
            If p_Post1 <> "" Then
                xDefaultAdr1 = p_Adr1NM(0)
            Else
                xDefaultAdr1 = c_Adr1
            End If
            bFind = False
            ' After Exit For, i holds the matching index; the loop value is used only when bFind
            ' is True.
            For i = 0 To UBound(p_Adr1NM)
                If p_Adr1NM(i) = xDefaultAdr1 Then
                    bFind = True
                    Exit For
                End If
            Next
            If bFind = True Then
                lstAdr1.SelectedIndex = i
            End If
            butOK.Enabled = True
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' OK needs a locality-name-2 selection, because its index is the key into the postal-code
        ' arrays.
        If lstAdr3.SelectedIndex = -1 Then
            MsgBox("所在地名２を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        p_Post1 = p_Post1CD(lstAdr3.SelectedIndex)
        p_Post2 = p_Post2CD(lstAdr3.SelectedIndex)
        p_Adr1 = lstAdr1.SelectedItem
        p_Adr2 = lstAdr2.SelectedItem
        p_Adr3 = lstAdr3.SelectedItem
        Me.Close()
    End Sub


    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        p_Post1 = ""
        p_Post2 = ""
        p_Adr1 = ""
        p_Adr2 = ""
        p_Adr3 = ""
        Me.Close()
    End Sub

    Private Sub lstAdr1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdr1.SelectedIndexChanged
        Dim Ret As String
        Dim db As New COM_DB(dbConnSring)

        Ret = Me.SetAdr2(db.CONN)
        If Ret <> "" Then
            MsgBox(Ret, MsgBoxStyle.Exclamation)
            db.DisConnect()
            Exit Sub
        End If
        db.DisConnect()
        ' Selecting index 0 fires lstAdr2_SelectedIndexChanged, which loads lstAdr3. SetAdr2
        ' cleared the items, so this selection always counts as a change.
        If lstAdr2.Items.Count > 0 Then
            lstAdr2.SelectedIndex = 0
        Else
            lstAdr2.Items.Clear()
        End If

    End Sub

    Private Sub lstAdr2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdr2.SelectedIndexChanged
        Dim Ret As String
        Dim db As New COM_DB(dbConnSring)

        ' SetAdr3 reads lstAdr2.SelectedItem and the current lstAdr1 prefecture code.
        Ret = Me.SetAdr3(db.CONN)
        If Ret <> "" Then
            MsgBox(Ret, MsgBoxStyle.Exclamation)
            db.DisConnect()
            Exit Sub
        End If
        db.DisConnect()


    End Sub

    Private Sub lstAdr3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdr3.SelectedIndexChanged

    End Sub

    Private Sub AddWhereParams(ByVal cmd As OdbcCommand)
        For Each sValue As String In p_SqlParams
            cmd.Parameters.AddWithValue("@where" & cmd.Parameters.Count, sValue)
        Next
    End Sub

    ''' <summary>
    ''' Reads distinct prefecture code/name pairs, ordered by code. With the LEFT JOIN, a code
    ''' without a prefecture row gets the name "".
    ''' </summary>
    Private Function SetAdr1(ByVal pCONN As Odbc.OdbcConnection) As String
        Dim sqlSTR As String = ""
        Dim wCount As Long
        '住所マスタより県コードと県名を読み込み、変数、リストに設定する
        sqlSTR = "SELECT T_住所マスタ.県コード, T_都道府県マスタ.名称 "
        sqlSTR = sqlSTR & "FROM T_住所マスタ LEFT JOIN T_都道府県マスタ ON T_住所マスタ.県コード = T_都道府県マスタ.都道府県ＩＤ "
        If p_SqlWhere <> "" Then
            sqlSTR = sqlSTR & "WHERE " & p_SqlWhere
        End If
        sqlSTR = sqlSTR & "GROUP BY T_住所マスタ.県コード, T_都道府県マスタ.名称 "
        sqlSTR = sqlSTR & "ORDER BY T_住所マスタ.県コード"
        wCount = 0
        ' Erase resets the arrays to Nothing, so the ReDim Preserve loop starts empty and Load's
        ' IsNothing test detects zero rows.
        Erase p_Adr1CD
        Erase p_Adr1NM
        Try
            Dim cmdR As New OdbcCommand(sqlSTR, pCONN)
            Me.AddWhereParams(cmdR)
            REC1 = cmdR.ExecuteReader
            Try
                lstAdr1.Items.Clear()
                Do While REC1.Read

                    ReDim Preserve p_Adr1CD(wCount)
                    ReDim Preserve p_Adr1NM(wCount)
                    p_Adr1CD(wCount) = ComFunc.NVL(REC1.Item(0), "")
                    p_Adr1NM(wCount) = Trim(ComFunc.NVL(REC1.Item(1), ""))

                    wCount = wCount + 1
                Loop
                If wCount > 0 Then
                    lstAdr1.Items.AddRange(p_Adr1NM)
                End If
                SetAdr1 = ""
            Finally
                REC1.Close()
            End Try

        Catch ex As Exception
            SetAdr1 = ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Lists distinct locality-name-1 values for the selected prefecture. Grouping by postal codes
    ''' can repeat a name, and the loop drops a name equal to the previous row's. No ORDER BY is
    ''' used, so only adjacent repeats are collapsed.
    ''' </summary>
    Private Function SetAdr2(ByVal pCONN As Odbc.OdbcConnection) As String
        Dim Adr2NM() As String
        Dim sqlSTR As String = ""
        Dim sWork As String
        Dim wCount As Long
        Dim sKenCD As String

        wCount = 0
        sWork = ""
        sqlSTR = "SELECT 所在地名１,  郵便番号１, 郵便番号２ "
        sqlSTR = sqlSTR & "FROM T_住所マスタ "
        ' Precondition: lstAdr1 has a selection, since this lookup sits outside the Try.
        sKenCD = p_Adr1CD(lstAdr1.SelectedIndex)
        sqlSTR = sqlSTR & "WHERE T_住所マスタ.県コード = ? "
        If p_SqlWhere <> "" Then
            sqlSTR = sqlSTR & "AND " & p_SqlWhere
        End If
        sqlSTR = sqlSTR & "GROUP BY 所在地名１, 県コード, 郵便番号１, 郵便番号２ "
        Try
            Dim cmdR As New OdbcCommand(sqlSTR, pCONN)
            cmdR.Parameters.AddWithValue("@ken", If(sKenCD, ""))
            Me.AddWhereParams(cmdR)
            REC1 = cmdR.ExecuteReader
            Try
                lstAdr2.Items.Clear()
                Do While REC1.Read
                    If sWork <> ComFunc.NVL(REC1.Item(0), "") Then
                        ReDim Preserve Adr2NM(wCount)
                        Adr2NM(wCount) = ComFunc.NVL(REC1.Item(0), "")
                        sWork = ComFunc.NVL(REC1.Item(0), "")
                        wCount = wCount + 1
                    End If
                Loop
                If wCount > 0 Then
                    lstAdr2.Items.AddRange(Adr2NM)
                End If

                SetAdr2 = ""
            Finally
                REC1.Close()
            End Try
        Catch ex As Exception
            SetAdr2 = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Loads every row for the chosen name 1 and prefecture, ordered by postal code, keeping the
    ''' three arrays in step with lstAdr3's items.
    ''' </summary>
    Private Function SetAdr3(ByVal pCONN As Odbc.OdbcConnection) As String
        Dim Adr3NM() As String
        Dim sqlSTR As String
        Dim wCount As Long
        Dim sAdr2 As String

        wCount = 0
        Erase p_Post1CD
        Erase p_Post2CD
        sqlSTR = "SELECT 郵便番号１, 郵便番号２, 所在地名２ "
        sqlSTR = sqlSTR & "FROM T_住所マスタ "
        sAdr2 = CStr(lstAdr2.SelectedItem)
        sqlSTR = sqlSTR & "WHERE 所在地名１ = ? AND T_住所マスタ.県コード = ? "
        If p_SqlWhere <> "" Then
            sqlSTR = sqlSTR & "AND " & p_SqlWhere
        End If
        sqlSTR = sqlSTR & "ORDER BY 郵便番号１, 郵便番号２"
        Try
            Dim cmdR As New OdbcCommand(sqlSTR, pCONN)
            ' The order is name 1, then prefecture code, then the filter values, matching the
            ' placeholders in the SQL text.
            cmdR.Parameters.AddWithValue("@adr2", If(sAdr2, ""))
            cmdR.Parameters.AddWithValue("@ken", If(p_Adr1CD(lstAdr1.SelectedIndex), ""))
            Me.AddWhereParams(cmdR)
            REC1 = cmdR.ExecuteReader
            Try
                lstAdr3.Items.Clear()
                Do While REC1.Read
                    ReDim Preserve p_Post1CD(wCount)
                    ReDim Preserve p_Post2CD(wCount)
                    ReDim Preserve Adr3NM(wCount)
                    p_Post1CD(wCount) = ComFunc.NVL(REC1.Item(0), "")
                    ' Postal code 2 and the name are trimmed, but postal code 1 is stored as read.
                    p_Post2CD(wCount) = Trim(ComFunc.NVL(REC1.Item(1), ""))
                    Adr3NM(wCount) = Trim(ComFunc.NVL(REC1.Item(2), ""))
                    wCount = wCount + 1
                Loop
                If wCount > 0 Then
                    lstAdr3.Items.AddRange(Adr3NM)
                End If
                SetAdr3 = ""
            Finally
                REC1.Close()
            End Try

        Catch ex As Exception
            SetAdr3 = ex.Message
        End Try

    End Function

End Class
End Namespace
