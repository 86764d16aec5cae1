Option Strict Off
Option Explicit On

Imports jp.co.act.common
Imports jp.co.act.common.COM_FUNC
Imports VB = Microsoft.VisualBasic

Partial Public Class SuperLinks
    Inherits comMDIForm

    ''' <summary>
    ''' Shows the database-selection dialog seeded with rows 44 to 46 (database name and two keys)
    ''' of part pPos. If the dialog's cancel flag is set, it returns without touching anything.
    ''' Otherwise it writes the chosen values to that part and to the selected text parts, and
    ''' rebuilds their text.
    ''' </summary>
    Public Sub openDbForm( _
        ByVal pOwner As Object, _
        ByVal pObj As MainCanbus, _
        ByVal pPos As Integer)
        Dim dbName As String
        Dim key1 As String
        Dim key2 As String
        Dim canSw As Boolean

        ' frm is typed Object, so the getter calls below are late-bound; Option Strict Off allows
        ' this.
        Dim frm As Object = New openMentForm( _
            CStr(NVL(pObj.Def(44, pPos), "")), _
            CStr(NVL(pObj.Def(45, pPos), "")), _
            CStr(NVL(pObj.Def(46, pPos), "")), _
            pOwner)
        frm.ShowInTaskbar = False
        frm.ShowDialog(Me)

        ' The results are read before Dispose, because the getters need the form instance to still
        ' exist.
        dbName = frm.getDbName()
        key1 = frm.getDbKey1()
        key2 = frm.getDbKey2()
        canSw = frm.getCanSW()
        frm.Dispose()
        frm = Nothing

        If canSw Then
            Return
        End If

        pObj.Def(44, pPos) = dbName
        pObj.Def(45, pPos) = key1
        pObj.Def(46, pPos) = key2

        Dim idx As Integer
        ' Covers G_CurParts indices 0 through UBound-1. Only parts of type TX are synced. A part's
        ' rows 44 to 46 are overwritten only when one of them differs, but its text info is
        ' rebuilt either way.
        For idx = 0 To UBound(pObj.G_CurParts) - 1
            If (getDefType("R", pObj.Def, CInt(pObj.G_CurParts(idx))) = "TX") Then
                If (dbName <> NVL(pObj.Def(44, pObj.G_CurParts(idx)), "") _
                    Or key1 <> NVL(pObj.Def(45, pObj.G_CurParts(idx)), "") _
                    Or key2 <> NVL(pObj.Def(46, pObj.G_CurParts(idx)), "")) Then

                    pObj.Def(44, pObj.G_CurParts(idx)) = dbName
                    pObj.Def(45, pObj.G_CurParts(idx)) = key1
                    pObj.Def(46, pObj.G_CurParts(idx)) = key2
                End If
                editTextInfo(pObj, pObj.G_CurParts(idx), _
                setTextInfo(pObj, pObj.G_CurParts(idx)))
            End If
        Next
        setDbdata(pObj, dbName, key1, key2)
        ' A second pass over the same TX parts recomputes their text info after setDbdata has run.
        For idx = 0 To UBound(pObj.G_CurParts) - 1
            If (getDefType("R", pObj.Def, CInt(pObj.G_CurParts(idx))) = "TX") Then
                editTextInfo(pObj, pObj.G_CurParts(idx), _
                setTextInfo(pObj, pObj.G_CurParts(idx)))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads the CSV in two parts. The first record becomes the company table tCsvJisyaDt, keyed by
    ''' the tMn1 headers. Each later record becomes one Hashtable in tCsvBukkenDt, keyed by the tMn2
    ''' headers. It returns the number of property records. For example, one company row plus two
    ''' property rows returns 2. An empty path returns 0.
    ''' </summary>
    Public Function InPutSellatraCsv(ByVal pFullPath As String) As Integer
        Dim iCnt As Integer
        Dim iSeg As Integer
        Dim tCsvText As String

        InPutSellatraCsv = 0

        Dim tMn1() As Object = New Object() _
            {"免許番号", "商号", "店舗名", "郵便番号", _
            "所在地１", "建物名", "電話番号1", "ＦＡＸ番号"}
        Dim tMn2() As Object = New Object() _
            {"物件種目", "物件名称", "所在地１", "所在地２", _
            "市区町村", "都道府県", "沿線１", "駅１", "最寄駅１", _
            "最寄駅２", "徒歩１", "バス１", "バス停１", "停歩１", _
            "建物構造", "階建", "階建_地下", "築年_年", "物件番号", _
            "部屋番号", "部屋の階", "間取", "間取内訳", "賃料", "管理費", _
            "共益費", "駐車場料金", "礼金", "礼金_単位", "敷金", "敷金_単位", _
            "更新料", "更新料_単位", "敷引", "敷引_単位", "償却金", "保証金", _
            "権利金", "加入保険", "火災保険料", "建物専有面積・ｍ2", "建物専有面積・坪", _
            "バルコニー面積", "契約期間_年", "引渡条件", "現況", "設備詳細", "設備備考", _
            "備考", "取引態様", "物件公開日", "手数料負担割合_貸主", "手数料負担割合_借主", _
            "手数料分配割合_元付", "手数料分配割合_客付", "ファイル名１", "ファイル名２"}
        If DANGOMODE = "ICAN" Then

        End If

        '更新した編集フィールドを追加します
        ReDim Preserve tMn2(tMn2.Length)
        ' ReDim Preserve tMn2(tMn2.Length) grew the array by one element, so this fills the new
        ' last slot.
        tMn2(tMn2.Length - 1) = "部屋管理No"

        ' DBColChin and DBColComp are 1-based copies of the header lists. Index 0 holds "", so
        ' column n maps to header n-1.
        ReDim DBColChin(tMn2.Length)
        DBColChin(0) = ""
        For iSeg = 0 To tMn2.Length - 1
            DBColChin(iSeg + 1) = tMn2(iSeg)
        Next
        'DBFIELDメモリ作成
        ReDim DBColComp(tMn1.Length)
        DBColComp(0) = ""
        For iSeg = 0 To tMn1.Length - 1
            DBColComp(iSeg + 1) = tMn1(iSeg)
        Next

        '建物配列のエリア確保
        ReDim Preserve tCsvBukkenDt(0)
        If pFullPath.Length <= 0 Then
            Exit Function
        End If

        Dim iRowGrp As Integer = 0
        Dim iVbrow As Integer
        Dim iItemCnt As Integer = tMn1.Length

        Dim iFi As Integer = FreeFile()
        Dim tCol() As String
        Try
            Dim tTXT As String
            'ファイルをオープンする
            FileOpen(iFi, pFullPath, OpenMode.Input, OpenAccess.Read)
            '終端までデータを読み込む
            Do Until EOF(iFi)
                ' Only the first record uses the shorter company column count. Every later record
                ' expects the tMn2 count.
                If iRowGrp > 0 Then
                    iItemCnt = tMn2.Length
                End If
                tCol = getLineInput(iFi, iItemCnt)
                If tCol.Length > 0 Then
                    If iRowGrp = 0 Then
                        tCsvJisyaDt = New Hashtable
                        For iVbrow = 0 To iItemCnt - 1
                            tCsvJisyaDt.Add(tMn1(iVbrow), CStr(tCol(iVbrow)))
                        Next
                    Else
                        ' The array is always kept one slot longer than the stored rows, and each
                        ' row is stored at iRowGrp-1. For example, the third record (iRowGrp=2)
                        ' resizes to length 3 and fills index 1, leaving the last slot empty. This
                        ' is why Length-1 counts the rows.
                        ReDim Preserve tCsvBukkenDt(iRowGrp)
                        tCsvBukkenDt(iRowGrp - 1) = New Hashtable
                        For iVbrow = 0 To iItemCnt - 1
                            tCsvBukkenDt(iRowGrp - 1).Add(tMn2(iVbrow), CStr(tCol(iVbrow)))
                        Next
                    End If
                    iRowGrp = iRowGrp + 1
                End If
            Loop
        Finally
            ' Runs even when a record has fewer fields than expected and indexing throws. The file
            ' is still closed and the return value set, and the exception still propagates.
            FileClose(iFi)
            InPutSellatraCsv = tCsvBukkenDt.Length - 1

        End Try
    End Function
    ''' <summary>
    ''' Reads one logical CSV record. While CheckCrlf reports the record incomplete (a quoted field
    ''' continuing past a line break), it appends the next physical line joined by CRLF. It stops at
    ''' end of file even if the record is still open.
    ''' </summary>
    Public Function getLineInput(ByVal iFileNumber As Integer, _
    ByVal iColsCount As Integer) As String()

        Dim lineEnd As Boolean = False
        Dim s As String = LineInput(iFileNumber)
        lineEnd = CheckCrlf(s, iColsCount)
        Do While Not lineEnd
            If EOF(iFileNumber) Then
                Exit Do
            End If
            Dim line As String = LineInput(iFileNumber)
            s = s & vbCrLf & line
            lineEnd = CheckCrlf(s, iColsCount)
        Loop
        ' A single trailing comma is removed first, so SplitCSVString does not add an extra empty
        ' field for it.
        If Microsoft.VisualBasic.Right(s, 1) = "," Then
            s = s.Substring(0, s.Length - 1)
        End If
        Return SplitCSVString(s)
    End Function

    ''' <summary>
    ''' Decides whether pTextLine holds a complete record. It scans for quote-comma separators, up
    ''' to pItemCnt-1 of them, then checks the text after the last one. The record is complete when
    ''' that remainder starts and ends with a quote and is longer than one character.
    ''' </summary>
    Public Function CheckCrlf(ByVal pTextLine As String, _
                             ByVal pItemCnt As Integer) _
                             As Boolean
        Dim iCnt As Integer
        Dim i As Integer
        Dim k As Integer
        Dim tText As String
        Dim tQuote As String
        Dim tHitQuote As String
        Dim tComma As String
        Dim tMoji As String
        Dim tMoji1 As String
        Dim tMoji2 As String

        iCnt = 0 : i = 0 : k = 0
        tQuote = Chr(34)
        tHitQuote = ""
        tComma = ","
        tText = pTextLine
        ' Example with pItemCnt=3 and text "a","b","c. Separators are found at indices 2 and 6,
        ' and k ends at 8. Mid(text, 9) is "c, which lacks a closing quote, so the result is False
        ' and another line is read.
        Do While (i <> -1)
            i = tText.IndexOf(tQuote & tComma, k)
            If i < 0 Then
                Exit Do
            End If
            k = i + Len(tQuote & tComma)
            tHitQuote = tQuote

            ' k is a 0-based index, so k+1 is the matching 1-based Mid position just after the
            ' separator.
            tMoji = Microsoft.VisualBasic.Mid(tText, k + 1)
            iCnt = iCnt + 1
            If iCnt >= pItemCnt - 1 Then
                Exit Do
            End If
        Loop
        ' When no separator is found, the whole text is tested as a single field.
        If iCnt = 0 And tQuote <> "" Then
            tHitQuote = tQuote
            tMoji = Microsoft.VisualBasic.Mid(tText, 1)
        End If

        If tHitQuote <> "" Then
            tMoji1 = Microsoft.VisualBasic.Left(tMoji, 1)
            tMoji2 = Microsoft.VisualBasic.Right(tMoji, 1)
            ' A remainder ending in quote-comma counts as ending in a quote, which allows a
            ' trailing separator.
            If tMoji2 = "," Then
                If tQuote + "," = Microsoft.VisualBasic.Right(tMoji, 2) Then
                    tMoji2 = tQuote
                End If
            End If
            If tMoji1 = tMoji2 And tMoji1 = tHitQuote And Len(tMoji) > 1 Then
                'QuoteがEOLとして機能している
                Return True
            End If
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Splits on commas that fall outside quotes. Every double quote toggles inEscape. One pair of
    ''' surrounding quotes is stripped from a field, but inner doubled quotes are kept as they are.
    ''' Example: a,"b,c" gives a and b,c. An empty string gives one empty field.
    ''' </summary>
    Public Function SplitCSVString(ByVal str As String) As String()
        If (str Is Nothing) Then
            Throw (New ArgumentNullException("str"))
        End If

        Dim ch As Char
        Dim index As Integer = 0
        Dim count As Integer
        Dim top As Integer
        Dim inEscape As Boolean = False
        Dim result As New ArrayList
        Dim strMid As String

        count = str.Length
        top = 0
        ch = Chr(0)
        inEscape = False

        While (index < count)
            ch = str.Chars(index)
            If ((inEscape = False) AndAlso (ch = ","c)) Then
                strMid = str.Substring(top, index - top)
                If (strMid.StartsWith("""") AndAlso strMid.EndsWith("""")) Then
                    strMid = strMid.Substring(1, strMid.Length - 2)
                End If

                result.Add(strMid)
                top = (index + 1)
            ElseIf (ch = """"c) Then
                inEscape = Not inEscape
            End If

            index = (index + 1)
        End While
        ' A comma as the last character adds a final empty field. If the text ends inside an open
        ' quote, the pending last field is not added.
        If (ch = ","c) Then
            result.Add("")
        ElseIf (inEscape = False) Then
            strMid = str.Substring(top, index - top)
            If (strMid.StartsWith("""") AndAlso strMid.EndsWith("""")) Then
                strMid = strMid.Substring(1, strMid.Length - 2)
            End If

            result.Add(strMid)
        End If
        Return result.ToArray(GetType(String))
    End Function
    ''機能		: CSVデータを建物配置に書き込む
    ''入力データ項目	: pObj
    Public Sub setCsvdata(ByVal pObj As MainCanbus)
        Dim Etbl As Hashtable
        Dim Eck As String
        Dim i As Integer
        Dim vbcol As Integer
        Dim itm As Integer
        Dim key As String
        Dim vbrow As Integer
        Dim rowIdx As Integer

        vbcol = UBound(pObj.Def, 2)
        vbrow = 0
        Etbl = New Hashtable

        For itm = 0 To vbcol - 1
            i = pObj.DefNo(itm)
            If Not IsNothing(pObj.Def(0, i)) Then
                If (getDefType("R", pObj.Def, i) = "TX" Or getDefType("R", pObj.Def, i) = "PI") And _
                    CStr(NVL(pObj.Def(43, i), "")) <> "" And _
                    CStr(NVL(pObj.Def(44, i), "")) <> "" And _
                    CStr(NVL(pObj.Def(47, i), "")) <> "" Then
                    Eck = CStr(NVL(pObj.Def(44, i), ""))
                    ' Parts marked as the company take their value from the single company record,
                    ' and only when the column exists.
                    If Eck = "自社" Then
                        If tCsvJisyaDt.ContainsKey(pObj.Def(47, i)) Then
                            pObj.Def(36, i) = _
                                NVL(tCsvJisyaDt(pObj.Def(47, i)), "")
                        End If
                    Else
                        ' Distinct row-43 values are mapped to consecutive CSV rows in the order
                        ' they are first met. For example, values A, B, A map to rows 0, 1, 0.
                        key = CStr(NVL(pObj.Def(43, i), 0))
                        If Not Etbl.ContainsKey(key) Then
                            'ＣＳＶ行共通
                            Etbl.Add(key, vbrow)
                            rowIdx = vbrow
                            vbrow = vbrow + 1
                        Else
                            rowIdx = CInt(Etbl(key))
                        End If

                        ' From here on, a failing statement (for instance a missing source file)
                        ' is skipped and the loop continues with the next statement.
                        On Error Resume Next

                        ' Groups beyond the number of loaded rows are left unchanged. An absent
                        ' column key yields Nothing, which NVL turns into "".
                        If rowIdx < tCsvBukkenDt.Length Then
                            If getDefType("R", pObj.Def, i) = "TX" Then
                                pObj.Def(36, i) = _
                                            NVL(tCsvBukkenDt(rowIdx) _
                                            (pObj.Def(47, i)), "")
                            Else
                                ' For picture parts, the CSV value is a source file path. Its size
                                ' goes into row 31 and the file is copied to the path held in row
                                ' 30.
                                Dim fileName As String = CStr(NVL(tCsvBukkenDt(rowIdx) _
                                            (pObj.Def(47, i)), ""))
                                pObj.Def(31, i) = _
                                    getFileLength(fileName)
                                FileCopy(fileName, CStr(pObj.Def(30, i)))
                            End If
                        End If
                    End If

                End If
            End If
        Next
        pObj._fileName = getSellatraModeTargetFileName()

    End Sub
    '機能		: 指定したファイルサイズを取得します
    '入力データ項目	: pFileName
    '出力データ項目	: 読み込んだファイルのサイズ
    Public Function getFileLength(ByVal pFileName As String) As Long
        ' An empty name returns 0. Otherwise the size comes from FileInfo.Length, which throws if
        ' the file does not exist.
        Dim Len As Long = 0
        If (pFileName.Length > 0) Then
            Dim fi As System.IO.FileInfo = New System.IO.FileInfo(pFileName)
            Len = fi.Length
            fi = Nothing
        End If
        getFileLength = Len
    End Function
    ''' <summary>
    ''' Converts the text to narrow characters and takes its ASCII bytes. It walks the bytes from
    ''' last to first and appends each one, plus one, as hex. Example: "AB" becomes 43 then 42,
    ''' giving "4342".
    ''' </summary>
    Public Function getEncryptedData(ByVal inputStr As String) As String
        Dim tgtData As String = VB.StrConv(inputStr, VB.VbStrConv.Narrow)
        Dim ctr As Integer = tgtData.Length

        Dim tgtByte(ctr - 1) As Byte
        tgtByte = System.Text.Encoding.ASCII.GetBytes(tgtData)

        Dim retStr As String = Nothing
        Dim i As Integer
        For i = 0 To ctr - 1
            retStr += Hex(tgtByte(ctr - 1 - i) + 1)
        Next

        getEncryptedData = retStr
    End Function

    ''' <summary>
    ''' Reverses getEncryptedData. It reads two-character hex pairs from the end of the string
    ''' backwards and subtracts one from each. Example: "4342" reads 42 then 43, giving "AB". An
    ''' empty input returns "".
    ''' </summary>
    Public Function getUncryptedData(ByVal inputStr As String) As String
        Dim ret As String
        Dim i As Integer
        Dim iMsgLen As Integer

        iMsgLen = Len(inputStr)
        If iMsgLen <= 0 Then
            ret = ""
            GoTo CleanUp
        End If

        For i = 0 To iMsgLen - 1 Step 2
            ret &= Chr(Val("&H" & Mid(inputStr, (iMsgLen - 1 - i), _
                2)) - 1)
        Next

CleanUp:
        getUncryptedData = ret
    End Function
End Class

''' <summary>
''' Holds three integer sort keys plus pos, the item's original position, which takes no part in
''' comparisons.
''' </summary>
Public Class SortClass
    Implements IComparable

    Public key1, key2, key3 As Integer
    Public pos As Integer
    Public Sub New(ByVal pKey1 As Integer, _
            ByVal pKey2 As Integer, ByVal pKey3 As Integer, _
            ByVal pPos As Integer)
        pos = pPos
        key1 = pKey1
        key2 = pKey2
        key3 = pKey3
    End Sub
    ''' <summary>
    ''' Orders ascending by key1, then key2, then key3, and returns 0 only when all three match.
    ''' Example: (1,2,3) compared with (1,2,5) returns -1.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer _
            Implements System.IComparable.CompareTo
        If key1 < CType(obj, SortClass).key1 Then
            Return -1
        ElseIf key1 = CType(obj, SortClass).key1 Then
            If key2 < CType(obj, SortClass).key2 Then
                Return -1
            ElseIf key2 > CType(obj, SortClass).key2 Then
                Return 1
            Else
                If key3 < CType(obj, SortClass).key3 Then
                    Return -1
                ElseIf key3 > CType(obj, SortClass).key3 Then
                    Return 1
                End If
            End If
            Return 0
        Else
            Return 1
        End If
    End Function

End Class
