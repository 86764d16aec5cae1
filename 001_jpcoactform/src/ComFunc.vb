''' <summary>
''' Shared helpers for YYYYMMDD date text, Shift_JIS character-width classification, null defaulting
''' and quote doubling. The converters and part getters cut the string at fixed positions without
''' checking it, so whether the text is a real date is decided separately by CheckYMD.
''' </summary>
Public Class ComFunc
    '文字サイズ
    Public Shared CHAR_Wide As Integer = -1 '全角文字
    Public Shared CHAR_Narrow As Integer = 1 '半角文字
    Public Shared CHAR_Mix As Integer = 0 '半角文字+全角文字

    ' YYYYMMDDの形式をYYYY.MM.DD形式に変換する
    ' ※引数に値が無いときは引数にスペースを設定する
    Public Shared Function ConvYMD(ByVal pIn1 As String) As String
        If pIn1 Is Nothing Then
            Return "    .  .  "
        ElseIf Len(pIn1) <= 0 Or Len(pIn1) > 8 Then
            Return "    .  .  "
        Else
            Return Left(pIn1, 4) & "." & Mid(pIn1, 5, 2) & "." & Right(pIn1, 2)
        End If
    End Function

    ' YYYYMMDDの形式をYYYY/MM/DD形式に変換する（文字列指定可能）
    ' ※引数に値が無いときは引数にスペースを設定する
    Public Shared Function ConvYMD(ByVal pIn1 As String, ByVal pIn2 As String) As String
        If pIn1 Is Nothing Then
            Return Space(4) & pIn2 & Space(2) & pIn2 & Space(2)
        ElseIf Len(pIn1) <= 0 Or Len(pIn1) > 8 Then
            Return Space(4) & pIn2 & Space(2) & pIn2 & Space(2)
        Else
            ' Same slicing with a caller-chosen separator: "20240315" with "/" gives "2024/03/15".
            Return Left(pIn1, 4) & pIn2 & Mid(pIn1, 5, 2) & pIn2 & Right(pIn1, 2)
        End If
    End Function

    ' YYYY/MM/DD形式をチェックする
    Public Shared Function CheckYMD(ByVal pY As String, ByVal pM As String, ByVal pD As String) As Boolean
        ' Joins the parts with the 年, 月 and 日 markers and leaves validity to IsDate, so an
        ' impossible day such as 2月30日 returns False.
        If IsDate(pY & "年" & pM & "月" & pD & "日") Then
            Return True
        Else
            Return False
        End If
    End Function

    ' YYYYMMDDの形式をチェックする
    Public Shared Function CheckYMD(ByVal pYmd As String) As Boolean
        Dim dtParsed As Date
        ' IsDate accepts any layout the current culture can parse, such as "2024/03/15";
        ' TryParseExact adds the compact form, so "20240315" also returns True.
        If IsDate(pYmd) OrElse Date.TryParseExact(pYmd, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dtParsed) Then
            Return True
        Else
            Return False
        End If
    End Function

    ' YYYYMMDDの形式からYYYYの部分を取得する
    Public Shared Function GetYYYY(ByVal pYMD As String) As String
        Return Mid(pYMD, 1, 4)
    End Function

    ' YYYYMMDDの形式からMMの部分を取得する
    Public Shared Function GetMM(ByVal pYMD As String) As String
        Return Mid(pYMD, 5, 2)
    End Function

    ' YYYYMMDDの形式からDDの部分を取得する
    Public Shared Function GetDD(ByVal pYMD As String) As String
        Return Mid(pYMD, 7, 2)
    End Function


    ''' <summary>文字入力チェック</summary>
    ''' <returns>結果</returns>
    Public Shared Function IsKanji(ByVal pIn As String) As Integer
        Dim iByteCount As Integer
        Dim iLen As Integer

        'ﾊﾞｲﾄ数を取得 
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' Shift_JIS uses one byte per half-width character and two per full-width: "ab" is 2 bytes
        ' for 2 characters (Narrow), "あい" is 4 for 2 (Wide). An empty string passes the first test
        ' and counts as Wide.
        iByteCount = enc.GetByteCount(pIn)
        iLen = pIn.Length
        If iLen * 2 = iByteCount Then
            Return CHAR_Wide
        ElseIf iLen = iByteCount Then
            Return CHAR_Narrow
        Else
            Return CHAR_Mix
        End If
    End Function

    ''' <summary>NULL判定</summary>
    ''' <returns>結果</returns>
    Public Shared Function NVL(ByVal pIn, ByVal pOut)
        ' 引数の値がNULLの時は指定した値を返す
        If pIn Is Nothing Then
            Return pOut
            ' 変数がNULLの時は指定した値を返す
        ElseIf VarType(pIn) = VariantType.Null Then
            Return pOut
            ' 変数の文字列長が０の時は指定した値を返す
        ElseIf Len(pIn) <= 0 Then
            Return pOut
        Else
            Return pIn
        End If
    End Function

    ''' <summary>指定した文字の位置に文字を挿入</summary>
    ''' <param name="pIn">対象文字列</param>
    ''' <param name="pLiteral">チェック文字</param>
    ''' <returns>変換後文字列</returns>
    Public Shared Function CheckDelimiter(ByVal pIn As String, Optional ByVal pLiteral As String = """") As String
        Dim strChecked As String = pIn
        Dim strFormat As String = ""
        Dim bolFlg As Boolean = False
        Dim iIndex As Integer = 0

        ' VB string equality treats Nothing as "", so a null input is returned unchanged here.
        If strChecked = "" Then
            Return strChecked
        Else
            iIndex = strChecked.IndexOf(pLiteral)

            ' Each pass copies up to and including the found literal, appends a second copy and
            ' resumes after it, so a"b becomes a""b without rescanning.
            Do Until iIndex = -1
                strFormat = strFormat & Left(strChecked, iIndex + 1) & pLiteral
                strChecked = Mid(strChecked, iIndex + 2)
                iIndex = strChecked.IndexOf(pLiteral)
            Loop

            Return strFormat & strChecked
        End If

    End Function

End Class
