Option Explicit On 

Imports System.Data.Odbc

''' <summary>
''' Moves data between CSV files and a pair of tables, a parent table (number 1) and a child table
''' (number 2), that share the key column pCC_Exception_01. It keeps per-column metadata in the
''' public pCC_ arrays and uses list boxes whose items are padded column names ending in the table
''' digit. The export reads REC1/REC2 through the instance fields, so OutPutCsvText only works while
''' OutPutCsv has them open.
''' </summary>
Public Class ComCsv
    Inherits ComBase

    ''' <summary>
    ''' Number of filled slots in the three parallel pCC_ arrays. GetField appends from this index,
    ''' so a call with pLp other than 0 adds to what earlier calls left.
    ''' </summary>
    Public pCC_FieldCount As Integer
    ''' <summary>
    ''' Each entry is the column name, 30 spaces and the table number pLp + 1, e.g. "住所" + 30 spaces
    ''' + "1". Every other method recovers the name by dropping the last character and trimming, and
    ''' reads that last character as the table digit, so only single-digit table numbers round-trip.
    ''' </summary>
    Public pCC_DataField() As String
    ''' <summary>
    ''' Parallel to pCC_DataField: "Char", "Num", "Date", or "" for ODBC types GetField does not
    ''' map. No later Select Case matches "".
    ''' </summary>
    Public pCC_DataType() As String
    ''' <summary>
    ''' Parallel to pCC_DataField: the column size from the reader's schema table, used by
    ''' CheckTextLine as the maximum length of Char values.
    ''' </summary>
    Public pCC_ColumnSize() As Integer

    REM ＤＢアクセス用共有変数
    Private REC1 As OdbcDataReader
    ''' <summary>
    ''' Child-table reader used during export. OutPutCsvText reads the current rows of REC1 and REC2
    ''' directly, so both readers are shared state for the duration of OutPutCsv.
    ''' </summary>
    Private REC2 As OdbcDataReader

    ''' <summary>
    ''' Both columns are left out of the field list. pCC_Exception_01 is also the key column written
    ''' to both tables, and pCC_Exception_02 is the child table's per-key sequence number.
    ''' </summary>
    Private pCC_Exception_01 As String = "物件コード"
    Private pCC_Exception_02 As String = "枝番"
    ''' <summary>
    ''' Width of the zero-padded generated key, e.g. code 42 formats as "0000000042".
    ''' </summary>
    Private pCC_Exception_01MaxLength As Integer = 10
    ''' <summary>
    ''' Number of 項目 columns in CSV表示項目 that SetListBox reads and SaveField writes.
    ''' </summary>
    Private pCC_DefMax As Integer = 250
    ''' <summary>
    ''' Shared so that the Shared list-box helpers can check it; an item whose bare name equals this
    ''' value is pinned when those helpers get pFlg = 1.
    ''' </summary>
    Private Shared pCC_Default_01 As String = "物件コード"

    ''' <summary>
    ''' Collects column metadata for pTblName by opening a SELECT * reader and inspecting only its
    ''' schema; no rows are read. Call it first with pLp = 0 to reset, then again with other pLp
    ''' values to append another table's columns. Returns "" on success or the exception message.
    ''' </summary>
    Public Overloads Function GetField(ByVal pLp As Integer, ByVal pTblName As String, ByVal pCONN As OdbcConnection) As String
        Dim ii As Integer
        Dim wDataCnt As Integer
        Dim strDataType As String
        Dim sql As String
        Dim cmd As OdbcCommand

        Try
            ' Only pLp = 0 clears the arrays; any other value continues from pCC_FieldCount.
            If pLp = 0 Then
                pCC_DataField = Nothing
                pCC_DataType = Nothing
                pCC_ColumnSize = Nothing
                pCC_FieldCount = 0
                wDataCnt = 0
            End If

            wDataCnt = pCC_FieldCount

            'SQL文設定
            sql = "SELECT * FROM " & pTblName

            'コマンド設定
            cmd = New OdbcCommand(sql, pCONN)

            'データリーダー取得
            REC1 = cmd.ExecuteReader()

            Try
                'DataReaderから結果取得
                For ii = 0 To REC1.FieldCount - 1
                    '＊＊＊物件基本の物件コードは使用しない
                    '＊＊＊枝番も使用しない
                    If pCC_Exception_01 <> REC1.GetName(ii) And _
                        pCC_Exception_02 <> REC1.GetName(ii) Then
                        ' Grows each array to wDataCnt + 1 elements while keeping earlier entries,
                        ' so the three arrays stay the same length.
                        ReDim Preserve pCC_DataField(wDataCnt)
                        ReDim Preserve pCC_DataType(wDataCnt)
                        ReDim Preserve pCC_ColumnSize(wDataCnt)
                        'データタイプ名取得
                        Select Case REC1.GetDataTypeName(ii)
                            '文字列
                            Case "VARCHAR"
                                strDataType = "Char"
                                '整数
                            Case "INTEGER", "DOUBLE", "CURRENCY"
                                strDataType = "Num"
                                '日付
                            Case "DATETIME"
                                strDataType = "Date"
                            Case Else
                                strDataType = ""
                        End Select

                        pCC_DataField(wDataCnt) = REC1.GetName(ii) & Space(30) & pLp + 1
                        pCC_DataType(wDataCnt) = strDataType
                        ' Item 2 of a schema-table row is the ColumnSize column.
                        pCC_ColumnSize(wDataCnt) = REC1.GetSchemaTable.Rows(ii).Item(2)

                        wDataCnt = wDataCnt + 1
                    End If
                Next

                ' Stored so that a following call with a non-zero pLp appends after these entries.
                pCC_FieldCount = wDataCnt
                Return ""

            Finally
                ' Closed in Finally even on failure, because REC1 is a field that the other
                ' methods reuse.
                REC1.Close()
            End Try

        Catch e1 As OdbcException
            Return e1.Message
        Catch eEx As Exception
            Return eEx.Message

        End Try

    End Function

    ''' <summary>
    ''' Fills plst1 with the fields still available and plst2 with the fields of the saved
    ''' definition pDefKey of kind p_DBKey. The saved items have the same padded form as
    ''' pCC_DataField, because SaveField stores list-box items built from it. GetField must have run
    ''' first. Returns "" or the exception message.
    ''' </summary>
    Public Overloads Function SetListBox(ByVal plst1 As ListBox, ByVal plst2 As ListBox, ByVal pDefKey As String, ByVal p_DBKey As String, ByVal pCONN As OdbcConnection)
        Dim wTarget As Boolean
        Dim ii As Integer
        Dim jj As Integer
        Dim cnt1 As Integer = 0
        Dim cnt2 As Integer = 0
        Dim wField1() As String
        Dim wField2() As String
        Dim wSql As String
        Dim cmd As OdbcCommand
        Dim wLp As Integer = 0

        Try
            '表示フィールド取得
            wSql = "SELECT * FROM CSV表示項目 WHERE 種別 = ? AND 定義名 = ?"

            '================ＤＢアクセス==================================================
            'コマンド設定
            cmd = New OdbcCommand(wSql, pCONN)
            cmd.Parameters.AddWithValue("@種別", p_DBKey)
            cmd.Parameters.AddWithValue("@定義名", pDefKey)

            'データリーダー取得
            REC1 = cmd.ExecuteReader

            Try
                ' If several rows match, the items of all of them are appended to wField2 in
                ' order. cnt1 counts the rows.
                While REC1.Read = True
                    cnt1 = cnt1 + 1
                    For ii = 0 To pCC_DefMax - 1
                        ' Item columns start at ordinal 2 and are read up to pCC_DefMax. Null
                        ' columns are skipped, so gaps do not leave empty entries.
                        If (IsDBNull(REC1.Item(ii + 2)) = False) Then
                            ReDim Preserve wField2(wLp)
                            wField2(wLp) = REC1.Item(ii + 2)
                            wLp = wLp + 1
                        End If
                    Next
                End While
            Finally
                REC1.Close()
            End Try
            '================================================================================

            If cnt1 = 0 Then
                For ii = 0 To pCC_FieldCount - 1
                    wTarget = False
                    ' Compares bare names. The last character (the table digit) is cut off and the
                    ' 30 padding spaces are trimmed away.
                    If pCC_Default_01 = Trim(Strings.Left(pCC_DataField(ii), Len(pCC_DataField(ii)) - 1)) Then
                        wTarget = True
                    End If

                    If wTarget = False Then
                        ReDim Preserve wField1(cnt2)
                        wField1(cnt2) = pCC_DataField(ii)
                        cnt2 = cnt2 + 1
                    Else
                        ' In this branch cnt1 is reused as the count of items placed in plst2.
                        cnt1 = cnt1 + 1
                        ReDim Preserve wField2(cnt1 - 1)
                        wField2(cnt1 - 1) = pCC_DataField(ii)
                    End If
                Next
            Else
                ' With a saved definition, a field goes to plst1 only when no saved item equals
                ' its full padded string, table digit included. Saved items are shown in plst2 as
                ' stored, whether or not they still match a current field.
                For ii = 0 To pCC_FieldCount - 1
                    wTarget = False
                    For jj = 0 To wLp - 1
                        If pCC_DataField(ii) = wField2(jj) Then
                            wTarget = True
                            Exit For
                        End If
                    Next

                    If wTarget = False Then
                        ReDim Preserve wField1(cnt2)
                        wField1(cnt2) = pCC_DataField(ii)
                        cnt2 = cnt2 + 1
                    End If
                Next

            End If

            ' Both lists are cleared even when nothing will be added, so stale items never remain.
            plst1.Items.Clear()
            plst2.Items.Clear()

            If cnt2 > 0 Then
                plst1.Items.AddRange(wField1)
                plst1.SelectedIndex = 0
            End If

            ' wField2 can still be Nothing when rows matched but every item column was Null; this
            ' check keeps Nothing out of AddRange.
            If cnt1 > 0 And Not wField2 Is Nothing Then
                plst2.Items.AddRange(wField2)
                plst2.SelectedIndex = 0
            End If

            Return ""

        Catch e1 As OdbcException
            Return e1.Message
        Catch eEx As Exception
            Return eEx.Message

        End Try
    End Function

    '名前を取得します
    Public Overloads Function SetPullDown(ByVal plst As ComboBox, ByVal p_DBKey As String, ByVal pCONN As OdbcConnection)
        ' Lists the saved definition names of kind p_DBKey, newest 更新日 first, so the item selected
        ' by default is the most recently saved one. A name appears once per matching row.
        Dim cnt As Integer = 0
        Dim wField() As String
        Dim sql As String
        Dim cmd As OdbcCommand

        Try
            '表示フィールド取得
            sql = "SELECT 定義名 FROM CSV表示項目 WHERE 種別 = ? ORDER BY 更新日 DESC"

            '================ＤＢアクセス==================================================
            'コマンド設定
            cmd = New OdbcCommand(sql, pCONN)
            cmd.Parameters.AddWithValue("@種別", p_DBKey)

            'データリーダー取得
            REC1 = cmd.ExecuteReader

            Try
                While REC1.Read = True
                    ReDim Preserve wField(cnt)
                    wField(cnt) = REC1.Item(0)
                    cnt = cnt + 1
                End While
            Finally
                REC1.Close()
            End Try
            '================================================================================

            plst.Items.Clear()

            If cnt > 0 Then
                plst.Items.AddRange(wField)
                plst.SelectedIndex = 0
            End If

            Return ""

        Catch e1 As OdbcException
            Return e1.Message
        Catch eEx As Exception
            Return eEx.Message

        End Try
    End Function


    ''' <summary>
    ''' Imports a CSV in two passes. Pass 1 validates every record and returns an error naming the
    ''' record's line count before anything is written. Pass 2 inserts one parent row per run of
    ''' equal key values, plus child rows. plst1 gives the CSV column order and target table.
    ''' pKugiri chooses the Char quote: 0 double, 1 single, 2 none. pHeader skips the first line.
    ''' Returns "" or a message.
    ''' </summary>
    Public Function InPutCsv(ByVal plst1 As ListBox, ByVal pFullPath As String, ByVal pTblName1 As String, ByVal pTblName2 As String, _
        ByVal pHeader As Boolean, ByVal pKugiri As Integer, ByVal pCONN As OdbcConnection) As String

        Dim ii As Integer
        Dim jj As Integer
        Dim flg As Boolean
        Dim flg2 As Boolean   '2016/09/26
        Dim flg3 As Boolean   '2016/09/26
        Dim wFF As Integer
        Dim wCnt As Integer
        Dim wItemCnt As Integer = plst1.Items.Count
        Dim wKeyIndex As Integer
        Dim wTextLine As String
        Dim wErrMsg As String
        Dim wKeyValue As String
        Dim wBeforeKey As String
        Dim wKojiya As Long
        Dim wNow() As String
        Dim wBuCdTrnCnt As Integer = 0
        Dim wInCnt As Integer = 0
        ' Column layout per list item, in CSV order. Row 0 holds the name, row 1 the table digit,
        ' row 2 the type and row 3 the column size.
        Dim wSqlValue(3, wItemCnt - 1) As String
        Dim sqlValue1 As String = ""
        Dim sqlValue2 As String = ""
        Dim wSql1 As String = ""
        Dim wSql2 As String = ""
        Dim wKeya1 As String
        Dim wKeya2 As String
        Dim wKeya3 As String = ""
        Dim wKeya4 As String = ""
        Dim wKeyCd As String
        Dim wKkk As String
        Dim wKeyStr As String
        Dim cmd As OdbcCommand
        Dim wTran As OdbcTransaction

        '初期化処理
        wKeyStr = New String("0", pCC_Exception_01MaxLength)
        flg3 = False
        flg2 = False
        cmd = pCONN.CreateCommand

        ' Builds the comma-separated column lists wKeya3 (table 1) and wKeya4 (table 2) in list
        ' order. CheckTextLine walks the same order when it builds the value lists, so columns and
        ' values line up.
        For ii = 0 To wItemCnt - 1
            wKkk = Trim(Strings.Left(plst1.Items(ii), Len(plst1.Items(ii)) - 1))

            Select Case Trim(Strings.Right(plst1.Items(ii), 1))
                Case "1"
                    wKeya3 = wKeya3 & sqlValue1 & wKkk
                    sqlValue1 = ","
                Case "2"
                    wKeya4 = wKeya4 & sqlValue2 & wKkk
                    sqlValue2 = ","
            End Select

            ' This loop runs outside the Try and needs pCC_DataField filled by GetField. An item
            ' whose name matches no field leaves its wSqlValue column empty.
            For jj = 0 To UBound(pCC_DataField)
                If wKkk = Trim(Strings.Left(pCC_DataField(jj), Len(pCC_DataField(jj)) - 1)) Then
                    wSqlValue(0, ii) = wKkk
                    wSqlValue(1, ii) = Trim(Strings.Right(plst1.Items(ii), 1))
                    wSqlValue(2, ii) = pCC_DataType(jj)
                    wSqlValue(3, ii) = pCC_ColumnSize(jj)
                    Exit For
                End If
            Next

            ' Position of the key column in the CSV. If no item has that name, wKeyIndex keeps its
            ' default 0, so the first CSV column acts as the grouping key.
            If pCC_Default_01 = wKkk Then
                wKeyIndex = ii
            End If

        Next

        Try
            ' True means the next line is a header to skip; it is set to False after the first
            ' line.
            flg = pHeader
            'OPEN
            wFF = FreeFile()
            Try

                'OPEN
                FileOpen(wFF, pFullPath, OpenMode.Input, OpenAccess.Read)
                Do Until EOF(wFF)
                    wTextLine = LineInput(wFF)
                    If flg = False Then
                        wInCnt = wInCnt + 1
                        '改行を含む項目を考慮
                        If pKugiri <> 2 Then   '2016/09/26
                            flg2 = CheckCrlf(wTextLine, wItemCnt, wSqlValue, pKugiri)
                            Do Until flg2 = True
                                ' At end of file the incomplete record is checked as it stands.
                                If EOF(wFF) Then
                                    Exit Do
                                Else
                                    Dim CsvLine As String = LineInput(wFF)
                                    wInCnt = wInCnt + 1
                                    wTextLine = wTextLine & vbCrLf & CsvLine
                                End If
                                flg2 = CheckCrlf(wTextLine, wItemCnt, wSqlValue, pKugiri)
                            Loop
                        End If   '2016/09/26
                        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                        '数字と概要をチェック
                        wKeyValue = ""
                        wKeya1 = ""
                        wKeya2 = ""
                        ' Mode 1 validates types and lengths. The value lists it builds are used
                        ' here only for the size check below.
                        wErrMsg = CheckTextLine(1, wTextLine, wItemCnt, wSqlValue, pKugiri, wKeyIndex, wKeyValue, wKeya1, wKeya2)
                        If wErrMsg <> "" Then
                            Dim pMsg As String = ""
                            pMsg = pMsg & wInCnt & "件目のデータがエラーです。データを確認して下さい。" & vbCrLf & vbCrLf
                            pMsg = pMsg & wErrMsg

                            InPutCsv = pMsg
                            Exit Function
                        End If

                        '2017/8/16 サイズオーバーチェック
                        If Len(wKeya1) > 50000 Or Len(wKeya2) > 50000 Then
                            Dim pMsg As String = ""
                            pMsg = pMsg & wInCnt & "件目のデータがエラーです。データを確認して下さい。" & vbCrLf & vbCrLf
                            pMsg = pMsg & "データが長すぎます。"

                            InPutCsv = pMsg
                            Exit Function
                        End If

                        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    Else
                        flg = False
                    End If
                Loop

            Finally
                FileClose(wFF)
            End Try
            '================================================================================

            'コードをNo．管理より取得する
            wErrMsg = GetNewCd(pTblName1, pCC_Exception_01, pCONN, wKojiya)
            If wErrMsg <> "" Then
                InPutCsv = wErrMsg
                Exit Function
            End If
            ' For example, wKojiya 123 becomes the code "0000000123".
            wKeyCd = Format(wKojiya, wKeyStr)

            wBeforeKey = ""
            flg = pHeader

            ' Pass 2 rereads the file from the start and joins multi-line records exactly as pass
            ' 1 did, so the record boundaries match.
            wInCnt = 0
            'OPEN
            wFF = FreeFile()
            '例外の発生の可能性があるステートメント
            Try
                'OPEN
                FileOpen(wFF, pFullPath, OpenMode.Input, OpenAccess.Read)
                Do Until EOF(wFF)

                    wTextLine = LineInput(wFF)
                    If flg = False Then
                        wInCnt = wInCnt + 1
                        '改行を含む項目を考慮
                        If pKugiri <> 2 Then  '2016/09/26
                            flg2 = CheckCrlf(wTextLine, wItemCnt, wSqlValue, pKugiri)
                            Do Until flg2 = True
                                If EOF(wFF) Then
                                    Exit Do
                                Else
                                    Dim CsvLine As String = LineInput(wFF)
                                    wInCnt = wInCnt + 1
                                    wTextLine = wTextLine & vbCrLf & CsvLine
                                End If
                                flg2 = CheckCrlf(wTextLine, wItemCnt, wSqlValue, pKugiri)
                            Loop
                        End If  '2016/09/26
                        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                        '編集処理
                        wKeyValue = ""
                        wKeya1 = ""
                        wKeya2 = ""
                        ' Mode 2 skips validation, and its return value is not checked here
                        ' because pass 1 already passed every record.
                        wErrMsg = CheckTextLine(2, wTextLine, wItemCnt, wSqlValue, pKugiri, wKeyIndex, wKeyValue, wKeya1, wKeya2)

                        ' Starts a new parent when the key changes or is blank. For example, keys
                        ' A, A, B give A the code N with child rows 1 and 2, and give B the code
                        ' N+1. A blank key gets its own parent for every record.
                        If wBeforeKey <> wKeyValue Or Trim(wKeyValue) = "" Then
                            ' Commits the previous group and records its code in wNow for cleanup.
                            ' It then moves to the next number and restarts the branch counter, so
                            ' the first group uses wKojiya unchanged.
                            If flg3 = True Then
                                wTran.Commit()
                                flg3 = False
                                wBuCdTrnCnt = wBuCdTrnCnt + 1
                                ReDim Preserve wNow(0 To wBuCdTrnCnt - 1)
                                wNow(wBuCdTrnCnt - 1) = wKeyCd
                                wKojiya = wKojiya + 1
                                wCnt = 0
                                wKeyCd = Format(wKojiya, wKeyStr)
                            End If
                            ' Each parent group gets its own transaction. The shared command must
                            ' be enlisted in it before any statement runs on the connection.
                            wTran = pCONN.BeginTransaction
                            cmd.Transaction = wTran
                            flg3 = True   '2016/09/26
                            '環境の追加
                            wSql1 = "INSERT INTO " & pTblName1 & " ("
                            wSql1 = wSql1 & pCC_Exception_01 & "," & wKeya3
                            wSql1 = wSql1 & ") VALUES ("
                            ' The values follow the columns: the generated code, then wKeya1 in
                            ' the same order as wKeya3.
                            wSql1 = wSql1 & "'" & wKeyCd & "'," & wKeya1
                            wSql1 = wSql1 & ")"

                            cmd.CommandText = wSql1
                            cmd.ExecuteNonQuery()

                            '前回の物件コードを保持
                            wBeforeKey = wKeyValue
                        End If

                        ' wKeya2 is empty when all of the record's table-2 values were blank, so
                        ' no child row is written.
                        If wKeya2 <> "" Then
                            ' The branch number is 1-based and counts child rows within the
                            ' current parent group.
                            wCnt = wCnt + 1
                            wSql2 = "INSERT INTO " & pTblName2 & " ("
                            wSql2 = wSql2 & pCC_Exception_01 & "," & pCC_Exception_02 & "," & wKeya4
                            wSql2 = wSql2 & ") VALUES ("
                            wSql2 = wSql2 & "'" & wKeyCd & "'," & wCnt & "," & wKeya2
                            wSql2 = wSql2 & ")"

                            cmd.CommandText = wSql2
                            cmd.ExecuteNonQuery()
                        End If
                        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    Else
                        flg = False
                    End If
                Loop

                ' Commits the final group. Its code never enters wNow, because nothing after this
                ' can trigger the cleanup.
                If flg3 = True Then
                    wTran.Commit()
                    flg3 = False
                End If

                Return ""
            Finally
                FileClose(wFF)
            End Try

        Catch e1 As OdbcException
            '最後の環境のみキャンセル処理を行う
            wErrMsg = e1.Message
            If flg3 = True Then
                wTran.Rollback()
            End If
            If wBuCdTrnCnt > 0 Then
                wKkk = DeleteRollback(pTblName1, pTblName2, wBuCdTrnCnt, wNow, pCONN)
                If wKkk <> "" Then
                    wErrMsg = wErrMsg & vbCrLf & vbCrLf & "ロールバック処理に失敗しました。"
                    wErrMsg = wErrMsg & vbCrLf & vbCrLf & wKkk
                End If
            End If
            Return wErrMsg
        Catch eEx As Exception
            '最後の環境のみキャンセル処理を行う
            wErrMsg = eEx.Message
            If flg3 = True Then
                wTran.Rollback()
            End If
            If wBuCdTrnCnt > 0 Then
                wKkk = DeleteRollback(pTblName1, pTblName2, wBuCdTrnCnt, wNow, pCONN)
                If wKkk <> "" Then
                    wErrMsg = wErrMsg & vbCrLf & vbCrLf & "ロールバック処理に失敗しました。"
                    wErrMsg = wErrMsg & vbCrLf & vbCrLf & wKkk
                End If
            End If
            Return wErrMsg
        End Try

    End Function

    ''' <summary>
    ''' Reports whether pTextLine holds a complete record. It walks field separators from left to
    ''' right: closing quote plus comma for quoted Char fields, a plain comma otherwise. If it stops
    ''' early on a quoted Char field, the record is complete only when the remaining text starts and
    ''' ends with that quote and is longer than one character.
    ''' </summary>
    Public Function CheckCrlf(ByVal pTextLine As String, ByVal pItemCnt As Integer, ByVal pField(,) As String, _
        ByVal pKugiri As Integer) As Boolean

        Dim mm As Integer
        Dim wRet As Integer
        Dim wLp As Integer = 0
        Dim wFrom As Integer = 0
        Dim wKugiri As String = ""
        Dim wKugiriPre As String = ""
        Dim wKugiri1 As String = "'"
        Dim wKugiri2 As String = """"
        Dim wComma As String = ","
        Dim wLine As String = pTextLine
        Dim wStr0 As String

        '区切り文字を指定して数字のフィールドにセットする
        '全ての項目があるかチェック

        Do Until wRet = -1

            ' A column typed "" matches no case, so the separator chosen for the previous column
            ' stays in effect.
            Select Case pField(2, wLp)
                Case "Char"
                    Select Case pKugiri
                        Case 0
                            wKugiri = wKugiri2
                        Case 1
                            wKugiri = wKugiri1
                        Case 2
                            wKugiri = ""
                    End Select
                Case "Date"
                    wKugiri = ""
                Case "Num"
                    wKugiri = ""

            End Select

            ' The search starts at wFrom, just past the previous separator, so earlier fields are
            ' not scanned again.
            wRet = wLine.IndexOf(wKugiri & wComma, wFrom)

            If wRet < 0 Then
                Exit Do
            End If

            '終了行を探し開始位置を設定
            wFrom = wRet + Len(wKugiri & wComma)

            '区切り文字を保持しておく
            wKugiriPre = wKugiri

            ' Holds the text after the separator just found. Mid is 1-based, hence wFrom + 1.
            ' Example: pKugiri 0, two Char fields, line "a","b gives wStr0 = "b. That is not
            ' closed, so the result is False. After another line x" is joined, wStr0 = "b<CRLF>x"
            ' and the result is True.
            wStr0 = Mid(wLine, wFrom + 1)

            wLp = wLp + 1

            ' When all pItemCnt separators are found, the final check is skipped and the record
            ' counts as complete.
            If wLp = pItemCnt Then
                Exit Do
            End If

        Loop

        '初回のみはここにくる
        If wLp = 0 And wKugiri <> "" Then
            wKugiriPre = wKugiri
            wStr0 = Mid(wLine, 1)
        End If

        '区切り文字が有り、文字属性の場合
        If wLp < pItemCnt AndAlso wKugiriPre <> "" AndAlso pField(2, wLp) = "Char" Then
            Dim wLeft As String
            Dim wRight As String

            wLeft = Strings.Left(wStr0, 1)
            wRight = Strings.Right(wStr0, 1)

            If wLeft = wRight And wLeft = wKugiriPre And Len(wStr0) > 1 Then
                Return True
            Else
                Return False
            End If
            '文字属性以外の場合
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Splits one record into pItemCnt values. In mode 1 it validates each value. In both modes it
    ''' appends SQL literal lists for table 1 (pSqlValue1) and table 2 (pSqlValue2), and sets
    ''' pKeyValue from column pKeyIndex. The ByRef strings are appended to, so the caller must clear
    ''' them first. Returns "" or an error.
    ''' </summary>
    Public Function CheckTextLine(ByVal pMode As Integer, ByVal pTextLine As String, ByVal pItemCnt As Integer, ByVal pField(,) As String, _
        ByVal pKugiri As Integer, ByVal pKeyIndex As Integer, ByRef pKeyValue As String, ByRef pSqlValue1 As String, ByRef pSqlValue2 As String) As String

        Dim mm As Integer
        Dim nn As Integer
        Dim wRet As Integer
        Dim wLp As Integer = 0
        Dim wTo As Integer = pItemCnt
        Dim cnt2 As Integer = 0
        Dim cnt3 As Integer = 0
        Dim wKugiri As String
        Dim pTextLine2() As String
        Dim pErrMsg As String = ""
        Dim wKugiri1 As String = "'"
        Dim wKugiri2 As String = """"
        Dim wComma As String = ","
        Dim wSign1 As String = ""
        Dim wSign2 As String = ""
        ' A trailing comma is added so that the last field also ends with a separator.
        Dim wLine As String = pTextLine & wComma
        Dim wStr0 As String
        Dim wStr1 As String
        Dim wStr2 As String

        ReDim pTextLine2(wTo - 1)

        Try
            '区切り文字を指定して数字のフィールドにセットする
            '全ての項目があるかチェック

            Do Until wRet = -1

                Select Case pField(2, wLp)
                    Case "Char"
                        Select Case pKugiri
                            Case 0
                                wKugiri = wKugiri2
                            Case 1
                                wKugiri = wKugiri1
                            Case 2
                                wKugiri = ""
                        End Select
                    Case "Date"
                        wKugiri = ""
                    Case "Num"
                        wKugiri = ""

                End Select

                ' Each search starts at the front of wLine, because the consumed field is cut off
                ' at the end of every pass.
                wRet = wLine.IndexOf(wKugiri & wComma)

                wStr0 = ""

                ' wRet 0 (separator at the start) and -1 (not found) both give an empty value. A
                ' quoted empty field "", yields "" after the quotes are stripped below. Slots
                ' after a failed search stay Nothing, which VB treats as empty.
                If wRet >= 1 Then
                    If wKugiri <> "" Then
                        ' A quoted field keeps its closing quote (wRet + 1 characters); an
                        ' unquoted field stops before the comma.
                        wStr0 = Mid(wLine, 1, wRet + 1)
                    Else
                        wStr0 = Mid(wLine, 1, wRet)
                    End If
                    wStr1 = Mid(wStr0, 1, 1)
                    wStr2 = Strings.Right(wStr0, 1)
                    ' Surrounding quotes of either kind are removed whenever both ends match, e.g.
                    ' "abc" becomes abc, whatever pKugiri is.
                    If (wStr1 = wStr2 And wStr1 = wKugiri2) Or (wStr1 = wStr2 And wStr1 = wKugiri1) Then
                        wStr0 = Mid(wStr0, 2, Len(wStr0) - 2)
                    End If
                Else
                    wStr0 = ""
                End If

                pTextLine2(wLp) = wStr0
                '終了行を探し開始位置を設定
                wLine = Mid(wLine, wRet + 1 + Len(wKugiri & wComma))
                wLp = wLp + 1

                If wLp = pItemCnt Then
                    Exit Do
                End If

            Loop

            pKeyValue = ""
            For wLp = 0 To pItemCnt - 1
                pErrMsg = ""
                If pMode = 1 Then
                    '数字属性は左右トリムをする
                    If pField(2, wLp) <> "Char" Then
                        ' Char values keep their spaces; all other types are trimmed before they
                        ' are checked.
                        pTextLine2(wLp) = Trim(pTextLine2(wLp))
                    End If
                    '=======桁数、数値属性チェック
                    If Len(pTextLine2(wLp)) > 0 Then
                        Select Case pField(2, wLp)
                            '文字属性
                            Case "Char"
                                ' The length is checked against the schema column size. For
                                ' example, size 20 with a 21-character value is an error. Empty
                                ' values skip every check in this block.
                                If Len(pTextLine2(wLp)) > pField(3, wLp) Then
                                    pErrMsg = pField(0, wLp) & ":桁数オーバーです。" + vbCrLf
                                End If
                            Case "Date"
                                If IsDate(pTextLine2(wLp)) = False Then
                                    pErrMsg = pField(0, wLp) & ":日付属性項目です。" + vbCrLf
                                End If
                            Case "Num"
                                If IsNumeric(pTextLine2(wLp)) = False Then
                                    pErrMsg = pField(0, wLp) & ":数値属性項目です。" + vbCrLf
                                End If
                        End Select
                    End If

                    ' The first failing column ends the call, and the message includes the column
                    ' name and the rejected value.
                    If pErrMsg <> "" Then
                        pErrMsg = pErrMsg & "取込もうとしたデータ:" & pTextLine2(wLp)
                        CheckTextLine = pErrMsg
                        Exit Function
                    End If
                    '================================
                End If

                '文字の場合は''で囲む
                Select Case pField(2, wLp)
                    Case "Char"
                        wKugiri = wKugiri1
                    Case "Date"
                        wKugiri = "#"
                    Case "Num"
                        wKugiri = ""
                End Select
                Select Case pField(1, wLp)
                    Case "1"
                        '文字属性
                        Select Case pField(2, wLp)
                            Case "Char"
                                ' Doubled double quotes from the CSV are collapsed first, then
                                ' single quotes are doubled for the literal. For example, say
                                ' ""hi"" it's becomes 'say "hi" it''s'.
                                pSqlValue1 = pSqlValue1 & wSign1 & wKugiri & Replace(Replace(pTextLine2(wLp), """""", """"), "'", "''") & wKugiri
                            Case "Date", "Num"
                                If pTextLine2(wLp) <> "" Then
                                    pSqlValue1 = pSqlValue1 & wSign1 & wKugiri & pTextLine2(wLp) & wKugiri
                                Else
                                    ' An empty Date or Num value becomes Null instead of an empty
                                    ' literal.
                                    pSqlValue1 = pSqlValue1 & wSign1 & "Null"
                                End If
                        End Select
                        wSign1 = ","
                    Case "2"
                        cnt2 = cnt2 + 1
                        '文字属性
                        Select Case pField(2, wLp)
                            Case "Char"
                                pSqlValue2 = pSqlValue2 & wSign2 & wKugiri & Replace(Replace(pTextLine2(wLp), """""", """"), "'", "''") & wKugiri
                            Case "Date", "Num"
                                If pTextLine2(wLp) <> "" Then
                                    pSqlValue2 = pSqlValue2 & wSign2 & wKugiri & pTextLine2(wLp) & wKugiri
                                Else
                                    pSqlValue2 = pSqlValue2 & wSign2 & "Null"
                                End If
                        End Select
                        wSign2 = ","
                        ' cnt3 counts empty table-2 values. When every table-2 value is empty, or
                        ' there are no table-2 columns, pSqlValue2 is cleared below so that no
                        ' child row is inserted.
                        If pTextLine2(wLp) = "" Then
                            cnt3 = cnt3 + 1
                        End If
                End Select
                ' The key is compared trimmed, so surrounding spaces do not split one group into
                ' two.
                If wLp = pKeyIndex Then
                    pKeyValue = Trim(pTextLine2(wLp))
                End If
            Next
            If cnt2 = cnt3 Then
                pSqlValue2 = ""
            End If

            Return pErrMsg

        Catch eEx As Exception
            Return eEx.Message
        End Try

    End Function

    ''' <summary>
    ''' Removes already committed parent groups by deleting every row carrying each code from both
    ''' tables, table 1 first. The statements run outside any transaction, and the first error stops
    ''' the loop and returns its message.
    ''' </summary>
    Public Function DeleteRollback(ByVal pTblName1 As String, ByVal pTblName2 As String, _
        ByVal pBuCdTrnCnt As Integer, ByVal pBuCdTrn() As String, ByVal pCONN As OdbcConnection) As String

        '環境の削除
        Dim ii As Integer
        Dim jj As Integer
        Dim wSql As String
        Dim Tbl() As String = {pTblName1, pTblName2}
        Dim cmd As OdbcCommand

        Try
            For ii = 0 To pBuCdTrnCnt - 1
                '登録したデータを削除
                For jj = 0 To UBound(Tbl)

                    'SQL設定
                    wSql = "DELETE * FROM " & Tbl(jj) & " WHERE " & pCC_Exception_01 & " = ?"
                    'コマンド設定
                    cmd = New OdbcCommand(wSql, pCONN)
                    cmd.Parameters.AddWithValue("@" & pCC_Exception_01, pBuCdTrn(ii))
                    cmd.ExecuteNonQuery()

                Next
            Next

            Return ""
        Catch e1 As Exception
            Return e1.Message
        End Try


    End Function

    ''' <summary>
    ''' Exports to pFullPath in the order of the plst1 items, with an optional header of names in
    ''' double quotes. Each parent row produces one line, or one line per child row when any table-2
    ''' fields are listed. Child rows are read on pCONN2 while REC1 stays open on pCONN1. Returns ""
    ''' or the exception message.
    ''' </summary>
    Public Function OutPutCsv(ByVal plst1 As ListBox, ByVal pFullPath As String, ByVal pTblName1 As String, ByVal pTblName2 As String, _
        ByVal pHeader As Boolean, ByVal pKugiri As Integer, ByVal pCONN1 As OdbcConnection, ByVal pCONN2 As OdbcConnection) As String

        Dim ii As Integer
        Dim jj As Integer
        Dim wItemCnt As Integer = plst1.Items.Count
        ' Per list item: row 0 holds the name, row 1 the table digit and row 2 the type.
        Dim wCsvField(2, wItemCnt - 1) As String
        Dim wSql As String = ""
        Dim wSql2 As String = ""
        Dim wCsvText As String = ""
        Dim wCsvText2 As String = ""
        Dim wSign As String = ""
        Dim wSign1 As String = ""
        Dim wSign2 As String = ""
        Dim wCsvLine As String = ""
        Dim wKugiri2 As String = """"
        Dim fw As Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        Dim cmd As OdbcCommand
        Dim cmd2 As OdbcCommand
        Dim wStr1 As String
        Dim wStr3 As String

        For ii = 0 To wItemCnt - 1
            wStr1 = Trim(Strings.Left(plst1.Items(ii), Len(plst1.Items(ii)) - 1))
            wStr3 = Trim(Strings.Right(plst1.Items(ii), 1))

            Select Case wStr3
                Case "1"
                    wCsvText = wCsvText & wSign1 & wStr1
                    wSign1 = ","
                Case "2"
                    wCsvText2 = wCsvText2 & wSign2 & wStr1
                    wSign2 = ","
            End Select

            ' The header always uses double quotes, whatever pKugiri is.
            wCsvLine = wCsvLine & wSign & wKugiri2 & wStr1 & wKugiri2
            wSign = ","

            For jj = 0 To UBound(pCC_DataField)
                If wStr1 = Trim(Strings.Left(pCC_DataField(jj), Len(pCC_DataField(jj)) - 1)) Then
                    wCsvField(0, ii) = wStr1
                    wCsvField(1, ii) = Trim(Strings.Right(plst1.Items(ii), 1))
                    wCsvField(2, ii) = pCC_DataType(jj)
                    Exit For
                End If
            Next

        Next

        Try

            'OPEN
            fw = New Scripting.FileSystemObject

            'すでに同名のファイルがある場合は削除
            If Dir(pFullPath) <> "" Then
                fw.DeleteFile(pFullPath, False)
            End If

            'ファイルのオープン
            ts = fw.OpenTextFile(pFullPath, Scripting.IOMode.ForAppending, True, Scripting.Tristate.TristateFalse)

            'タイトル行を出力する場合、タイトルを作成する
            If pHeader Then
                ts.WriteLine(wCsvLine)
            End If

            ' The key column is always selected first, even when it is not listed, because the
            ' child query below needs REC1(pCC_Exception_01). Rows come out in key order.
            wSql = "SELECT " & pCC_Exception_01 & "," & wCsvText & " "

            wSql = wSql & "FROM " & pTblName1 & " "
            wSql = wSql & "ORDER BY " & pCC_Exception_01

            cmd = New OdbcCommand(wSql, pCONN1)

            'データリーダー取得
            REC1 = cmd.ExecuteReader

            Try
                While REC1.Read = True
                    '低層の物件コードの取得
                    If wCsvText2 <> "" Then
                        wSql2 = "SELECT " & wCsvText2 & " "
                        wSql2 = wSql2 & "FROM " & pTblName2 & " "
                        wSql2 = wSql2 & "WHERE " & pCC_Exception_01 & " = ? "
                        wSql2 = wSql2 & "ORDER BY " & pCC_Exception_02

                        cmd2 = New OdbcCommand(wSql2, pCONN2)
                        ' Binds the current parent's key, so the child rows come out in branch
                        ' order for that parent only.
                        cmd2.Parameters.AddWithValue("@" & pCC_Exception_01, REC1(pCC_Exception_01))

                        REC2 = cmd2.ExecuteReader

                        Try
                            ' A parent with no child rows still gets one line, with its table-2
                            ' fields left empty.
                            If REC2.HasRows = True Then
                                While REC2.Read = True
                                    wCsvLine = OutPutCsvText(wItemCnt, wCsvField, pKugiri)
                                    ts.WriteLine(wCsvLine)
                                End While
                            Else
                                wCsvLine = OutPutCsvText(wItemCnt, wCsvField, pKugiri, False)
                                ts.WriteLine(wCsvLine)
                            End If
                        Finally
                            REC2.Close()
                            cmd2.Dispose()
                        End Try
                    Else
                        wCsvLine = OutPutCsvText(wItemCnt, wCsvField, pKugiri)
                        ts.WriteLine(wCsvLine)
                    End If
                End While

                Return ""
            Finally
                REC1.Close()
            End Try

        Catch e1 As OdbcException
            Return e1.Message
        Catch eEx As Exception
            Return eEx.Message
        Finally
            ' ts stays Nothing when the failure happened before the file was opened.
            If Not ts Is Nothing Then
                ts.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds one CSV line from the current REC1 row and, when pHeya is True, the current REC2 row,
    ''' looked up by column name. Only quoted Char fields get delimiters. With pKugiri 0 they first
    ''' pass through ComFunc.CheckDelimiter with the double quote. An item whose digit is neither 1
    ''' nor 2 still yields an empty field.
    ''' </summary>
    Private Function OutPutCsvText(ByVal pItemCnt As Integer, ByVal pField(,) As String, ByVal pKugiri As Integer, Optional ByVal pHeya As Boolean = True) As String

        Dim ii As Integer
        Dim wKugiri1 As String = "'"
        Dim wKugiri2 As String = """"
        Dim wCsvLine As String = ""
        Dim wKugiri As String
        Dim wSign As String = ""

        For ii = 0 To pItemCnt - 1
            Select Case pField(2, ii)
                Case "Char"
                    Select Case pKugiri
                        Case 0
                            wKugiri = wKugiri2
                        Case 1
                            wKugiri = wKugiri1
                        Case 2
                            wKugiri = ""
                    End Select
                Case "Date"
                    wKugiri = ""
                Case "Num"
                    wKugiri = ""

            End Select

            Select Case pField(1, ii)
                Case "1"
                    If pField(2, ii) = "Char" And pKugiri = 0 Then
                        '文字属性　かつ　ダブルクォート区切りの時
                        wCsvLine = wCsvLine & wSign & wKugiri & ComFunc.CheckDelimiter(ComFunc.NVL(REC1.Item(pField(0, ii)), ""), """") & wKugiri
                    Else
                        wCsvLine = wCsvLine & wSign & wKugiri & ComFunc.NVL(REC1.Item(pField(0, ii)), "") & wKugiri
                    End If

                Case "2"
                    If pHeya = True Then
                        '文字属性　かつ　ダブルクォート区切りの時
                        If pField(2, ii) = "Char" And pKugiri = 0 Then
                            wCsvLine = wCsvLine & wSign & wKugiri & ComFunc.CheckDelimiter(ComFunc.NVL(REC2.Item(pField(0, ii)), ""), """") & wKugiri
                        Else
                            wCsvLine = wCsvLine & wSign & wKugiri & ComFunc.NVL(REC2.Item(pField(0, ii)), "") & wKugiri
                        End If
                    Else
                        ' With pHeya False each table-2 field is written as an empty value between
                        ' its delimiters, e.g. "" in double-quote mode.
                        wCsvLine = wCsvLine & wSign & wKugiri & "" & wKugiri
                    End If
            End Select

            wSign = ","
        Next

        Return wCsvLine

    End Function

    ''' <summary>
    ''' Replaces the definition p_DBName of kind p_DBKey in one transaction: delete the existing
    ''' rows, then, unless p_Del is True, insert the plst1 items as full padded strings into 項目1
    ''' onward. p_Del True only deletes. Returns "" or the message after rolling back.
    ''' </summary>
    Public Function SaveField(ByVal plst1 As ListBox, ByVal p_DBKey As String, ByVal p_DBName As String, _
        ByVal p_Del As Boolean, ByVal pCONN As OdbcConnection) As String

        Dim ii As Integer
        Dim wItemCnt As Integer = plst1.Items.Count
        Dim wSql As String = ""
        Dim wTran As OdbcTransaction
        Dim cmd As OdbcCommand
        Dim wFields As String
        Dim wValues As String

        Try
            cmd = pCONN.CreateCommand()
            wTran = pCONN.BeginTransaction()
            cmd.Transaction = wTran

            'CSV表示項目テーブルの削除
            wSql = "DELETE * FROM CSV表示項目 WHERE 定義名= ? AND 種別 = ?"

            '================ＤＢアクセス==================================================
            'コマンドの設定
            cmd.CommandText = wSql
            cmd.Parameters.AddWithValue("@定義名", p_DBName)
            cmd.Parameters.AddWithValue("@種別", p_DBKey)
            '実行 
            cmd.ExecuteNonQuery()
            '================================================================================

            If p_Del = False Then
                ' The command is reused, so the delete's parameters are cleared. The two new ones
                ' bind in order to the two ? placeholders, because ODBC binds by position.
                cmd.Parameters.Clear()
                wFields = "定義名,種別,更新日"
                ' The update time goes in as a # literal made from Now's string form. SetPullDown
                ' sorts on it.
                wValues = "?,?, #" & Now() & "#"
                cmd.Parameters.AddWithValue("@定義名", p_DBName)
                cmd.Parameters.AddWithValue("@種別", p_DBKey)
                ' All pCC_DefMax item columns are always listed. Slots beyond the list count get
                ' Null, and list items past that limit are not saved.
                For ii = 0 To pCC_DefMax - 1
                    wFields = wFields & ",項目" & ii + 1
                    If ii < wItemCnt Then
                        wValues &= ",'" & Replace(plst1.Items(ii), "'", "''") & "'"
                    Else
                        wValues = wValues & ",Null"
                    End If
                Next

                'SQL文設定
                cmd.CommandText = "INSERT INTO  CSV表示項目 (" & wFields & ") VALUES (" & wValues & ")"
                'SQL文実行
                cmd.ExecuteNonQuery()

            End If

            wTran.Commit()

            Return ""

        Catch e1 As OdbcException
            wTran.Rollback()
            Return e1.Message
        Catch eEx As Exception
            wTran.Rollback()
            Return eEx.Message
        End Try

    End Function

    ''' <summary>
    ''' Moves the selected plst1 item to the end of plst2. With pFlg = 1 the pinned default field
    ''' cannot be moved. Nothing happens when plst1 is empty or has no selection.
    ''' </summary>
    Public Shared Sub SetOne(ByVal plst1 As ListBox, ByVal plst2 As ListBox, Optional ByVal pFlg As Integer = 0)
        Dim wCnt1 As Integer = plst1.Items.Count

        '移動元が空かチェック
        If wCnt1 = 0 Then
            Exit Sub
        End If

        '選択項目があるかチェック
        Dim wIndex As Integer = plst1.SelectedIndex
        If wIndex = -1 Then
            Exit Sub
        End If

        Dim wItem As String = plst1.SelectedItem

        'フラグ==1 移動不可チェック
        If pFlg = 1 Then
            ' Compares the bare name, with the table digit and padding removed.
            If pCC_Default_01 = Trim(Strings.Left(wItem, Len(wItem) - 1)) Then
                MsgBox("選択した項目は移動できません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        '項目の移動
        plst1.Items.Remove(wItem)
        plst2.Items.Add(wItem)

        ' Keeps the selection at the same index, which now shows the next item. If the last item
        ' was removed, it steps back one; for example, removing index 2 of 3 selects 1.
        If wCnt1 > 1 Then
            If wCnt1 - 1 = wIndex Then
                wIndex = wIndex - 1
            End If
            plst1.SelectedIndex = wIndex
        End If

        '移動先がない状態で項目が移されたら、１項目目を選択状態に
        If plst2.SelectedIndex = -1 Then
            plst2.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Moves every plst1 item to plst2. With pFlg = 1 the pinned default field stays behind. Items
    ''' are added in order first, then removed from the end backward, so each removal leaves the
    ''' indices still to be visited unchanged.
    ''' </summary>
    Public Shared Sub SetAll(ByVal plst1 As ListBox, ByVal plst2 As ListBox, Optional ByVal pFlg As Integer = 0)
        Dim ii As Integer
        Dim wCnt1 As Integer = plst1.Items.Count

        '移動元が空かチェック
        If wCnt1 = 0 Then
            Exit Sub
        End If

        'フラグ==0 項目の全移動
        If pFlg = 0 Then
            For ii = 0 To wCnt1 - 1
                plst2.Items.Add(plst1.Items(ii))
            Next
            plst1.Items.Clear()

            'フラグ==1 移動不可項目指定あり
        ElseIf pFlg = 1 Then
            '項目の移動
            For ii = 0 To wCnt1 - 1
                '移動不可ではない項目を移動
                If pCC_Default_01 <> Trim(Strings.Left(plst1.Items(ii), Len(plst1.Items(ii)) - 1)) Then
                    plst2.Items.Add(plst1.Items(ii))
                End If
            Next

            '移動した項目を削除
            For ii = wCnt1 - 1 To 0 Step -1
                If pCC_Default_01 <> Trim(Strings.Left(plst1.Items(ii), Len(plst1.Items(ii)) - 1)) Then
                    plst1.Items.Remove(plst1.Items(ii))
                End If
            Next
        End If

        '移動先がない状態で項目が移されたら、１項目目を選択状態に
        If plst2.SelectedIndex = -1 Then
            plst2.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected item up one place. It removes every item from wIndex - 1 to the end and
    ''' adds them back reordered. Example: A, B, C, D with C selected gives wStr = C, B, D and the
    ''' list A, C, B, D, with index 1 selected.
    ''' </summary>
    Public Shared Sub SetUp(ByVal plst1 As ListBox)
        Dim ii As Integer
        Dim wCnt1 As Integer = plst1.Items.Count
        Dim wStr() As String
        Dim jj As Integer

        '移動元が空かチェック
        If wCnt1 = 0 Then
            Exit Sub
        End If

        Dim wIndex As Integer = plst1.SelectedIndex

        '選択項目がない場合処理を終了
        If wIndex = -1 Then
            Exit Sub
        End If

        '先頭項目を選択している場合処理を終了
        If wIndex = 0 Then
            Exit Sub
        End If

        Dim wNowItem As String = plst1.Items(wIndex)

        ' wStr gets wCnt1 - wIndex + 1 slots, one for each removed item. Slots 0 and 1 hold the
        ' swapped pair, and the remaining items fill the array from the top as jj counts down.
        jj = wCnt1 - wIndex
        ReDim wStr(jj)

        For ii = wCnt1 - 1 To wIndex - 1 Step -1
            Select Case ii
                '上に移動する項目
                Case wIndex - 1
                    wStr(1) = plst1.Items(ii)
                    '選択されていた項目
                Case wIndex
                    wStr(0) = wNowItem
                    '移動を行わない項目
                Case Else
                    wStr(jj) = plst1.Items(ii)
            End Select
            plst1.Items.RemoveAt(ii)
            jj = jj - 1
        Next

        plst1.Items.AddRange(wStr)
        '上に移動した項目を選択
        plst1.SelectedIndex = wIndex - 1

    End Sub

    ''' <summary>
    ''' Moves the selected item down one place using the same remove-and-re-add method. Example: A,
    ''' B, C, D with B selected gives wStr = C, B, D and the list A, C, B, D, with index 2 selected.
    ''' </summary>
    Public Shared Sub SetDown(ByVal plst1 As ListBox)
        Dim ii As Integer
        Dim wCnt1 As Integer = plst1.Items.Count
        Dim wStr() As String
        Dim jj As Integer

        '移動元が空かチェック
        If wCnt1 = 0 Then
            Exit Sub
        End If

        Dim wIndex As Integer = plst1.SelectedIndex

        '選択項目がない場合処理を終了
        If wIndex = -1 Then
            Exit Sub
        End If

        '終端項目を選択している場合処理を終了
        If wIndex = wCnt1 - 1 Then
            Exit Sub
        End If

        Dim wNowItem As String = plst1.Items(wIndex)

        ' wStr gets wCnt1 - wIndex slots, one for each item from wIndex to the end.
        jj = wCnt1 - wIndex - 1
        ReDim wStr(jj)

        For ii = wCnt1 - 1 To wIndex Step -1
            Select Case ii
                '下に移動する項目
                Case wIndex + 1
                    wStr(0) = plst1.Items(ii)
                    '選択されていた項目
                Case wIndex
                    wStr(1) = wNowItem
                    '移動を行わない項目
                Case Else
                    wStr(jj) = plst1.Items(ii)
            End Select
            plst1.Items.RemoveAt(ii)
            jj = jj - 1
        Next

        plst1.Items.AddRange(wStr)
        '下に移動した項目を選択
        plst1.SelectedIndex = wIndex + 1

    End Sub

    ''' <summary>
    ''' Returns the chosen existing CSV path, or "" if the dialog is cancelled. The dialog starts in
    ''' pCB_CsvPath from the base class.
    ''' </summary>
    Public Function OpenFile() As String
        'OpenFileDialogクラスのインスタンスを作成
        Dim ofd As New OpenFileDialog
        Dim strFullPath As String = ""

        ofd.Title = "取込むCSVファイルを選択してください"
        'はじめに表示されるフォルダを指定する
        ofd.InitialDirectory = pCB_CsvPath & "\"
        '[ファイルの種類]に表示される選択肢を指定する
        ofd.Filter = "CSVファイル(*.csv)|*.csv"
        'はじめのファイル名を指定する
        ofd.FileName = ""
        '[ファイルの種類]ではじめに選択されるものを指定する
        ofd.FilterIndex = 1
        'ダイアログを閉じる前に現在のディレクトリを復元するようにする
        ofd.RestoreDirectory = True
        '存在しないファイルの名前が指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        ofd.CheckFileExists = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        ofd.CheckPathExists = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたファイル名を取得する
            strFullPath = ofd.FileName
        End If

        ofd.Dispose()
        Return strFullPath

    End Function

    ''' <summary>
    ''' Returns the chosen save path, or "" if cancelled. Overwrite confirmation happens in the
    ''' dialog, before OutPutCsv deletes the existing file.
    ''' </summary>
    Public Function SaveFile() As String
        Dim strFullPath As String = ""

        '保存ダイアログボックスを表示
        Dim sfd As New SaveFileDialog

        sfd.Title = "保存先とファイル名を指定してください"
        'はじめに表示されるフォルダを指定する
        sfd.InitialDirectory = pCB_CsvPath & "\"
        '　　[ファイルの種類]に表示される選択肢を指定する
        sfd.Filter = "CSVファイル(*.csv)|*.csv"
        'はじめのファイル名を指定する
        sfd.FileName = ""
        '　　[ファイルの種類]ではじめに選択されるものを指定する
        sfd.FilterIndex = 1
        '　　ダイアログを閉じる前に現在のディレクトリを復元するようにする
        sfd.RestoreDirectory = True
        '　　既に存在するファイル名を指定したとき警告する
        'デフォルトでTrueなので指定する必要はない
        sfd.OverwritePrompt = True
        '　　存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        sfd.CheckPathExists = True

        'ダイアログを表示する
        If sfd.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたファイル名を取得する
            strFullPath = sfd.FileName
        End If

        sfd.Dispose()
        Return strFullPath

    End Function

End Class
