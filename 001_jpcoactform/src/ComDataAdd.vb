Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Maps data-entry controls on a form to columns of one table, loads a row into them and builds SQL
''' text fragments from their values. The shared order of pCDA_objForm is the contract: GetFormOject
''' fills it, SetData sets pCDA_DataType from it, and the SQL builders read both by the same index.
''' So the usual order of calls is GetFormOject, then SetData, then SetUpDateSQL, SetInsertSQL or
''' MakeDeleteSql, then UpDateData.
''' </summary>
Public Class ComDataAdd
    Inherits ComBase

    ''' <summary>
    ''' Collected field controls in traversal order. Each control's Name is used as its column name,
    ''' and index i here matches column i of the SELECT built by SetData and entry i of
    ''' pCDA_DataType.
    ''' </summary>
    Public pCDA_objForm() As Object
    ''' <summary>
    ''' Names of the collected controls whose Tag starts with "Key", in traversal order. It is read
    ''' only by CheckDuplicate to list the key columns in its message.
    ''' </summary>
    Public pCDA_KeyField() As String
    ''' <summary>
    ''' Per-column type code set by SetData from the reader: "Char", "Num", "Date" or "" for other
    ''' types. The SQL builders use it to pick the quote character, so SetData must have run before
    ''' any of them.
    ''' </summary>
    Public pCDA_DataType() As String
    ''' <summary>
    ''' Combo lookup objects matched to combo boxes by pCCMB_objName. pCCMB_CD01 and pCCMB_Name are
    ''' read as parallel arrays of codes and display names, indexed like the combo's items.
    ''' </summary>
    Public pCDA_cmb() As ComComb
    ''' <summary>
    ''' Reader shared by SetData, GetCode and CheckDuplicate. Each of them assigns it and closes it
    ''' in its own Finally block.
    ''' </summary>
    Private REC1 As System.Data.Odbc.OdbcDataReader

    ''' <summary>
    ''' Walks the form's control tree down to six container levels and registers every TextBox,
    ''' ComboBox and CheckBox through SetDBField. pType and pKeyCnt both start at 0 and are passed
    ''' ByRef, so they keep counting across all levels. Each call therefore rebuilds pCDA_objForm
    ''' from index 0. Types are matched by exact GetType.Name, so a control derived from TextBox
    ''' under another class name is not registered.
    ''' </summary>
    Public Sub GetFormOject(ByVal pObjForm As System.Windows.Forms.Form, ByVal pTagcontrol As System.Windows.Forms.TabControl, ByVal pTagPage As Integer)

        Dim lp1, lp2, lp3, lp4, lp5, lp6 As Integer
        Dim pType As Integer
        Dim pKeyCnt As Integer
        Dim pObjCnt As Integer
        Dim pTabOver As Boolean
        Dim pCnt As Integer

        pObjCnt = pObjForm.Controls.Count
        Dim vType As String
        pTabOver = False

        pType = 0
        For lp1 = 0 To pObjForm.Controls.Count - 1
            vType = pObjForm.Controls.Item(lp1).GetType.Name
            Select Case vType

                Case "TextBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "ComboBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "CheckBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "TabControl", "GroupBox"
                    ' The upper bound subtracts pTagPage from the child count. With pTagPage = 1,
                    ' every child from 0 to Count-1 is visited; with pTagPage = 2, the last child
                    ' is skipped.
                    For lp2 = 0 To pObjForm.Controls.Item(lp1).Controls.Count - pTagPage
                        Dim obj As Control = pObjForm.Controls.Item(lp1)
                        'タブコントロール
                        pTagcontrol.SelectedIndex = lp2
                        Dim vType2 As String
                        vType2 = obj.Controls.Item(lp2).GetType.Name
                        Select Case vType2
                            Case "TextBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            Case "ComboBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            Case "CheckBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            ' At this level both tab pages and group boxes are opened. Below it,
                            ' only GroupBox recurses any further.
                            Case "TabPage", "GroupBox"
                                For lp3 = 0 To obj.Controls.Item(lp2).Controls.Count - 1
                                    Dim obj2 As Control = obj.Controls.Item(lp2)
                                    Dim vType3 As String
                                    vType3 = obj2.Controls.Item(lp3).GetType.Name
                                    Select Case vType3

                                        Case "TextBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "ComboBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "CheckBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "GroupBox"
                                            For lp4 = 0 To obj2.Controls.Item(lp3).Controls.Count - 1
                                                Dim obj3 As Control = obj2.Controls.Item(lp3)
                                                Dim vType4 As String
                                                vType4 = obj3.Controls.Item(lp4).GetType.Name
                                                Select Case vType4

                                                    Case "TextBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "ComboBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "CheckBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "GroupBox"
                                                        For lp5 = 0 To obj3.Controls.Item(lp4).Controls.Count - 1
                                                            Dim obj4 As Control = obj3.Controls.Item(lp4)
                                                            Dim vType5 As String
                                                            vType5 = obj4.Controls.Item(lp5).GetType.Name
                                                            Select Case vType5

                                                                Case "TextBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "ComboBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "CheckBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "GroupBox"
                                                                    For lp6 = 0 To obj4.Controls.Item(lp5).Controls.Count - 1
                                                                        Dim obj5 As Control = obj4.Controls.Item(lp5)
                                                                        Dim vType6 As String
                                                                        vType6 = obj5.Controls.Item(lp6).GetType.Name
                                                                        Select Case vType6

                                                                            Case "TextBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            Case "ComboBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            Case "CheckBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            ' A GroupBox found at the sixth level is matched but
                                                                            ' not opened, so any fields inside it are never
                                                                            ' registered.
                                                                            Case "GroupBox"

                                                                        End Select
                                                                    Next lp6
                                                            End Select
                                                        Next lp5
                                                End Select
                                            Next lp4
                                    End Select
                                Next lp3
                        End Select
                    Next lp2
            End Select
        Next lp1
    End Sub

    ''' <summary>
    ''' Same six-level walk as the other overload, but it does not select tab pages on a TabControl.
    ''' It collects fields in the same order and with the same counters.
    ''' </summary>
    Public Sub GetFormOject(ByVal pObjForm As System.Windows.Forms.Form, ByVal pTagPage As Integer)
        Dim lp1, lp2, lp3, lp4, lp5, lp6 As Integer
        Dim pType As Integer
        Dim pKeyCnt As Integer
        Dim pObjCnt As Integer
        Dim pTabOver As Boolean
        Dim pCnt As Integer

        pObjCnt = pObjForm.Controls.Count
        Dim vType As String
        pTabOver = False

        pType = 0
        For lp1 = 0 To pObjForm.Controls.Count - 1
            vType = pObjForm.Controls.Item(lp1).GetType.Name
            Select Case vType

                Case "TextBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "ComboBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "CheckBox"
                    SetDBField(pType, pKeyCnt, lp1, pObjForm)

                Case "TabControl", "GroupBox"
                    For lp2 = 0 To pObjForm.Controls.Item(lp1).Controls.Count - pTagPage
                        Dim obj As Control = pObjForm.Controls.Item(lp1)
                        'タブコントロール
                        Dim vType2 As String
                        vType2 = obj.Controls.Item(lp2).GetType.Name
                        Select Case vType2
                            Case "TextBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            Case "ComboBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            Case "CheckBox"
                                SetDBField(pType, pKeyCnt, lp2, obj)

                            Case "TabPage", "GroupBox"
                                For lp3 = 0 To obj.Controls.Item(lp2).Controls.Count - 1
                                    Dim obj2 As Control = obj.Controls.Item(lp2)
                                    Dim vType3 As String
                                    vType3 = obj2.Controls.Item(lp3).GetType.Name
                                    Select Case vType3

                                        Case "TextBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "ComboBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "CheckBox"
                                            SetDBField(pType, pKeyCnt, lp3, obj2)

                                        Case "GroupBox"
                                            For lp4 = 0 To obj2.Controls.Item(lp3).Controls.Count - 1
                                                Dim obj3 As Control = obj2.Controls.Item(lp3)
                                                Dim vType4 As String
                                                vType4 = obj3.Controls.Item(lp4).GetType.Name
                                                Select Case vType4

                                                    Case "TextBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "ComboBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "CheckBox"
                                                        SetDBField(pType, pKeyCnt, lp4, obj3)

                                                    Case "GroupBox"
                                                        For lp5 = 0 To obj3.Controls.Item(lp4).Controls.Count - 1
                                                            Dim obj4 As Control = obj3.Controls.Item(lp4)
                                                            Dim vType5 As String
                                                            vType5 = obj4.Controls.Item(lp5).GetType.Name
                                                            Select Case vType5

                                                                Case "TextBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "ComboBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "CheckBox"
                                                                    SetDBField(pType, pKeyCnt, lp5, obj4)

                                                                Case "GroupBox"
                                                                    For lp6 = 0 To obj4.Controls.Item(lp5).Controls.Count - 1
                                                                        Dim obj5 As Control = obj4.Controls.Item(lp5)
                                                                        Dim vType6 As String
                                                                        vType6 = obj5.Controls.Item(lp6).GetType.Name
                                                                        Select Case vType6

                                                                            Case "TextBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            Case "ComboBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            Case "CheckBox"
                                                                                SetDBField(pType, pKeyCnt, lp6, obj5)

                                                                            Case "GroupBox"

                                                                        End Select
                                                                    Next lp6
                                                            End Select
                                                        Next lp5
                                                End Select
                                            Next lp4
                                    End Select
                                Next lp3
                        End Select
                    Next lp2
            End Select
        Next lp1
    End Sub
    ''' <summary>
    ''' Used for the form's direct children: when a Form is passed, overload resolution picks this
    ''' overload. The Tag is split on commas. A first item of "×" excludes the control. Any other
    ''' first item appends the control at index pFieldCnt, and "Key" also records its name. A
    ''' control with no Tag splits to a single empty item, so it is registered as an ordinary field.
    ''' </summary>
    Private Sub SetDBField(ByRef pFieldCnt As Integer, ByRef pKeyCnt As Integer, ByVal pLp As Integer, ByVal pObj As System.Windows.Forms.Form)

        Dim strRef() As Object

        strRef = Split(pObj.Controls.Item(pLp).Tag, ",")
        ' For example, Tag "Key,#,##0" gives {"Key", "#", "##0"}, so only strRef(0) decides
        ' inclusion here.
        If strRef(0) = "×" Then Exit Sub   'コードでないos
        ' ReDim Preserve grows the array to exactly pFieldCnt + 1 slots, so its final size equals
        ' the number of controls registered in this pass.
        ReDim Preserve pCDA_objForm(0 To pFieldCnt)
        pCDA_objForm(pFieldCnt) = pObj.Controls.Item(pLp)

        If strRef(0) = "Key" Then
            'キー項目
            ReDim Preserve pCDA_KeyField(0 To pKeyCnt)
            pCDA_KeyField(pKeyCnt) = pObj.Controls.Item(pLp).Name
            pKeyCnt = pKeyCnt + 1
        End If

        pFieldCnt = pFieldCnt + 1

    End Sub
    ''' <summary>
    ''' Same registration for controls nested inside containers, where the parent is passed as a
    ''' plain Control.
    ''' </summary>
    Private Sub SetDBField(ByRef pFieldCnt As Integer, ByRef pKeyCnt As Integer, ByVal pLp As Integer, ByVal pObj As System.Windows.Forms.Control)

        Dim strRef() As Object

        strRef = Split(pObj.Controls.Item(pLp).Tag, ",")
        If strRef(0) = "×" Then Exit Sub   'コードでないos
        ReDim Preserve pCDA_objForm(0 To pFieldCnt)
        pCDA_objForm(pFieldCnt) = pObj.Controls.Item(pLp)

        If strRef(0) = "Key" Then
            'キー項目
            ReDim Preserve pCDA_KeyField(0 To pKeyCnt)
            pCDA_KeyField(pKeyCnt) = pObj.Controls.Item(pLp).Name
            pKeyCnt = pKeyCnt + 1
        End If

        pFieldCnt = pFieldCnt + 1

    End Sub
    ''' <summary>
    ''' Builds "SELECT name1, name2, ... FROM table [WHERE ...]" from the collected control names,
    ''' in their stored order. It records each column's type, and when pUPMode is 0 it copies the
    ''' first row into the controls. It returns "" on success or the exception text. For example,
    ''' controls txtCD and txtNM give "SELECT txtCD, txtNM FROM tbl".
    ''' </summary>
    Public Function SetData(ByVal pUPMode As Integer, ByVal pTblName As String, ByVal pSqlWhere As String, ByVal pCONN As System.Data.Odbc.OdbcConnection) As String

        Dim vRecCnt As Boolean
        Dim lp1, lp2, lp3, lp4 As Integer
        Dim f1 As Integer
        Dim Rtn As String
        Dim strDataType As String
        Dim str_h As String
        Dim str_Field As String
        Dim vNextflg As Boolean
        Dim str_k As String
        Dim objCMD As System.Data.Odbc.OdbcCommand

        Dim FldCnt As Integer
        Dim ary_tg() As Object
        Dim ary_tg2() As Object

        ' This runs before the Try, so pCDA_objForm must already hold at least one control. The
        ' type array is sized to the same upper bound so the two arrays stay index-aligned.
        ReDim pCDA_DataType(UBound(pCDA_objForm))

        Try
            For lp1 = 0 To UBound(pCDA_objForm)
                str_Field = str_Field & str_h & pCDA_objForm(lp1).Name
                str_h = ", "
            Next
            str_k = "SELECT " & str_Field & " FROM " & pTblName

            ' A blank or all-space condition leaves out the WHERE clause, and the first row
            ' returned is used.
            If Trim(pSqlWhere) <> "" Then
                str_k = str_k & " WHERE " & pSqlWhere
            End If

            'データより値を表示
            objCMD = New System.Data.Odbc.OdbcCommand(str_k, pCONN)

            REC1 = objCMD.ExecuteReader

            Try
                FldCnt = REC1.FieldCount
                For lp1 = 0 To FldCnt - 1

                    ' The names are the driver's type names. Any type not listed gets "", and the
                    ' SQL builders then write such values without quotes.
                    Select Case REC1.GetDataTypeName(lp1)
                        Case "VARCHAR"
                            strDataType = "Char"
                        Case ("INTEGER"), ("DOUBLE"), ("CURRENCY")
                            strDataType = "Num"
                        Case "DATETIME"
                            strDataType = "Date"
                        Case Else
                            strDataType = ""
                    End Select
                    ' This relies on the reader's columns being in the same order and count as
                    ' pCDA_objForm, which holds because the SELECT list was built from that array.
                    pCDA_DataType(lp1) = strDataType
                    'コントロールにデータをセット
                    If pUPMode = 1 Then
                        'タグ更新
                        ary_tg = Split(pCDA_objForm(lp1).Tag, ",")
                        Select Case pCDA_objForm(lp1).GetType.Name
                            Case "TextBox"
                                If UBound(ary_tg) > 0 Then
                                End If
                        End Select
                    End If
                Next

                ' And does not short-circuit, so a row is read even when pUPMode is 1. Controls
                ' are filled only in mode 0 and only if a row exists; with no row, they keep their
                ' current contents.
                If REC1.Read And pUPMode = 0 Then
                    For lp1 = 0 To UBound(pCDA_objForm)
                        ary_tg2 = Split(pCDA_objForm(lp1).Tag, ",")
                        ' A display format containing a comma gets split too. For example, Tag
                        ' "A,#,##0" becomes {"A", "#", "##0"}, and this rejoins items 1 and 2 into
                        ' "#,##0". Any further items are ignored.
                        If ary_tg2.Length > 2 Then
                            ary_tg2(1) = ary_tg2(1) & "," & ary_tg2(2)
                        End If

                        If ary_tg2(0) = "Key" Then
                            pCDA_objForm(lp1).Modified = False
                        End If

                        Select Case pCDA_objForm(lp1).GetType.Name
                            Case "TextBox"
                                If UBound(ary_tg2) > 0 Then
                                    ' With a format item, a null column is formatted as 0. For
                                    ' example, 1234 with "#,##0" shows "1,234", and a null shows
                                    ' "0". Without a format item, a null shows as empty text.
                                    pCDA_objForm(lp1).Text = Format(NVL(REC1.Item(lp1), 0), ary_tg2(1))
                                Else
                                    pCDA_objForm(lp1).Text = NVL(REC1.Item(lp1), "")
                                End If

                            Case "ComboBox"
                                'コンボボックス
                                vNextflg = False
                                ' Exit For leaves lp3 on the matching lookup object, and the loop
                                ' after this block depends on that index.
                                If IsNothing(pCDA_cmb) = False Then
                                    'コンボボックスオブジェクト作成されている
                                    For lp3 = 0 To UBound(pCDA_cmb)
                                        If pCDA_objForm(lp1).Name = pCDA_cmb(lp3).pCCMB_objName Then
                                            vNextflg = True
                                            Exit For
                                        End If
                                    Next lp3
                                End If

                                If vNextflg = True Then
                                    For lp2 = 0 To UBound(pCDA_cmb(lp3).pCCMB_CD01)
                                        ' The row value is matched against display names, not
                                        ' codes, after trimming both sides. If nothing matches,
                                        ' the current selection stays as it is.
                                        If Trim(pCDA_cmb(lp3).pCCMB_Name(lp2)) = Trim(NVL(REC1.Item(lp1), "")) Then
                                            pCDA_objForm(lp1).SelectedIndex = lp2
                                            Exit For
                                        End If
                                    Next
                                Else
                                    pCDA_objForm(lp1).Text = NVL(REC1.Item(lp1), "")
                                End If

                            Case "CheckBox"

                                ' Only the text "1" checks the box. A null, "0" or any other value
                                ' clears it.
                                If NVL(REC1.Item(lp1), "") = "1" Then
                                    pCDA_objForm(lp1).Checked = True
                                Else
                                    pCDA_objForm(lp1).Checked = False
                                End If

                            Case "RadioButton"
                            Case Else
                        End Select
                    Next lp1
                End If

                Rtn = ""

            Finally
                ' The reader is closed even when filling a control fails. The outer Catch then
                ' turns that failure into the returned message.
                REC1.Close()
            End Try

        Catch ex As System.Data.Odbc.OdbcException
            Rtn = ex.Message
        Catch ex As Exception
            Rtn = ex.Message
        End Try

        Return Rtn

    End Function
    ''' <summary>
    ''' Appends "column=value" pairs for an UPDATE SET list to pSqlField. Key fields, "×" fields and
    ''' "△" search fields are left out. str_s starts empty, so the first pair added by this call has
    ''' no leading comma. The quoting comes from pCDA_DataType, so SetData must have run first.
    ''' </summary>
    Public Sub SetUpDateSQL(ByRef pSqlField As String)

        Dim str_s As String
        Dim str_Field, str_Str As String
        Dim vNextflg As Boolean
        Dim vSFlg As Boolean
        Dim lp1 As Integer
        Dim vData As String
        Dim vTag() As Object

        For lp1 = 0 To UBound(pCDA_objForm)

            vTag = Split(pCDA_objForm(lp1).Tag, ",")

            If vTag(0) <> "Key" And vTag(0) <> "×" And vTag(0) <> "△" Then
                'キーフィールド（変更しない）と検索用フィールド「△」を除く
                vNextflg = False
                vSFlg = False

                Select Case pCDA_objForm(lp1).GetType.Name
                    Case "TextBox"
                        vNextflg = True
                        ' Text boxes that are written out have their Modified flag cleared at this
                        ' point.
                        pCDA_objForm(lp1).Modified = False

                    Case "ComboBox"
                        vNextflg = True

                    Case "CheckBox"
                        vSFlg = True

                    Case "RadioButton"

                End Select

                If vNextflg = True Then

                    ' Char values go in single quotes, Date values in #...# delimiters, and Num
                    ' values or unknown types without quotes.
                    Select Case pCDA_DataType(lp1)
                        Case "Char"
                            str_Str = "'"
                        Case "Date"
                            str_Str = "#"
                        Case "Num"
                            str_Str = ""
                        Case Else
                            str_Str = ""
                    End Select

                    ' Char columns are always written, so a blank box becomes name=''. A straight
                    ' quote in the text is replaced with the full-width ’, so "O'Brien" is stored
                    ' as O’Brien.
                    If pCDA_DataType(lp1) = "Char" Then
                        '12/06追加　シングルコーテーションが入っているので置換
                        pSqlField = pSqlField & str_s & pCDA_objForm(lp1).Name & "=" & str_Str & Replace(pCDA_objForm(lp1).Text, "'", "’") & str_Str
                    Else
                        If Trim(pCDA_objForm(lp1).Text) <> "" Then
                            If pCDA_DataType(lp1) = "Num" Then
                                ' Thousands separators are removed and the text is parsed with
                                ' Val, then written with Str. So "1,234" becomes " 1234", with the
                                ' leading space Str adds for positive numbers. Text that does not
                                ' start with a number becomes 0.
                                pSqlField = pSqlField & str_s & pCDA_objForm(lp1).Name & "=" & str_Str & Str(Val(Replace(pCDA_objForm(lp1).Text, ",", ""))) & str_Str
                            Else
                                pSqlField = pSqlField & str_s & pCDA_objForm(lp1).Name & "=" & str_Str & pCDA_objForm(lp1).Text & str_Str
                            End If
                        Else
                            ' A blank value in a non-Char column is written as =Null rather than
                            ' as an empty literal.
                            pSqlField = pSqlField & str_s & pCDA_objForm(lp1).Name & "=Null"
                        End If
                    End If
                    str_s = ", "
                End If

                ' Check boxes are always written, as the quoted text '1' or '0', regardless of the
                ' column's type.
                If vSFlg = True Then
                    'チェックボックス
                    str_Str = "'"
                    If pCDA_objForm(lp1).Checked = True Then
                        vData = "1"
                    Else
                        vData = "0"
                    End If
                    pSqlField = pSqlField & str_s & pCDA_objForm(lp1).Name & "=" & str_Str & vData & str_Str
                    str_s = ", "
                End If
            End If
        Next lp1

    End Sub
    ''' <summary>
    ''' Builds the column list and VALUES list of an INSERT, plus a WHERE fragment on the key
    ''' fields. "×" and "△" fields are skipped, but key fields are included. A blank text box or
    ''' combo box is left out of both lists, so the statement gives that column no value. str_v and
    ''' str_s start empty within each call.
    ''' </summary>
    Public Sub SetInsertSQL(ByRef pSqlField As String, ByRef pSqlValue As String, ByRef pSqlWhere As String)

        Dim str_Field As String
        Dim str_Where As String
        Dim vNextflg As Boolean
        Dim vSFlg As Boolean
        Dim str_s, str_v As String
        Dim str_Str As String
        Dim lp1 As Integer
        Dim wStr As String
        Dim vData As String
        Dim vTag() As Object

        For lp1 = 0 To UBound(pCDA_objForm)
            vTag = Split(pCDA_objForm(lp1).Tag, ",")
            If vTag(0) <> "×" And vTag(0) <> "△" Then
                '検索用フィールド「△」はこない

                vNextflg = False
                vSFlg = False

                Select Case pCDA_objForm(lp1).GetType.Name
                    Case "TextBox"
                        If vTag(0) = "Key" Then
                            pCDA_objForm(lp1).Modified = True
                        End If
                        vNextflg = True
                        pCDA_objForm(lp1).Modified = False
                    Case "ComboBox"
                        vNextflg = True
                    Case "CheckBox"
                        vSFlg = True
                    Case "RadioButton"
                End Select

                ' The quote character is chosen for every field, including check boxes. The key
                ' WHERE clause below reuses it.
                Select Case pCDA_DataType(lp1)
                    Case "Char"
                        str_Str = "'"
                    Case "Date"
                        str_Str = "#"
                    Case "Num"
                        str_Str = ""
                    Case Else
                        str_Str = ""
                End Select

                If vNextflg = True Then
                    If Trim(pCDA_objForm(lp1).Text) <> "" Then
                        pSqlField = pSqlField & str_v & pCDA_objForm(lp1).Name
                        If pCDA_DataType(lp1) = "Num" Then
                            ' Numeric text is written the same way as in SetUpDateSQL: commas are
                            ' removed, then Val and Str are applied.
                            pSqlValue = pSqlValue & str_v & str_Str & Str(Val(Replace(pCDA_objForm(lp1).Text, ",", ""))) & str_Str
                        Else
                            '2016/12/06 追加　シングルコーテーションが入っている時の考慮
                            pSqlValue = pSqlValue & str_v & str_Str & Replace(pCDA_objForm(lp1).Text, "'", "’") & str_Str

                        End If
                        str_v = ", "
                    End If
                End If

                If vSFlg = True Then
                    str_Str = "'"
                    If pCDA_objForm(lp1).Checked = True Then
                        vData = "1"
                    Else
                        vData = "0"
                    End If
                    pSqlField = pSqlField & str_v & pCDA_objForm(lp1).Name
                    pSqlValue = pSqlValue & str_v & str_Str & vData & str_Str
                    str_v = ", "
                End If

                ' Every key field adds "name = value" from its Text, joined with " AND ". For
                ' example, keys CD (Char) and SUB (Num) give "CD = 'A01' AND SUB = 3". A blank key
                ' still adds an empty literal.
                If vTag(0) = "Key" Then
                    'キー項目
                    pSqlWhere = pSqlWhere & str_s & pCDA_objForm(lp1).Name & " = " & str_Str & Replace(pCDA_objForm(lp1).Text, "'", "’") & str_Str
                    str_s = " AND "
                End If
            End If

        Next lp1

    End Sub
    ''' <summary>
    ''' Appends "field = #timestamp#" using the current time in yyyy/MM/dd HH:mm:ss format and
    ''' returns that same text through pDate. A comma is added only if pSqlField already has
    ''' content.
    ''' </summary>
    Public Sub AddUpdateField(ByRef pSqlField As String, ByVal pField1 As String, ByRef pDate As String)

        Dim str_v As String
        str_v = ""
        If pSqlField <> "" Then
            str_v = ", "
        End If

        pDate = Format(Now, "yyyy/MM/dd HH:mm:ss")
        pSqlField = pSqlField & str_v & pField1 & " = " & "#" & pDate & "#"

    End Sub
    ''' <summary>
    ''' Adds two columns to an INSERT, both set to the same current timestamp, which is also
    ''' returned in pDate. The separator check looks only at pSqlField, so pSqlValue must be empty
    ''' exactly when pSqlField is.
    ''' </summary>
    Public Sub AddInsertField(ByRef pSqlField As String, ByRef pSqlValue As String, ByVal pField1 As String, ByVal pField2 As String, ByRef pDate As String)

        Dim str_v As String
        str_v = ""
        If pSqlField <> "" Then
            str_v = ", "
        End If

        pDate = Format(Now, "yyyy/MM/dd HH:mm:ss")
        pSqlField = pSqlField & str_v & pField1
        pSqlValue = pSqlValue & str_v & "#" & pDate & "#"

        str_v = ", "
        pSqlField = pSqlField & str_v & pField2
        pSqlValue = pSqlValue & str_v & "#" & pDate & "#"

    End Sub
    ''' <summary>
    ''' Same as the other overload, but uses the two dates supplied by the caller instead of the
    ''' current time. Each date is wrapped in # delimiters as given.
    ''' </summary>
    Public Sub AddInsertField(ByRef pSqlField As String, ByRef pSqlValue As String, ByVal pField1 As String, ByVal pField2 As String, ByVal pDate1 As String, ByRef pDate2 As String)

        Dim str_v As String
        str_v = ""
        If pSqlField <> "" Then
            str_v = ", "
        End If

        pSqlField = pSqlField & str_v & pField1
        pSqlValue = pSqlValue & str_v & "#" & pDate1 & "#"

        str_v = ", "
        pSqlField = pSqlField & str_v & pField2
        pSqlValue = pSqlValue & str_v & "#" & pDate2 & "#"

    End Sub
    ''' <summary>
    ''' Appends "name = value" conditions for every Key field, joined with " AND ", onto whatever
    ''' pSql already holds. It adds no leading AND, so the caller must supply any WHERE keyword and
    ''' joining. Key fields that are not a TextBox, ComboBox or CheckBox add nothing.
    ''' </summary>
    Public Sub MakeDeleteSql(ByRef pSql As String)
        Dim lp1 As Integer
        Dim vAnd As String
        Dim vData As String
        Dim vTag() As Object
        Dim str_Str As String
        vAnd = ""

        For lp1 = 0 To UBound(pCDA_objForm)
            vTag = Split(pCDA_objForm(lp1).Tag, ",")
            If vTag(0) = "Key" Then
                Select Case pCDA_DataType(lp1)
                    Case "Char"
                        str_Str = "'"
                    Case "Date"
                        str_Str = "#"
                    Case "Num"
                        str_Str = ""
                    Case Else
                        str_Str = ""
                End Select

                Select Case pCDA_objForm(lp1).GetType.Name
                    Case "TextBox"
                        pSql = pSql & vAnd & pCDA_objForm(lp1).Name & " = " & str_Str & Replace(pCDA_objForm(lp1).Text, "'", "’") & str_Str
                        vAnd = " AND "

                    Case "ComboBox"
                        pSql = pSql & vAnd & pCDA_objForm(lp1).Name & " = " & str_Str & Replace(pCDA_objForm(lp1).Text, "'", "’") & str_Str
                        vAnd = " AND "

                    Case "CheckBox"
                        ' A key check box compares as the quoted '1' or '0', whatever the column's
                        ' type.
                        str_Str = "'"
                        If pCDA_objForm(lp1).Checked = True Then
                            vData = "1"
                        Else
                            vData = "0"
                        End If
                        pSql = pSql & vAnd & pCDA_objForm(lp1).Name
                        pSql = pSql & " = " & str_Str & vData & str_Str
                        vAnd = " AND "
                End Select
            End If
        Next lp1

    End Sub
    ''' <summary>
    ''' Runs the given statement as a non-query. It returns "" on success or the exception text. The
    ''' Finally block also closes the shared reader whenever that field holds one.
    ''' </summary>
    Public Function UpDateData(ByVal pSql As String, ByVal pCONN As System.Data.Odbc.OdbcConnection) As String

        Dim objCMD As System.Data.Odbc.OdbcCommand
        Dim Rtn As String

        Try
            objCMD = New System.Data.Odbc.OdbcCommand(pSql, pCONN)
            objCMD.ExecuteNonQuery()
            Rtn = ""
        Catch ex As Exception
            Rtn = ex.Message
        Finally
            If REC1 IsNot Nothing Then REC1.Close()
        End Try

        Return Rtn

    End Function
    ''' <summary>
    ''' Reads the first column of the first row from "SELECT pKey FROM table", with no WHERE or
    ''' ORDER BY. It stores that value in pCode and sets pFlg to show whether any row came back. It
    ''' returns "" or the exception text; if the query itself fails, pCode and pFlg are left as they
    ''' were.
    ''' </summary>
    Public Function GetCode(ByVal pTblName As String, ByVal pKey As String, ByVal pCONN As System.Data.Odbc.OdbcConnection, ByRef pCode As String, ByRef pFlg As Boolean) As String

        Dim sql As String
        Dim objCmd2 As System.Data.Odbc.OdbcCommand

        sql = "SELECT " & pKey & "  "
        sql = sql & "FROM " & pTblName & " "

        Try
            objCmd2 = New System.Data.Odbc.OdbcCommand(sql, pCONN)
            REC1 = objCmd2.ExecuteReader
            Try
                pCode = ""
                pFlg = False
                If REC1.Read Then
                    pCode = NVL(REC1.Item(0), "")
                    pFlg = True
                End If
                GetCode = ""
            Finally
                REC1.Close()
            End Try
        Catch ex As Exception
            GetCode = ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Runs pSql and expects a count in the first column of its first row. A count above 0 produces
    ''' a message saying the record is already registered, asking for the key fields to be changed,
    ''' and listing the key field names. No row, a null or 0 gives "". Any exception, including no
    ''' Key fields having been collected, returns the exception text instead.
    ''' </summary>
    Public Function CheckDuplicate(ByVal pSql As String, ByVal pCONN As System.Data.Odbc.OdbcConnection) As String

        Dim lp1 As Integer
        Dim wKey1, wKey2 As String
        Dim objCmd2 As System.Data.Odbc.OdbcCommand
        Dim vCnt As Long

        CheckDuplicate = ""
        vCnt = 0

        Try
            objCmd2 = New System.Data.Odbc.OdbcCommand(pSql, pCONN)
            REC1 = objCmd2.ExecuteReader
            Try
                If REC1.Read Then
                    vCnt = NVL(REC1.Item(0), 0)
                End If

                If vCnt > 0 Then
                    For lp1 = 0 To UBound(pCDA_KeyField)
                        ' Names are joined with ", ", so keys txtCD and txtSub give "txtCD,
                        ' txtSub" inside the brackets.
                        wKey2 = wKey2 & wKey1 & pCDA_KeyField(lp1)
                        wKey1 = ", "
                    Next

                    CheckDuplicate = "既に登録されています。キー項目を変更してから登録して下さい。" & vbCrLf
                    CheckDuplicate = CheckDuplicate & "キー項目（" & wKey2 & "）"
                End If

            Finally
                REC1.Close()
            End Try
        Catch ex As Exception
            CheckDuplicate = ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Opens a date-picker form (late-bound through p_Date) for the text box obj. The picker is
    ''' seeded with the box's date when it parses, or with the first of the month when the text is a
    ''' year and month followed by "/01". A non-empty p_Date after the dialog is written back using
    ''' pFormat. frm is disposed, so a fresh picker is needed for each call.
    ''' </summary>
    Public Sub SetCalender(ByVal obj As Object, ByVal pFormat As String, ByVal frm As Object)

        Dim vDate As Date

        '年月日の指定がnullの場合は当月を開く
        frm.p_Date = ""

        If Trim(obj.Text) <> "" Then
            If IsDate(Trim(obj.Text)) Then
                vDate = CDate(Trim(obj.Text))
                frm.p_Date = CStr(vDate)
            ElseIf IsDate(Trim(obj.Text) & "/01") Then
                vDate = CDate(Trim(obj.Text) & "/01")
                frm.p_Date = CStr(vDate)
            End If
        End If

        frm.ShowDialog(Me)

        If frm.p_Date <> "" Then
            vDate = CDate(frm.p_Date)
            obj.Text = Format(vDate, pFormat)
        End If

        frm.Dispose()

    End Sub

    ''' <summary>
    ''' Opens an address lookup form (late-bound fields p_Post1 to p_Adr3), seeded from the
    ''' postal-code box. It then copies the chosen values back into the postal-code, prefecture
    ''' combo and address boxes. Fields the dialog leaves empty do not overwrite the boxes.
    ''' </summary>
    Public Sub DispAddress(ByVal txtPost As TextBox, ByVal cmbKen As ComboBox, ByVal txtAddr1 As TextBox, ByVal txtAddr2 As TextBox, ByVal frm As Object)

        frm.p_Post1 = ""
        frm.p_Post2 = ""
        frm.p_Adr1 = ""
        frm.p_Adr2 = ""
        frm.p_Adr3 = ""

        ' The first three and last four characters become the two parts. "123-4567" and "1234567"
        ' both give "123" and "4567". Text of 3 to 6 characters sets only the first part.
        If txtPost.Text.Length >= 3 Then
            frm.p_Post1 = Microsoft.VisualBasic.Left(txtPost.Text, 3)
        End If
        If txtPost.Text.Length >= 7 Then
            frm.p_Post2 = Microsoft.VisualBasic.Right(txtPost.Text, 4)
        End If

        frm.ShowDialog(Me)
        Me.Cursor = Cursors.Default

        If frm.p_Post1 <> "" Then
            txtPost.Text = frm.p_Post1 & "-" & frm.p_Post2
            ' Modified is set because the text was assigned in code, so code that checks this flag
            ' still sees the box as changed.
            txtPost.Modified = True
        End If
        If frm.p_Adr1 <> "" Then
            ' The prefecture is chosen by display name through the combo lookup, with no code
            ' given.
            Call SetDBComboCdNm(cmbKen, "", frm.p_Adr1)
        End If
        If frm.p_Adr2 <> "" Then
            txtAddr1.Text = frm.p_Adr2
            txtAddr1.Modified = True
        End If
        ' The second address line is replaced only when both the prefecture and the first address
        ' line came back.
        If frm.p_Adr1 <> "" And frm.p_Adr2 <> "" Then
            txtAddr2.Text = frm.p_Adr3
            txtAddr2.Modified = True
        End If

        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Selects an item in pcmb using the ComComb whose pCCMB_objName equals the combo's Name. A
    ''' non-empty code is tried first against pCCMB_CD01; if that finds nothing, the name is tried
    ''' against pCCMB_Name. Only the stored side is trimmed before comparing. With no lookup object
    ''' or no match, the selection is left unchanged.
    ''' </summary>
    Public Sub SetDBComboCdNm(ByVal pcmb As System.Windows.Forms.ComboBox, ByVal pFieldCode As String, ByVal pFieldName As String)

        Dim lp1 As Integer
        Dim lp2 As Integer
        Dim vNextflg As Boolean

        vNextflg = False
        If IsNothing(pCDA_cmb) = False Then
            'コンボボックスオブジェクト作成されている
            For lp1 = 0 To UBound(pCDA_cmb)
                If pCDA_cmb(lp1).pCCMB_objName = pcmb.Name Then
                    vNextflg = True
                    ' Exit For keeps lp1 on the matching lookup object, and both searches below
                    ' index by it.
                    Exit For
                End If
            Next lp1
        End If

        If vNextflg = True Then
            If pFieldCode <> "" Then
                'コードがセットされている場合はコードで検索
                For lp2 = 0 To UBound(pCDA_cmb(lp1).pCCMB_CD01)
                    If Trim(pCDA_cmb(lp1).pCCMB_CD01(lp2)) = pFieldCode Then
                        pcmb.SelectedIndex = lp2
                        Exit Sub
                    End If
                Next
            End If

            If pFieldName <> "" Then
                For lp2 = 0 To UBound(pCDA_cmb(lp1).pCCMB_CD01)
                    If Trim(pCDA_cmb(lp1).pCCMB_Name(lp2)) = pFieldName Then
                        pcmb.SelectedIndex = lp2
                        Exit Sub
                    End If
                Next
            End If

        End If
    End Sub

End Class
