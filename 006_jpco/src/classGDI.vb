' Wraps the stored license record in two backends. LicenseInfo reads and writes keys under an "id"
' node of a COM_INI file in the Windows system folder. LicenseInfoExt does the same through
' COM_REGIST on regiband.mdb in a Data\DB folder under the parent directory of RootPath. System
' and customer IDs are encrypted on write and decrypted on read, while mode and switch values are
' plain strings with defaults used for missing values. ControlStatusBarPanel hosts any control
' inside a status bar by owner-drawing its panel and moving the control onto the panel's bounds
' each time the panel is drawn.
#Region "ライセンス情報のクラス定義"
Public Class LicenseInfo
    Dim sysFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
    ''' <summary>
    ''' This default INI name is used by the parameterless constructor; the other constructor takes
    ''' the name from the caller.
    ''' </summary>
    Dim IniName As String = "sknilpsv31"
    Dim Li As COM_INI

    Public Sub New(ByVal pIni As String)

        Li = New COM_INI(sysFolder, pIni, "LI")
    End Sub
    Public Sub New()
        Li = New COM_INI(sysFolder, IniName, "LI")
    End Sub

    Public Function getSystemId() As String
        Dim wRet As String
        wRet = NVL(Li.getTextNode("id", "s"), "")
        If wRet <> "" Then
            ' Only non-empty values are decrypted, so a missing ID comes back as an empty string.
            wRet = DecryptString(wRet, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Return wRet
    End Function
    Public Function getCustmerId() As String
        Dim wRet As String
        wRet = NVL(Li.getTextNode("id", "c"), "")
        If wRet <> "" Then
            wRet = DecryptString(wRet, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Return wRet
    End Function
    Public Function getLicenseMode() As String
        Return NVL(Li.getTextNode("id", "md"), "")
    End Function
    Public Function getKariSw() As String
        Return NVL(Li.getTextNode("id", "rsv"), "0")
    End Function
    Public Function getKoshinSw() As String
        Return NVL(Li.getTextNode("id", "ksn"), "0")
    End Function

    Public Sub setSystemId(ByVal pId As String)
        ' Unlike LicenseInfoExt, this encrypts the value even when it is empty.
        Li.setTextNode("id", "s", EncryptString(pId, "ENCRYPTION_KEY_PLACEHOLDER"))
    End Sub
    Public Sub setCustmerId(ByVal pId As String)
        Li.setTextNode("id", "c", EncryptString(pId, "ENCRYPTION_KEY_PLACEHOLDER"))
    End Sub
    Public Sub setLicenseMode(ByVal pId As String)
        Li.setTextNode("id", "md", pId)
    End Sub
    Public Sub setKariSw(ByVal pSw As String)
        Li.setTextNode("id", "rsv", pSw)
    End Sub
    Public Sub setKoshinSw(ByVal pSw As String)
        Li.setTextNode("id", "ksn", pSw)
    End Sub
    Public Sub disporse()
        Li = Nothing
    End Sub


End Class
#End Region
#Region "ライセンス登録レコードのクラス定義"
Public Class LicenseInfoExt

    Dim sysFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this path is ready when the database
    ''' is opened. For a RootPath of "C:\App\bin", it is "C:\App\Data\DB".
    ''' </summary>
    Dim mdbFolder As String = System.IO.Path.GetDirectoryName(RootPath) & "\Data\DB"
    Dim _DbName As String = "regiband.mdb"
    Dim Li As COM_REGIST

    Public Sub New(ByVal pKind As String)

        Li = New COM_REGIST(mdbFolder, _DbName, pKind)
    End Sub

    Public Function getSystemId() As String
        Dim wRet As String
        wRet = NVL(Li.getSystemId(), "")
        If wRet <> "" Then
            wRet = DecryptString(wRet, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Return wRet
    End Function
    Public Sub setSystemId(ByVal pValue As String)
        Dim wRet As String = ""
        ' Empty input is stored as an empty string rather than encrypted, which matches the
        ' getter, since that decrypts only non-empty values.
        If pValue <> "" Then
            wRet = EncryptString(pValue, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Li.setSystemId(wRet)
    End Sub

    Public Function getCustmerId() As String
        Dim wRet As String
        wRet = NVL(Li.getCustmerId(), "")
        If wRet <> "" Then
            wRet = DecryptString(wRet, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Return wRet
    End Function
    Public Sub setCustmerId(ByVal pValue As String)
        Dim wRet As String = ""
        If pValue <> "" Then
            wRet = EncryptString(pValue, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Li.setCustmerId(wRet)
    End Sub

    Public Function getKariSw() As String
        Return NVL(Li.getKariSw(), "0")

    End Function
    Public Sub setKariSw(ByVal pValue As String)
        Li.setKariSw(pValue)
    End Sub
    Public Function getKoshinSw() As String
        Return NVL(Li.getKoshinSw(), "0")
    End Function
    Public Sub setKoshinSw(ByVal pValue As String)
        Li.setKoshinSw(pValue)
    End Sub
    Public Function getLicenseMode() As String
        ' A missing mode reads as "k", the same value the license menu writes on success.
        Return NVL(Li.getLicenseMode(), "k")
    End Function
    Public Sub setLicenseMode(ByVal pValue As String)
        Li.setLicenseMode(pValue)
    End Sub
    Public Function getStartMode() As String
        Return NVL(Li.getStartMode(), "")
    End Function
    Public Sub setStartMode(ByVal pValue As String)
        Li.setStartMode(pValue)
    End Sub
    Public Function getMacAddr() As String
        Return NVL(Li.getMacAddr(), "")
    End Function
    Public Sub setMacAddr(ByVal pValue As String)
        Li.setMacAddr(pValue)
    End Sub

    ''' <summary>
    ''' This only drops the reference, so any later call on this instance throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub disporse()
        Li = Nothing
    End Sub

End Class

#End Region

''' <summary>
''' ドッキングパネルに乗せるコントロール用のステータス・プリセンテーション・パネル
''' </summary>
Public Class ControlStatusBarPanel
    Inherits System.Windows.Forms.StatusBarPanel

    Private _control As System.Windows.Forms.Control = Nothing

    ''' <summary>
    ''' 対象のユーザー・コントロールを参照する
    ''' </summary>
    Public ReadOnly Property Control() As System.Windows.Forms.Control
        Get
            Return _control
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New(ByVal ctr As System.Windows.Forms.Control, _
                       ByVal sb As System.Windows.Forms.StatusBar)
        MyBase.New()
        '「ユーザー描画」スタイルに設定
        Me.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        'コントロールを参照する
        _control = ctr
        '親にコントロールを追加
        sb.Controls.Add(ctr)
        'DrawItemイベントハンドラの追加
        AddHandler sb.DrawItem, AddressOf sb_DrawItem
    End Sub

    ''' <summary>
    ''' DrawItemイベントハンドラ
    ''' </summary>
    Private Sub sb_DrawItem(ByVal sender As Object, _
            ByVal sbdevent As System.Windows.Forms.StatusBarDrawItemEventArgs)
        'ボタンパネルの場合
        If sbdevent.Panel.Equals(Me) Then
            ' Moving the control on every draw keeps it over the panel after resizes or layout
            ' changes.
            _control.Bounds = sbdevent.Bounds
        End If
    End Sub
End Class
