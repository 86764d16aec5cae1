' Fills the display text of a canvas's definition items from database records. setDbdata first
' walks the definition table and, for each database-type item, fetches one row from a building or
' member table and optionally one from the matching room table, tagging the pair with a key built
' from classification, database name and both keys. A second pass finds text items that carry the
' same tag and writes a named column into slot 36. That value is formatted by the item's format
' string, converted to a Japanese era, or turned into a ●/○ match marker. openCanbus and
' openCanbusTnp both hand off to openCanbus_core and differ only in the mode string; Option Strict
' Off is what lets pObj.Def be reached late-bound.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Text
Imports System.Data.Odbc
Imports System.Globalization
Imports jp.co.act.common

Partial Public Class SuperLinks
    Inherits comMDIForm

    '指定データから一括表示
    Public Sub setDbdata(ByVal pObj As Object, ByVal pDbName As String, ByVal pKey1 As String, ByVal pKey2 As String)
        ' Def is indexed as (attribute, item), so the upper bound of its second dimension limits
        ' both item loops, which run to iMax - 1.
        Dim iMax As Integer = VB.UBound(pObj.Def, 2)
        Dim iMaxDbdata As Integer = 0

        Dim i As Integer
        Dim iR As Integer
        Dim iRD As Integer
        ' uDbData, uDbData2 and sKeyNum are parallel arrays indexed by fetch number, holding the
        ' first-query row, the second-query row and the tag that links text items to that fetch.
        Dim uDbData As Collections.Hashtable()
        Dim uDbData2 As Collections.Hashtable()
        Dim sKeyNum As String()
        Dim sBunsyo As String
        Dim bSyutoku As Boolean

        Dim bKey1 As String
        Dim bKey2 As String
        Dim bDbName As String

        Dim bCol As Integer
        Dim sKey As String
        Dim sKey2 As String
        Dim sKey4 As String
        Dim sKeta As String
        Dim bCheck As String

        Dim sSeireki As Date
        Dim bFormat As String
        Dim bWareki As System.Globalization.CultureInfo
        Dim bNengou As Object
        Dim souji As String

        ' First pass: query the database for each qualifying DB item and store its rows under the
        ' next fetch number.
        For i = 0 To iMax - 1
            If IsNothing(pObj.Def(0, i)) = False Then
                If getDefType("R", pObj.Def, i) = "DB" Then              'データベースの場合
                    If IsNothing(pObj.Def(44, i)) = False And IsNothing(pObj.Def(43, i)) = False Then           'データベース
                        bKey1 = COM_FUNC.NVL(pObj.Def(45, i), "")            'キー１項目
                        bKey2 = COM_FUNC.NVL(pObj.Def(46, i), "")            'キー２項目
                        bDbName = COM_FUNC.NVL(pObj.Def(44, i), "")             'データベース名
                        bSyutoku = True
                        ' With a database requested, only DB items whose name and both keys equal
                        ' pDbName, pKey1 and pKey2 are fetched; an empty pDbName fetches every DB
                        ' item.
                        If pDbName.Length > 0 Then                          'データベースの指定あれば
                            If pDbName <> bDbName Or pKey1 <> bKey1 Or pKey2 <> bKey2 Then
                                bSyutoku = False
                            End If
                        End If
                        If bSyutoku = True Then
                            ' 自社 is fetched even with an empty key1, and its second query reuses
                            ' the member query.
                            If bKey1 <> "" Or bDbName = "自社" Then         'キー１項目　か　マスタの場合
                                sKey = ""
                                sKey2 = ""
                                Select Case bDbName
                                    Case "売買"
                                        sKey = "select * from 売買_建物 where " & "物件コード=?"
                                        sKey2 = "select * from 売買_部屋 where " & "物件コード=? AND 枝番=?"
                                    Case "賃貸"
                                        sKey = "select * from 賃貸_建物 where " & "物件コード=?"
                                        sKey2 = "select * from 賃貸_部屋 where " & "物件コード=? AND 枝番=?"
                                    Case "自社"
                                        sKey = "select * from T_自社マスタ where " & "会員番号=?"
                                        sKey2 = sKey
                                End Select
                                'データベースから共有データを読み込む
                                ReDim Preserve uDbData(iMaxDbdata + 1)
                                ReDim Preserve uDbData2(iMaxDbdata + 1)
                                ReDim Preserve sKeyNum(iMaxDbdata + 1)

                                ' ODBC binds ? markers by position, so parameter names only fix
                                ' the order; bKey1 fills 物件コード or 会員番号.
                                Dim com1 As New Odbc.OdbcCommand(sKey, DB.CONN)
                                com1.Parameters.AddWithValue("@p1", bKey1)
                                Dim dr1 As Odbc.OdbcDataReader
                                dr1 = com1.ExecuteReader
                                If dr1.Read() Then
                                    uDbData(iMaxDbdata) = New Collections.Hashtable
                                    bCol = dr1.FieldCount
                                    For iRD = 0 To bCol - 1
                                        ' Columns are stored under their names so the second pass
                                        ' can look a value up by the column named in Def(47).
                                        uDbData(iMaxDbdata).Add(dr1.GetName(iRD), dr1(iRD))
                                    Next
                                End If
                                dr1.Close()

                                'データベースから共有データを読み込む
                                If bKey2 <> "" Then
                                    Dim com2 As New Odbc.OdbcCommand(sKey2, DB.CONN)
                                    com2.Parameters.AddWithValue("@p1", bKey1)
                                    ' The member query has a single marker, so only the room
                                    ' queries receive the branch number, converted to Decimal.
                                    If bDbName <> "自社" Then
                                        com2.Parameters.AddWithValue("@p2", CDec(bKey2))
                                    End If
                                    Dim dr2 As Odbc.OdbcDataReader
                                    dr2 = com2.ExecuteReader
                                    If dr2.Read() Then
                                        uDbData2(iMaxDbdata) = New Collections.Hashtable
                                        bCol = dr2.FieldCount
                                        For iRD = 0 To bCol - 1
                                            uDbData2(iMaxDbdata).Add(dr2.GetName(iRD), dr2(iRD))
                                        Next
                                    End If
                                    dr2.Close()
                                End If

                                sBunsyo = COM_FUNC.NVL(pObj.Def(43, i), 0)     '分類名
                                ' Tag example: classification A, database 賃貸, key1 100, key2 2
                                ' gives A賃貸1002; the second pass rebuilds this string to find the
                                ' fetch.
                                sBunsyo = sBunsyo & bDbName & bKey1 & bKey2
                                sKeyNum(iMaxDbdata) = sBunsyo

                                iMaxDbdata = iMaxDbdata + 1
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' Second pass: fill text items from the rows fetched above.
        For iR = 0 To iMax - 1
            If IsNothing(pObj.Def(0, iR)) = False Then
                '一括操作のキー項目がある場合
                If getDefType("R", pObj.Def, iR) = "TX" And CStr(COM_FUNC.NVL(pObj.Def(43, iR), "")) <> "" And COM_FUNC.NVL(pObj.Def(44, iR), "") <> "" And COM_FUNC.NVL(pObj.Def(47, iR), "") <> "" Then       'データベースなら
                    For iRD = 0 To iMaxDbdata - 1
                        bKey1 = COM_FUNC.NVL(pObj.Def(45, iR), "")            'キー１項目
                        bKey2 = COM_FUNC.NVL(pObj.Def(46, iR), "")            'キー２項目
                        bDbName = COM_FUNC.NVL(pObj.Def(44, iR), "")             'データベース名
                        bCheck = COM_FUNC.NVL(pObj.Def(43, iR), 0)     '分類名
                        bCheck = bCheck & bDbName & bKey1 & bKey2

                        ' The first fetch whose tag matches is used; the Exit For below ends the
                        ' search there even when that fetch found no first row.
                        If COM_FUNC.NVL(sKeyNum(iRD), "") = bCheck Then       '設定してある条件のデータベースが取得できていれば
                            If Not IsNothing(uDbData(iRD)) Then
                                sKey = ""
                                sKey4 = ""
                                sKeta = ""
                                ' From here a runtime error skips to the next statement, so a
                                ' failed lookup, such as on a fetch with no room row, leaves sKey
                                ' empty.
                                On Error Resume Next
                                sKey = COM_FUNC.NVL(uDbData(iRD)(pObj.Def(47, iR)), "")
                                ' The building or member row takes precedence; the room row is
                                ' read only when that column is empty or absent there.
                                If VB.Len(sKey) <= 0 Then
                                    If Not IsNothing(uDbData(iRD)) Then
                                        sKey = COM_FUNC.NVL(uDbData2(iRD)(pObj.Def(47, iR)), "")
                                    End If
                                End If
                                If sKey <> "" Then
                                    ' A non-empty Def(59) switches the item to marker mode instead
                                    ' of formatting.
                                    sKeta = COM_FUNC.NVL(pObj.Def(59, iR), "")
                                    If sKeta = "" Then
                                        sKeta = COM_FUNC.NVL(pObj.Def(48, iR), "")
                                        ' The raw value is written first, so it stays when there
                                        ' is no format or the value is neither date nor number.
                                        pObj.Def(36, iR) = sKey
                                        If sKeta <> "" Then
                                            ' Other formats are .NET format strings, e.g. 1500000
                                            ' with "#,##0" becomes 1,500,000.
                                            If sKeta.Substring(0, 2) <> "和暦" Then
                                                If IsDate(sKey) = True Then
                                                    pObj.Def(36, iR) = Format(CDate(sKey), sKeta)
                                                End If
                                                ' This check follows the date check, so a value
                                                ' passing both ends up number-formatted.
                                                If IsNumeric(sKey) Then                         '2012/06/06
                                                    pObj.Def(36, iR) = Format(CDec(sKey), sKeta)
                                                End If
                                            Else
                                                sKey4 = ""

                                                If IsDate(sKey) Then
                                                    sKey4 = sKey
                                                    bFormat = "gy年M月d日"
                                                ElseIf IsNumeric(sKey) And sKey.Length = 4 Then
                                                    sKey4 = sKey & "年01月01日"
                                                    bFormat = "gy"
                                                End If
                                                If sKey4 <> "" Then
                                                    bWareki = New System.Globalization.CultureInfo("ja-JP", True)
                                                    ' With the Japanese calendar set, g prints the era
                                                    ' name and y the year within that era.
                                                    bWareki.DateTimeFormat.Calendar = New JapaneseCalendar()

                                                    sSeireki = CDate(sKey4)
                                                    bNengou = sSeireki.ToString(bFormat, bWareki)
                                                    ' Example: 1995/04/01 gives 平成7年4月1日; with a format
                                                    ' other than exactly 和暦, the two-character era is
                                                    ' replaced by its letter, giving H7年4月1日, and year
                                                    ' 1995 under gy gives H7.
                                                    If sKeta <> "和暦" Then
                                                        Select Case bNengou.Substring(0, 2)
                                                            Case "平成"
                                                                souji = "H"
                                                            Case "昭和"
                                                                souji = "S"
                                                            Case "大正"
                                                                souji = "T"
                                                            Case "明治"
                                                                souji = "M"
                                                            Case "令和"
                                                                souji = "R"
                                                        End Select
                                                        bNengou = souji & Mid(bNengou, 3)
                                                    End If
                                                    pObj.Def(36, iR) = bNengou
                                                End If
                                            End If
                                        End If
                                    ElseIf sKeta = sKey Then
                                        pObj.Def(36, iR) = "● " & sKeta
                                    Else
                                        pObj.Def(36, iR) = "○ " & sKeta
                                    End If
                                Else
                                    ' An empty or missing column value clears the item's text.
                                    pObj.Def(36, iR) = ""
                                End If
                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes the TNP mode string to the shared routine.
    ''' </summary>
    Public Sub openCanbusTnp(ByVal pObj As MainCanbus, ByVal pFileName As String)
        openCanbus_core(pObj, pFileName, "TNP")
    End Sub

    ''' <summary>
    ''' Passes an empty mode string to the shared routine.
    ''' </summary>
    Public Sub openCanbus(ByVal pObj As MainCanbus, ByVal pFileName As String)
        openCanbus_core(pObj, pFileName, "")
    End Sub

End Class
