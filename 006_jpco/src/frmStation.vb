' Lets the user choose a prefecture, a line and a nearest station from three cascading lists
' filled from ODBC master tables, and hands the choice back through the public fields p_Ken,
' p_Line and p_SetStation. Selecting a prefecture makes lstKen_SelectedIndexChanged call SetLine.
' That handler then selects the first line, which makes lstLine_SelectedIndexChanged call
' SetStation, so one assignment to lstKen.SelectedIndex refills both lower lists. Each Set
' function keeps its code and name arrays in step with its list's items, so a list index also
' indexes the arrays. The maintenance buttons open editing forms and then rebuild all lists with
' setInitScreen.
Imports jp.co.act.form.ComFunc
Imports jp.co.act.common
Imports jp.co.act.form
Imports System.Data.Odbc


Public Class frmStation
    Inherits ComDataAdd

#Region "メンバー変数"
    ''' <summary>
    ''' The change handlers copy the list selections here; SetLine reads p_KenIndex and SetStation
    ''' reads p_LineIndex, so a handler must store the index before calling them.
    ''' </summary>
    Dim p_KenIndex As Integer       '現在選択中の都道府県のインデックス
    Dim p_LineIndex As Integer      '現在選択中の路線のインデックス
    Dim p_SetStationIndex As Integer  '現在選択中の駅のインデックス

    ''' <summary>
    ''' Each code array runs parallel to its name array and to the list items, so element n of both
    ''' describes list item n; the arrays are erased and rebuilt on every reload.
    ''' </summary>
    Dim p_KenCD() As String         '都道府県ＩＤ
    Dim p_KenNM() As String         '都道府県名称
    Dim p_LineCD() As String        '沿線ＩＤ
    Dim p_LineNM() As String        '沿線名称
    Dim p_SetStationCD() As String  '駅ＩＤ
    Dim p_SetStationNM() As String  '駅名称

    ''' <summary>
    ''' The caller sets these before showing the form to preselect a choice and reads them after it
    ''' closes: p_Ken holds a prefecture code, while p_Line and p_SetStation hold displayed names,
    ''' not codes; Cancel sets all three to empty.
    ''' </summary>
    Public p_Ken As String          '都道府県ＩＤ
    Public p_Line As String         '沿線
    Public p_SetStation As String   '最寄駅

    ''' <summary>
    ''' Shared reader reused by SetKen, SetLine and SetStation; each closes it in a Finally before
    ''' returning.
    ''' </summary>
    Dim REC1 As OdbcDataReader      'レコードセットオブジェクト

#End Region

    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#Region "実行処理"

    Private Sub setInitScreen()

        Dim wIndex As Integer
        Dim wFlg As Boolean
        Dim wRtn As String
        ' A fresh connection per call; both the error exit and the normal end disconnect it.
        Dim DB As New COM_DB(dbConnSring)

        '都道府県コンボボックスの内容を作成
        lstKen.Items.Clear()

        '沿線コンボボックスの内容を作成
        lstLine.Items.Clear()

        '最寄駅コンボボックスの内容を作成
        lstStation.Items.Clear()

        '都道府県コンボボックスの内容を作成
        wRtn = SetKen(DB.CONN)
        If wRtn <> "" Then
            MsgBox(wRtn, MsgBoxStyle.Exclamation)
            DB.DisConnect()
            Exit Sub
        End If

        ' After Exit For, wIndex is the matching position; with no match the loop leaves it one
        ' past the end, so it is used only when wFlg is True.
        wFlg = False
        For wIndex = 0 To UBound(p_KenNM)
            If p_KenNM(wIndex) = "東京都" Then
                wFlg = True
                Exit For
            End If
        Next

        If wFlg = True Then
            ' SetKen cleared the list, so SelectedIndex was -1 and this assignment always raises
            ' lstKen_SelectedIndexChanged, which loads the lines and, through the first line, the
            ' stations before the next statement runs.
            lstKen.SelectedIndex = wIndex   '東京コンボボックスを最初に表示する場合
        End If

        '前の処理で最寄駅が選択されていた時は該当の都道府県コンボボックスを最初に表示する
        If p_Ken <> "" Then
            wFlg = False
            For wIndex = 0 To UBound(p_KenCD)
                If p_KenCD(wIndex) = p_Ken Then
                    wFlg = True
                    Exit For
                End If
            Next
            If wFlg = True Then
                lstKen.SelectedIndex = wIndex   '都道府県コンボボックスを最初に表示する場合

                wFlg = False
                ' p_LineNM is Nothing when the prefecture has no line (left).
                For wIndex = 0 To If(IsNothing(p_LineNM), -1, UBound(p_LineNM))
                    If p_LineNM(wIndex) = p_Line Then
                        wFlg = True
                        Exit For
                    End If
                Next
                If wFlg = True Then
                    lstLine.SelectedIndex = wIndex  '沿線コンボボックスを最初に表示する場合

                    wFlg = False
                    ' The handler raised by the line assignment has just refilled this array;
                    ' entry 0 is always the 指定なし placeholder, so a stored 指定なし is matched too.
                    For wIndex = 0 To UBound(p_SetStationNM)
                        If p_SetStationNM(wIndex) = p_SetStation Then
                            wFlg = True
                            Exit For
                        End If
                    Next
                    If wFlg = True Then
                        lstStation.SelectedIndex = wIndex   '最寄駅コンボボックスを最初に表示する場合
                    End If
                End If
            End If
        End If
        DB.DisConnect()

    End Sub

    Private Sub frmStation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = baseScreenColor
        Call setInitScreen()

    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

        '最寄駅未選択チェック
        If lstStation.SelectedIndex = -1 Then
            MsgBox("最寄駅を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Only the prefecture is returned as a code; the line and station are stored as their
        ' display text.
        p_Ken = p_KenCD(lstKen.SelectedIndex)      '都道府県ＩＤ
        p_Line = lstLine.SelectedItem
        p_SetStation = lstStation.SelectedItem
        Me.Close()
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        p_Ken = ""
        p_Line = ""
        p_SetStation = ""
        Me.Close()

    End Sub

    Private Sub lstKen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstKen.SelectedIndexChanged
        Dim wRtn As String
        Dim DB As New COM_DB(dbConnSring)

        p_KenIndex = lstKen.SelectedIndex
        wRtn = SetLine(DB.CONN)
        If wRtn <> "" Then
            MsgBox(wRtn, MsgBoxStyle.Exclamation)
            DB.DisConnect()
            Exit Sub
        End If
        DB.DisConnect()

        ' Selecting the first line raises lstLine_SelectedIndexChanged, which fills the station
        ' list; with no lines that handler does not run, so the old stations are cleared here
        ' instead.
        If lstLine.Items.Count > 0 Then
            lstLine.SelectedIndex = 0
        Else
            '路線が選択されていなければ
            ' 　駅コンボボックスをクリア
            lstStation.Items.Clear()
            ' Setting Nothing lets the IsNothing checks in the station maintenance button see that
            ' no station data exists.
            p_SetStationCD = Nothing
            p_SetStationNM = Nothing
        End If

    End Sub

    Private Sub lstLine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLine.SelectedIndexChanged

        Dim wRtn As String
        Dim DB As New COM_DB(dbConnSring)

        p_LineIndex = lstLine.SelectedIndex
        wRtn = SetStation(DB.CONN)
        If wRtn <> "" Then
            MsgBox(wRtn, MsgBoxStyle.Exclamation)
            DB.DisConnect()
            Exit Sub
        End If
        DB.DisConnect()

    End Sub

    Private Sub lstStation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstStation.SelectedIndexChanged
        p_SetStationIndex = lstStation.SelectedIndex
    End Sub

    Private Function SetKen(ByVal pCONN As OdbcConnection) As String

        Dim wSQL As String
        Dim wCount As Long

        '----------------------------------
        '都道府県コンボボックスの内容を設定
        '----------------------------------
        'SQLの作成
        wSQL = "SELECT 都道府県ＩＤ, 名称 FROM T_都道府県マスタ ORDER BY 都道府県ＩＤ"

        'SQLの実行
        wCount = 0
        ' Erase sets the arrays to Nothing, so an empty table leaves them Nothing rather than
        ' zero-length; ReDim Preserve then grows them by one element per row.
        Erase p_KenCD
        Erase p_KenNM

        Try

            Dim cmd As New OdbcCommand(wSQL, pCONN)
            REC1 = cmd.ExecuteReader
            Try


                '都道府県コンボボックスの内容を作成
                lstKen.Items.Clear()
                Do Until REC1.Read = False
                    ReDim Preserve p_KenCD(wCount)
                    ReDim Preserve p_KenNM(wCount)

                    p_KenCD(wCount) = NVL(REC1.Item(0), "")
                    p_KenNM(wCount) = Trim(NVL(REC1.Item(1), ""))

                    wCount = wCount + 1
                Loop
                If wCount > 0 Then
                    ' The name array itself becomes the items, which keeps list index and array
                    ' index equal.
                    lstKen.Items.AddRange(p_KenNM)
                End If
                ' An empty string means success; on any exception the message is returned instead,
                ' and the caller shows it.
                SetKen = ""

            Finally
                REC1.Close()
            End Try

        Catch exp As Exception
            SetKen = exp.Message
        End Try

    End Function

    Private Function SetLine(ByVal pCONN As OdbcConnection) As String

        Dim wWithStr As String
        Dim wIndex As Integer
        Dim wSQL As String
        Dim wKenCD As String

        Dim wLineCount As Long

        wLineCount = 0
        Erase p_LineCD
        Erase p_LineNM

        'SQLの作成
        wSQL = "SELECT 沿線ＩＤ, 沿線名 "
        wSQL = wSQL & "FROM T_沿線マスタ  "
        wSQL = wSQL & "WHERE "
        '       沿線は最大20の都道府県を扱うため下記20件取得
        wKenCD = p_KenCD(p_KenIndex)
        ' Builds one placeholder per prefecture column: the first pass adds "都道府県ＩＤ1 = ? " while
        ' wWithStr is still empty, and later passes add " Or 都道府県ＩＤ2 = ? " and so on up to 20, so
        ' a line matches when any of its 20 prefecture columns equals the code.
        For wIndex = 1 To 20
            wSQL = wSQL & wWithStr & "都道府県ＩＤ" & _
                    wIndex.ToString & " = ? "
            wWithStr = " Or "
        Next
        wSQL = wSQL & "ORDER BY 沿線ＩＤ"

        Try

            'SQLの実行
            Dim cmd As New OdbcCommand(wSQL, pCONN)
            ' ODBC binds ? placeholders by position, so the same code is added 20 times, once per
            ' placeholder; the parameter names do not affect binding.
            For wIndex = 1 To 20
                cmd.Parameters.AddWithValue("@p" & wIndex.ToString, wKenCD)
            Next
            REC1 = cmd.ExecuteReader
            Try

                lstLine.Items.Clear()
                Do Until REC1.Read = False

                    ReDim Preserve p_LineCD(wLineCount)
                    ReDim Preserve p_LineNM(wLineCount)

                    p_LineCD(wLineCount) = NVL(REC1.Item(0), "")
                    p_LineNM(wLineCount) = Trim(NVL(REC1.Item(1), ""))

                    wLineCount = wLineCount + 1

                Loop
                If wLineCount > 0 Then
                    lstLine.Items.AddRange(p_LineNM)
                End If
                SetLine = ""
            Finally
                REC1.Close()
            End Try
        Catch exp As Exception
            SetLine = exp.Message
        End Try

    End Function

    Private Function SetStation(ByVal pCONN As OdbcConnection) As String

        Dim wStationCount As Long

        wStationCount = 0
        Erase p_SetStationCD
        Erase p_SetStationNM

        'SQLの作成
        Dim wSQL As String
        Dim wLineCD As String
        wSQL = "SELECT 駅ＩＤ, 駅名 "
        wSQL = wSQL & "FROM T_駅マスタ  "
        wLineCD = p_LineCD(p_LineIndex)
        wSQL = wSQL & "WHERE 沿線ＩＤ = ? "
        wSQL = wSQL & "ORDER BY 駅ＩＤ"

        '「最寄駅指定なし」を表示
        ReDim Preserve p_SetStationCD(wStationCount)
        ReDim Preserve p_SetStationNM(wStationCount)

        p_SetStationCD(wStationCount) = "000"
        p_SetStationNM(wStationCount) = "指定なし"

        wStationCount = wStationCount + 1

        Try

            'SQLの実行
            Dim cmd As New OdbcCommand(wSQL, pCONN)
            cmd.Parameters.AddWithValue("@p1", wLineCD)
            REC1 = cmd.ExecuteReader
            Try

                ' The list is cleared only after the query has started; if the query fails, the
                ' old items stay on screen while the arrays hold only the placeholder.
                lstStation.Items.Clear()
                Do Until REC1.Read = False
                    ReDim Preserve p_SetStationCD(wStationCount)
                    ReDim Preserve p_SetStationNM(wStationCount)

                    p_SetStationCD(wStationCount) = NVL(REC1.Item(0), "")
                    p_SetStationNM(wStationCount) = Trim(NVL(REC1.Item(1), ""))

                    wStationCount = wStationCount + 1
                Loop
                If wStationCount > 0 Then
                    lstStation.Items.AddRange(p_SetStationNM)
                End If
                SetStation = ""
            Finally
                REC1.Close()
            End Try
        Catch exp As Exception
            SetStation = exp.Message
        End Try

    End Function

#End Region

    Private Sub butMentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMentLine.Click

        Dim wFrm As Form
        Dim wLineCD As String = ""
        Dim wLineNM As String = ""

        ' An empty code and name are passed when no line exists or none is selected.
        If Not IsNothing(p_LineCD) And lstLine.SelectedIndex >= 0 Then
            wLineCD = p_LineCD(lstLine.SelectedIndex)
        End If
        If Not IsNothing(p_LineNM) And lstLine.SelectedIndex >= 0 Then
            wLineNM = p_LineNM(lstLine.SelectedIndex)
        End If

        wFrm = New frmMentLine(p_KenCD, p_KenNM, wLineCD, wLineNM)
        wFrm.ShowInTaskbar = False

        ' The form hides while the editor is modal; setInitScreen then reloads everything and
        ' reselects using p_Ken, p_Line and p_SetStation, which hold the last confirmed choice,
        ' not the selection shown before the editor opened.
        Me.Visible = False
        wFrm.ShowDialog(Me)
        Call setInitScreen()
        Me.Visible = True

    End Sub

    Private Sub butMenteStation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMenteStation.Click

        ' Station editing needs a selected line, because the editor receives that line's code and
        ' name.
        If IsNothing(p_LineCD) Or lstLine.SelectedIndex < 0 Then
            Exit Sub
        End If

        Dim wFrm As Form
        Dim wStationCD As String = ""
        Dim wStationNM As String = ""


        If Not IsNothing(p_SetStationCD) And lstStation.SelectedIndex >= 0 Then
            wStationCD = p_SetStationCD(lstStation.SelectedIndex)
        End If
        If Not IsNothing(p_SetStationNM) And lstStation.SelectedIndex >= 0 Then
            wStationNM = p_SetStationNM(lstStation.SelectedIndex)
        End If

        ' p_LineIndex equals lstLine.SelectedIndex here, because the line change handler copies it
        ' on every selection.
        wFrm = New frmMentStation(p_LineCD(p_LineIndex), p_LineNM(p_LineIndex), wStationCD, wStationNM)
        wFrm.ShowInTaskbar = False

        Me.Visible = False
        wFrm.ShowDialog(Me)
        ' Reloading picks up stations added or renamed in the editor, reselecting by the stored
        ' names.
        Call setInitScreen()
        Me.Visible = True

    End Sub

End Class
