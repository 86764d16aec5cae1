' Reads and writes licence and system settings kept as columns f1 to f7 of the table system in an
' Access database, through ODBC. The constructor builds the connection string and opens the
' connection. The connection stays open for the life of the object and is shared by every getter
' and setter. Each getter reads one column of the first row, and each setter updates that column,
' so close must come after all other calls.
Imports System.Data.Odbc       '2007.02.23
Public Class COM_REGIST

    Private _ConfigFileName As String
    Private _Kind As String = "NORMAL"

    '2007.02.23 Ｍｄｂ接続に使うオブジェクトカルちゃーを作る
    Private _oCONN As New OdbcConnection
    Private _oCMD As OdbcCommand
    Private _oRs As OdbcDataReader

    '対象テーブル名称　・・・システム
    '
    '================================================================================
    '項　目　名　　T列名　　　　　　　　　　　　内　　容
    '================================================================================
    'CustmerId      f1      
    'かりお市      　f2      　　0：無効、1：有効
    'フレームワーク　f3          0：無効、1：有効
    'ライセンスモード f4         VOLT2,VOLT3とか（VOLTC,PROなどもテストするかも）
    'スタートモード  f5          SYS,SYSOP,SYSAD,MEMSYS
    'システムＩＤ    f6          XX-0001-YYYY-ZZZZとか　　（管理番号の付番はまた別のツールで作る）                                                     
    'マックアドレス  f7          00:00:00:00:00:00とか
    '

    Public Sub New(ByRef pPath As String, ByVal pDbName As String, ByRef pKind As String)
        _ConfigFileName = pPath & "\" & pDbName
        _Kind = pKind

        '    'ｍｄｂに接続
        Dim oDB_PASS As String = "<database-password>"
        ' The same ODBC route as the program's database.
        Dim oCONN_STR As String = "Driver={Microsoft Access Driver (*.mdb)};"

        ' DBQ points the Access driver at the database file built from pPath and pDbName.
        oCONN_STR = oCONN_STR & "DBQ=" & _ConfigFileName & ";"
        oCONN_STR = oCONN_STR & "PWD=" & oDB_PASS

        _oCONN.ConnectionString = oCONN_STR
        ' A failed open throws out of the constructor.
        _oCONN.Open()

    End Sub
    '
    Public Sub close()
        _oCONN.Close()
        _oCONN.Dispose()
    End Sub
    '
    Public Function getSystemId() As String
        Return CStr(getMdb(_Col_SystemId))
    End Function
    '
    Public Sub setSystemId(ByVal pValue As String)
        setMdb(_Col_SystemId, pValue)
    End Sub
    '
    Public Function getCustmerId() As String
        Return CStr(getMdb(_Col_CustomerId))
    End Function
    '
    Public Sub setCustmerId(ByVal pValue As String)
        setMdb(_Col_CustomerId, pValue)
    End Sub
    '
    Public Function getKoshinSw() As String
        Return CStr(getMdb(_Col_KoshinSw))
    End Function
    '
    Public Sub setKoshinSw(ByVal pValue As String)
        setMdb(_Col_KoshinSw, pValue)
    End Sub
    '
    Public Function getKariSw() As String
        Return CStr(getMdb(_Col_KariSw))
    End Function
    '
    Public Sub setKariSw(ByVal pValue As String)
        setMdb(_Col_KariSw, pValue)
    End Sub
    '
    Public Function getLicenseMode() As String
        Return CStr(getMdb(_Col_LicenseMode))
    End Function
    '
    Public Sub setLicenseMode(ByVal pValue As String)
        setMdb(_Col_LicenseMode, pValue)
    End Sub
    '
    Public Function getStartMode() As String
        Return CStr(getMdb(_Col_StartMode))
    End Function
    '
    Public Sub setStartMode(ByVal pValue As String)
        setMdb(_Col_StartMode, pValue)
    End Sub
    '
    Public Function getMacAddr() As String
        Return CStr(getMdb(_Col_MacAddr))
    End Function
    '
    Public Sub setMacAddr(ByVal pValue As String)
        setMdb(_Col_MacAddr, pValue)
    End Sub

    '----以下は共通ルーチン
    Private Function getMdb(ByVal pColName As String) As Object
        ' "" is the fallback result; On Error Resume Next carries on past any failure, so errors
        ' come back as "" and are not raised.
        getMdb = ""

        On Error Resume Next
        _oCMD = _oCONN.CreateCommand

        ' All columns are selected, but only the first row and the requested column are used.
        _oCMD.CommandText = "SELECT * FROM system"

        _oRs = _oCMD.ExecuteReader()
        If _oRs.Read Then
            ' A null column makes CStr fail; that error is skipped and the result stays "".
            getMdb = CStr(_oRs.Item(pColName))
        End If
        _oRs.Close()

    End Function
    '
    Private Sub setMdb(ByVal pColName As String, ByVal pValue As String)
        Dim iRecs As Integer

        _oCMD = _oCONN.CreateCommand
        ' With no WHERE clause, every row in system receives the value; the ? placeholder is
        ' positional in ODBC, so the parameter name has no effect.
        _oCMD.CommandText = "update system set " & pColName & "=?"
        ' A Nothing value is stored as "".
        _oCMD.Parameters.AddWithValue("@pValue", If(pValue, ""))
        iRecs = _oCMD.ExecuteNonQuery()
        _oCMD.Dispose()

    End Sub

    ''' <summary>
    ''' Maps each setting to its column, following the table layout listed above.
    ''' </summary>
    Private _Col_CustomerId As String = "f1"
    Private _Col_KariSw As String = "f2"
    Private _Col_KoshinSw As String = "f3"
    Private _Col_LicenseMode As String = "f4"
    Private _Col_StartMode As String = "f5"
    Private _Col_SystemId As String = "f6"
    Private _Col_MacAddr As String = "f7"


End Class
