' Runs the main window's startup in two halves around a licence check. loadStart stops a second
' instance, sets the start mode, adapts menus and toolbars to that mode, migrates data from an
' older installation once, and builds the settings object. loadMain then reads paths, paper, grid,
' colour, font and image settings from that same object into shared fields. It also fills the font
' and size lists, attaches click and mouse handlers to the toolbar buttons, and opens the
' database. The mode must be known before the registry, menus and licence check use it.
Option Strict Off
Option Explicit On 

Imports jp.co.act.gui
Imports jp.co.act.gui.common
Imports System.Data.Odbc
Imports System.Drawing.FontFamily
Imports System.Drawing.Text
Imports System.Drawing.Text.FontCollection
Imports System.Drawing.Text.InstalledFontCollection
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.ImageList
Imports Microsoft.Win32
Imports System.IO
Imports System.Data.OleDb

Partial Public Class MDIForm1
    Inherits SuperLinks

    ''' <summary>
    ''' loadStart has to run first, because it sets STARTMODE and LICENSE_SW, which this handler
    ''' reads next.
    ''' </summary>
    Private Sub MDIForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCOM_INI As COM_INI = loadStart()

        ' LICENSE_SW is set at the top of loadStart. When chkLicense returns False the process
        ' ends here.
        If LICENSE_SW = True Then
            ' In the print-only mode "PR" the licence check is skipped entirely.
            If STARTMODE <> "PR" Then
                If chkLicense() = False Then
                    End
                End If
            End If
        End If
        ' The settings object built in loadStart is handed on, so both halves read the same
        ' settings.
        Call loadMain(objCOM_INI)
    End Sub

    ' What Load does before the licence check; returns the settings of config.xml.
    Protected Function loadStart() As COM_INI


        ' A second running instance gets a message, and End stops the process before any settings
        ' are read.
        If jp.co.act.common.COM_FUNC.chkInstance() = False Then
            MsgBox("既にSUPERLinksが起動されています。終了します。", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
            End
        End If

        ' RootPath is the folder of the running assembly. Most paths below use its parent as the
        ' install root: RootPath C:\App\bin gives data under C:\App\Data.
        RootPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        ' These defaults are in place before setCommandPara is called.
        STARTMODE = "NORMAL"

        LICENSE_SW = True

        setCommandPara()

        If chkSellatraMode = True Then
            DANGOMODE = "CMEIJIN"
            DANGOMODE = "ICAN"
        Else
            STARTMODE = "FP"
            STARTMODE = "PR"
            STARTMODE = "C21"
            STARTMODE = "CE"
            STARTMODE = "NORMAL"

        End If

        'ログインIDの制御
        On Error Resume Next
        ' Each start mode has its own key under HKCU, and CreateSubKey opens it or creates it.
        ' LoginId falls back to an empty string when the value is missing. Under Resume Next, a
        ' registry failure simply leaves LoginId as it was and startup continues.
        With Registry.CurrentUser.CreateSubKey("Software\VB and VBA Program Settings\SpLinksV3.52\" & STARTMODE)
            LoginId = .GetValue("LoginId", "")
            .SetValue("RootPath", RootPath)
            .Close()
        End With
        ' Normal error raising is restored so the mode setup below is not silently skipped.
        On Error GoTo 0

        ' This is the default title; the mode blocks below overwrite it for PR, FP and CE.
        Me.Text = "SUPERLinks Ver3.52"
        If STARTMODE = "C21" Then
            Me.Text = "SUPERLinks Ver3.52　C21"
        End If


        ' The print-only mode hides the editing toolbars and most menus and disables two group
        ' boxes.
        If STARTMODE = "PR" Then
            toolBarMain.Visible = False
            ToolBar1.Visible = False
            ToolBar3.Visible = False
            GroupBox1.Enabled = False
            GroupBox5.Enabled = False


            mnuToolbar.Visible = False
            mnuNew.Visible = False
            mnuData.Visible = False
            mnuEnv.Visible = False
            mnuHelp.Visible = False

            mnuZumen.Visible = False
            mnuRoom.Visible = False
            mnuMap.Visible = False
            mnuSitae.Visible = False
            mnuWizzard.Visible = False
            mnuCreParts.Visible = False
            MenuItem9.Visible = False
            MenuItem12.Visible = False
            MenuItem20.Visible = False
            Me.Text = "SUPERLinks Ver3.52　印刷専用版"
        End If


        ' The FP mode greys out creating and opening room layouts and maps, in both the menus and
        ' the quick buttons, while drawings stay available.
        If STARTMODE = "FP" Then
            mnuNewRoom.Enabled = False
            mnuNewMap.Enabled = False
            mnuOpenRoom.Enabled = False
            mnuOpenMap.Enabled = False

            mnuRoom.Enabled = False
            mnuMap.Enabled = False
            mnuCreParts.Enabled = False
            mnuWizzard.Enabled = False

            newOpenRoom.Enabled = False
            newOpenMap.Enabled = False
            openRoom.Enabled = False
            openMap.Enabled = False

            Me.Text = "SUPERLinks Ver3.52　FP版"

        End If


        '初回起動処理
        Dim sRootPath As String = RootPath + "/../ini"
        Dim objCOM_INI As COM_INI
        ' The settings object reads from the ini folder beside bin, for example C:\App\bin/../ini.
        objCOM_INI = New COM_INI(sRootPath)

        ' The CE mode hides drawing features and greys two labels. It then offers a one-time
        ' import of room and map files from an older installation recorded under a separate
        ' registry key.
        If STARTMODE = "CE" Then
            newOpenZumen.Enabled = False
            openZumen.Enabled = False
            GroupBox5.Enabled = False

            mnuNewZumen.Visible = False
            mnuOpenZumen.Visible = False
            mnuZumen.Visible = False
            mnuData.Visible = False
            Label9.ForeColor = Color.Silver
            Label14.ForeColor = Color.Silver
            Me.Text = "SUPERLinks Ver3.52　ＣＥ版"


            Dim reg As RegistryKey
            reg = Registry.CurrentUser.OpenSubKey("Software\" & _
                  "VB and VBA Program Settings\" & _
                  "SpLinks\Startup", False)

            ' If that key is missing, nothing is offered. CopySW = "1" marks that the user asked
            ' not to be asked again. The key is closed on both branches.
            If Not IsNothing(reg) Then
                If CStr(reg.GetValue("CopySW", "")) <> "1" Then
                    Dim sCopyFromPath As String
                    Dim aFile As String
                    Dim files() As String
                    sCopyFromPath = reg.GetValue("RootPath", "")
                    reg.Close()

                    ' An empty RootPath value in the old key means there is nothing to import, so
                    ' no prompt appears.
                    If sCopyFromPath.Length > 0 Then
                        Dim ret As MsgBoxResult
                        ret = MsgBox("旧バージョンで作成した間取図と案内図を取り込みますか？", vbYesNo + vbQuestion, "SUPERLinks Ver3.52")
                        If ret = MsgBoxResult.Yes Then
                            ' Each file is copied with overwrite set to True, so a file of the
                            ' same name in the new Data folder is replaced.
                            files = Directory.GetFiles(sCopyFromPath & "\間取図\")

                            For Each aFile In files
                                File.Copy(aFile, Path.GetDirectoryName(RootPath) & "\Data\間取図\" & Path.GetFileName(aFile), True)
                            Next

                            files = Directory.GetFiles(sCopyFromPath & "\案内図\")

                            For Each aFile In files
                                File.Copy(aFile, Path.GetDirectoryName(RootPath) & "\Data\案内図\" & Path.GetFileName(aFile), True)
                            Next
                        End If

                        ' DATACONV is set to "1" whether or not the user imported anything. The
                        ' check on the DATACONV setting below reads it, so the general
                        ' older-version migration is skipped after the CE prompt.
                        objCOM_INI.setTextNode("SYS", "DATACONV", "1")
                        ret = MsgBox("次回から旧バージョンの間取図と案内図の取り込み問合せを中止しますか？", vbYesNo + vbQuestion, "SUPERLinks Ver3.52")
                        If ret = MsgBoxResult.Yes Then
                            ' A failed registry write is ignored; the only effect is that the
                            ' prompt comes back next start.
                            On Error Resume Next
                            '次回起動時のチェックフラグ更新
                            Dim regCopy As RegistryKey
                            regCopy = Registry.CurrentUser.CreateSubKey("Software\" & "VB and VBA Program Settings\" & "SpLinks\Startup")
                            regCopy.SetValue("CopySW", "1")
                            regCopy.Close()
                            On Error GoTo 0

                        End If
                    End If
                Else
                    reg.Close()
                End If
            End If
        End If

        'V3.3対応
        Dim temp As String
        ' temp is the mode suffix used in the fallback install path: NORMAL gives "", and C21
        ' gives "C21".
        temp = STARTMODE
        If temp = "NORMAL" Then temp = ""
        Dim objTemp As String = temp


        If temp = "C21" Then objTemp = "C"

        ' The migration runs only while DATACONV reads as "0", with "0" used as the default. It is
        ' set to "1" at the end of this block, so it runs once.
        If jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SYS", "DATACONV"), "0") = "0" Then
            Dim objRootPath As String
            objRootPath = ""

            ' The older versions are tried from newest to oldest, and the first non-empty result
            ' wins. If V3.51 returns "" and V3.4 returns a path, V3.4 is used and the later calls
            ' are not made.
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V3.51")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V3.4")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V3.34")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V3.33")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V33")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V32")
            If objRootPath = "" Then objRootPath = chkDataBeforeVersion("V3")

            ' When no older version is found, a fixed install path is assumed, with the mode
            ' suffix appended before \bin.
            If objRootPath.Length <= 0 Then
                objRootPath = "C:\Program Files\ExampleSoft\SUPERLinksV3" & temp & "\bin"
            End If

            ' Reg1 is the bundled database and Reg2 is the working database. loadMain later
            ' connects to Reg2 through the default DB path.
            Dim Reg1 As String = Path.GetDirectoryName(RootPath) & "\Data\DB\SuperV3.3.mdb"
            Dim Reg2 As String = Path.GetDirectoryName(RootPath) & "\Data\DB\SuperV3.mdb"
            ' When there is no older folder, the bundled database becomes the working one. Copying
            ' without overwrite fails when Reg2 already exists, and Resume Next then keeps the
            ' existing file.
            If Directory.Exists(objRootPath & "") = False Then
                On Error Resume Next
                File.Copy(Reg1, Reg2)
            Else

                On Error Resume Next
                ' Clearing Err first means the Err.Number test below reflects only this copy.
                Err.Clear()
                ' The older database is looked for in Data\DB one level above the older bin
                ' folder. File.Copy without overwrite fails when Reg2 already exists or the source
                ' is missing, and either failure falls back to copying Reg1.
                File.Copy(Path.GetDirectoryName(objRootPath) & "\Data\DB\SuperV3.mdb", Reg2)
                If Err.Number <> 0 Then
                    File.Copy(Reg1, Reg2)
                Else
                    '(20080714)
                    Dim Conn As OdbcConnection = New OdbcConnection
                    ' After the old database is copied, its three reference tables are dropped and
                    ' refilled from the bundled database. The user's other data stays, and these
                    ' masters match the current version.
                    Dim sConn As String = "Driver={Microsoft Access Driver (*.mdb)};"
                    sConn = sConn & "DBQ=" & Reg2 & ";"
                    Conn.ConnectionString = sConn
                    Conn.Open()

                    Dim Cmd2 As OdbcCommand
                    Cmd2 = Conn.CreateCommand()
                    ' Each DROP may fail, for instance when a table is absent, and that failure is
                    ' ignored.
                    On Error Resume Next
                    Cmd2.CommandText = "DROP TABLE CSV表示項目"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.CommandText = "DROP TABLE T_沿線マスタ"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.CommandText = "DROP TABLE T_駅マスタ"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.Dispose()
                    Conn.Close()
                    Conn.Dispose()

                    sConn = "Driver={Microsoft Access Driver (*.mdb)};"
                    sConn = sConn & "DBQ=" & Reg1 & ";"
                    ' From here, errors while opening Reg1 or copying the tables are raised again
                    ' instead of ignored.
                    On Error GoTo 0

                    Conn.ConnectionString = sConn
                    Conn.Open()

                    Cmd2 = Conn.CreateCommand()

                    ' In Access SQL, SELECT INTO with IN "path" creates the table in the external
                    ' file Reg2 from the table in the connected Reg1. The target table must not
                    ' exist yet, which is why it was dropped above.
                    Cmd2.CommandText = "SELECT * INTO CSV表示項目 IN """ & Reg2 & """ FROM CSV表示項目"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.CommandText = "SELECT * INTO T_沿線マスタ IN """ & Reg2 & """ FROM T_沿線マスタ"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.CommandText = "SELECT * INTO T_駅マスタ IN """ & Reg2 & """ FROM T_駅マスタ"
                    Cmd2.ExecuteNonQuery()
                    Cmd2.Dispose()
                    Conn.Close()
                    Conn.Dispose()

                End If

                ' The folder copies below ignore each failure. They copy without overwrite, so
                ' files already in the new Data folders keep their content.
                On Error Resume Next
                Dim files() As String

                'V3.3
                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\図面")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\図面\" & Path.GetFileName(files(Layer)), False)
                Next Layer

                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\間取図")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\間取図\" & Path.GetFileName(files(Layer)), False)
                Next Layer

                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\案内図")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\案内図\" & Path.GetFileName(files(Layer)), False)
                Next Layer

                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\部屋")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\部屋\" & Path.GetFileName(files(Layer)), False)
                Next Layer

                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\建具")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\建具\" & Path.GetFileName(files(Layer)), False)
                Next Layer

                files = Directory.GetFiles(Path.GetDirectoryName(objRootPath) & "\Data\住宅設備")
                For Layer As Integer = 0 To files.Length - 1
                    File.Copy(files(Layer), Path.GetDirectoryName(RootPath) & "\Data\住宅設備\" & Path.GetFileName(files(Layer)), False)
                Next Layer

            End If

            ' The flag is set after either branch, so the migration is not attempted again.
            objCOM_INI.setTextNode("SYS", "DATACONV", "1")

        End If

        Dim i As Integer
        Dim j As Integer

        ' The window is placed near the top-left and sized from the primary screen: a 1920x1080
        ' screen gives 1890x1040.
        Me.Top = 2
        Me.Left = 2
        Me.Width = Screen.PrimaryScreen.Bounds.Width - 30
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 40

        ' Five child-form slots start empty.
        For i = 0 To 4
            fChild(i) = Nothing
        Next

        ico = New System.Drawing.Icon(RootPath & "\images\Pen.ico")
        ico2 = New System.Drawing.Icon(RootPath & "\images\Pen2.ico")

        ' The cursors are made from the icons' handles, and the icons are kept in fields.
        drawCursor = New Cursor(ico.Handle)
        drawCursor2 = New Cursor(ico2.Handle)

        ' Each support URL falls back to a built-in default when the setting is empty.
        URL_License = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("URL", "LICENSE"), "https://www.examplesoft.example/v3/")
        URL_License2 = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("URL", "LICENSE2"), "https://www.examplesoft.example/c21/")
        URL_Support = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("URL", "SUPPORT"), "http://rsup.net/examplesoft")

        gijibi = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEST", "GIJIBI"), "")
        ' Load passes this object on to loadMain.
        Return objCOM_INI
    End Function

    ' What Load does after the licence check.
    Protected Sub loadMain(ByVal objCOM_INI As COM_INI)
        Dim i As Integer
        Dim j As Integer

        Dim strDesktopPath As String
        Dim strImagePath As String

        ' The default image folder is a subfolder on the current user's desktop.
        strDesktopPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        strImagePath = "\SUPERLinks用画像"

        '### パス設定読み込みと設定
        ZumenPath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "ZUMEN"), Path.GetDirectoryName(RootPath) & "\Data\図面")
        ' Each data folder comes from the PATH section, or else from a folder under Data in the
        ' install root. The template folder is always fixed.
        RoomPath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "ROOM"), Path.GetDirectoryName(RootPath) & "\Data\間取図")
        MapPath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "MAP"), Path.GetDirectoryName(RootPath) & "\Data\案内図")
        PartsPath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "PARTS"), Path.GetDirectoryName(RootPath) & "\Data\部品")
        TenplatePath = Path.GetDirectoryName(RootPath) & "\Template"
        ImagePath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "IMAGE"), strDesktopPath & strImagePath)

        ' Only the default desktop folder is created here; a configured image path is used as it
        ' is. If creating it fails, images go to the イメージ folder under Data instead.
        If ImagePath = strDesktopPath & strImagePath Then
            On Error Resume Next
            If Directory.Exists(ImagePath) = False Then
                Directory.CreateDirectory(ImagePath)
            End If
            If Err.Number <> 0 Then
                ImagePath = Path.GetDirectoryName(RootPath) & "\Data\イメージ"

            End If
            On Error GoTo 0
        End If

        ' When chkSellatraMode returns True, the database is chosen by name further down, so no
        ' Access path is built.
        If chkSellatraMode() = True Then
        Else
            ' The DB/CONN_STRING setting holds a folder, since \SuperV3.mdb is appended to it.
            ' With that setting empty and DbPath C:\App\Data\DB, the result is
            ' DBQ=C:\App\Data\DB\SuperV3.mdb.
            DbPath = jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("PATH", "DATABASE"), Path.GetDirectoryName(RootPath) & "\Data\DB")
            dbConnSring = "Driver={Microsoft Access Driver (*.mdb)};" & _
                                  "DBQ=" & jp.co.act.common.COM_FUNC.NVLDir(objCOM_INI.getTextNode("DB", "CONN_STRING"), DbPath) & "\SuperV3.mdb"
            ' The same connection string is stored on ComBase, so code using that shared field
            ' reaches the same file.
            jp.co.act.form.ComBase.pCB_ConnString = dbConnSring
        End If


        ' Each NVL call's second argument is the value used when the setting is empty, and its
        ' type follows the field it feeds.
        sSetCompany = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SYS", "SETCOMP"), False)

        '### キャンバスズーム率初期化
        sysZoom = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "ZOOM"), 0.6)

        '### Wizzard ON/OFF
        bWizzard = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "WIZZARD"), True)

        '### 用紙初期化
        bPaperInfo = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "PAPERINFO"), True)
        PaperInfo.bOrient = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "ORIENT"), True)
        PaperInfo.sSizeZumen = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "PAPERSIZE"), "A4")
        ' The maximum width and height come from the paper name and orientation, for example A4
        ' with the stored orientation flag.
        PaperInfo.iMaxWidth = getPaperSize(PaperInfo.sSizeZumen, PaperInfo.bOrient).Width
        PaperInfo.iMaxHeight = getPaperSize(PaperInfo.sSizeZumen, PaperInfo.bOrient).Height
        ' KENX and KENY default to 30 each.
        PaperInfo.iMaxKenX = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "KENX"), 30)
        PaperInfo.iMaxKenY = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "KENY"), 30)

        '### マージン初期化
        PaperInfo.iMarginLeft = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("MARGIN", "LEFT"), 20)
        PaperInfo.iMarginTop = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("MARGIN", "TOP"), 20)
        PaperInfo.iMarginRight = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("MARGIN", "RIGHT"), 20)
        PaperInfo.iMarginBottom = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("MARGIN", "BOTTOM"), 20)

        '### グリッド初期化
        PaperInfo.bGridSW = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "GRID"), True)
        PaperInfo.fGridSpan = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "GRIDSPAN"), 9)
        PaperInfo.iGridGroupCnt = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "GRIDCOUNT"), 5)
        PaperInfo.iGridGroupCntRoom = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "GRIDCOUNTROOM"), 6)
        ' New canvases start from these paper settings, and the exit saves them.
        [global].PaperInfo = PaperInfo
        iniRoomDist = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SYS", "GRIDROOMDIST"), 900)
        ' A stored 0 counts as unset, so both missing and 0 give 900.
        If iniRoomDist = 0 Then iniRoomDist = 900

        '### 線幅タイプ初期化
        WALL_WIDTH = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "WALLWIDTH"), 10)
        roomMaxFontsize = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "ROOMMAXFONTSIZE"), 20)
        roomPresize = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "ROOMPRESIZE"), 1)

        '### CSV
        csvInputName = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("CSV", "INDEFNAME"), "オリジナル")
        csvOutputName = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("CSV", "OUTDEFNAME"), "オリジナル")

        '### UnderPIC RatioKeep Check
        If jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("UNDERPIC", "KEEPRATIO"), "true") = "true" Then
            bKeepRatio = True
        Else
            bKeepRatio = False
        End If

        '###  線幅タイプ　メニュー制御
        Select Case WALL_WIDTH
            ' 10, 15 and 20 check W1, W2 and W3; any other width checks W0. Exactly one of the
            ' four items ends up checked.
            Case 10
                mnuWallW0.Checked = False
                mnuWallW1.Checked = True
                mnuWallW2.Checked = False
                mnuWallW3.Checked = False

            Case 15
                mnuWallW0.Checked = False
                mnuWallW1.Checked = False
                mnuWallW2.Checked = True
                mnuWallW3.Checked = False
            Case 20
                mnuWallW0.Checked = False
                mnuWallW1.Checked = False
                mnuWallW2.Checked = False
                mnuWallW3.Checked = True
            Case Else
                mnuWallW0.Checked = True
                mnuWallW1.Checked = False
                mnuWallW2.Checked = False
                mnuWallW3.Checked = False
        End Select

        '### 案内図デフォルト線幅
        MAP_WIDTH = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("SETTING", "MAPWALLWIDTH"), 20)
        ' The map line width is held at a minimum of 20, so a stored 15 becomes 20 before
        ' setMapWidth applies it.
        If MAP_WIDTH < 20 Then MAP_WIDTH = 20
        setMapWidth(Me, MAP_WIDTH)


        '===================================
        'ベースカラーの設定
        baseScreenColor = ColorTranslator.FromWin32(jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("COLOR", "BASE"), 8438015))
        ' baseScreenColor came through ColorTranslator.FromWin32, so COLOR/BASE is stored as a
        ' Win32 COLORREF integer with red in the low byte.
        ToolBar1.BackColor = baseScreenColor
        ToolBar3.BackColor = baseScreenColor
        '===================================
        For i = 0 To 15
            ' Sixteen custom colours, C0 to C15, are read, each defaulting to 0.
            myColor(i) = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("COLOR", "C" & CStr(i)), 0)
        Next

        '================
        '文字の設定
        [global].font = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEXT", "FONT"), "ＭＳ ゴシック")
        ' The font size, colour and text alignment positions default to 12, 0, 0 and 1.
        fontSize = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEXT", "FONTSIZE"), 12)
        fontColor = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEXT", "FONTCOLOR"), 0)
        textHpos = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEXT", "HPOS"), 0)
        textVpos = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("TEXT", "VPOS"), 1)


        ' Six room categories map to ENV ROOM1 to ROOM6. No default is given, so each entry holds
        ' whatever getTextNode returns.
        envRoom = New Hashtable()
        envRoom("和室") = objCOM_INI.getTextNode("ENV", "ROOM1")
        envRoom("洋室") = objCOM_INI.getTextNode("ENV", "ROOM2")
        envRoom("水廻り") = objCOM_INI.getTextNode("ENV", "ROOM3")
        envRoom("ＬＤＫ") = objCOM_INI.getTextNode("ENV", "ROOM4")
        envRoom("収納") = objCOM_INI.getTextNode("ENV", "ROOM5")
        envRoom("その他") = objCOM_INI.getTextNode("ENV", "ROOM6")

        fontRoom = objCOM_INI.getTextNode("ENV", "ROOMFONT")


        '================

        PaperInfo.bPicSW = False
        ' The colour, continuous-input and no-save flags start cleared on every launch.
        bColor = False
        bInpRenzoku = False

        bNoSaveTg = False

        ' The grid menu mirrors the paper setting, while snap-to-grid always starts on.
        mnuGrid.Checked = PaperInfo.bGridSW
        mnuOnGrid.Checked = True

        ' Seven span buttons fill btn, and index 6 holds span10.
        btn(0) = span1
        btn(1) = span2
        btn(2) = span3
        btn(3) = span4
        btn(4) = span5
        btn(5) = span6
        btn(6) = span10

        setGridDistList(selLenList)
        ' The distance list shows iniRoomDist, which is already 900 when the setting was 0 or
        ' missing.
        selLenList.Text = iniRoomDist

        setSpanBtn(btn, PaperInfo.iGridGroupCntRoom)

        ' The checkbox copies mnuOnGrid, which was just set True.
        chkGrid.Checked = mnuOnGrid.Checked

        '================================================
        'StatusBarに処理日付と時間を表示する
        StatusBar.ShowPanels = True
        ' Format "d" shows the short date and "T" the long time.
        Dim DatePanel As New DateTimePanel
        DatePanel.Format = "d"
        StatusBar.Panels.Add(DatePanel)
        Dim TimePanel As New DateTimePanel
        TimePanel.Format = "T"
        StatusBar.Panels.Add(TimePanel)
        '====================================================

        'フォント＆色の選択

        Dim cFont As System.Drawing.Text.InstalledFontCollection

        ' Only families that support the Regular style are listed. lstFont and selFont receive the
        ' same index i, so SelectedIndex i selects the configured font. If that font is not
        ' installed, nothing is selected.
        cFont = New System.Drawing.Text.InstalledFontCollection()

        Dim f As System.Drawing.FontFamily
        i = 0
        selFont.Items.Clear()
        For Each f In cFont.Families
            If f.IsStyleAvailable(FontStyle.Regular) Then
                'ファミリがRegularスタイルをサポートしている時実行
                '※サポートしていなければ、Boldスタイルなども指定されているときに、
                '　例外が発生する可能性がある
                ReDim Preserve lstFont(i)
                lstFont(i) = f.Name

                selFont.Items.Add(f.Name)
                If f.Name = [global].font Then
                    selFont.SelectedIndex = i
                End If
                i = i + 1
            End If

        Next
        ' The collection is disposed once the family names have been copied.
        cFont.Dispose()
        cFont = Nothing

        'サイズもコンボボックスへセット
        selFontSize.Items.Add("8")
        ' The list is fixed. Text is set directly at the selFontSize.Text assignment below, so a
        ' stored size such as 13 shows even though it is not in the list.
        selFontSize.Items.Add("9")
        selFontSize.Items.Add("10")
        selFontSize.Items.Add("11")
        selFontSize.Items.Add("12")
        selFontSize.Items.Add("14")
        selFontSize.Items.Add("16")
        selFontSize.Items.Add("18")
        selFontSize.Items.Add("20")
        selFontSize.Items.Add("22")
        selFontSize.Items.Add("24")
        selFontSize.Items.Add("26")
        selFontSize.Items.Add("28")
        selFontSize.Items.Add("36")
        selFontSize.Items.Add("48")
        selFontSize.Items.Add("72")

        selFontSize.Text = fontSize

        setBaseBtnColor()

        TextInfo.FontColor = fontColor

        setMenuItem()

        DragEntry = False

        setBaseColor()

        '===ToolBar 

        Dim enumToolBtnIdx As Integer
        ' Resume Next stays on to the end of this method, so a failure while wiring buttons or
        ' setting up the database is skipped and the next statement runs.
        On Error Resume Next

        enumToolBtnIdx = 0
        ' btnMain collects the toolbar's direct Button controls and every child of its GroupBoxes,
        ' in control order. Each ReDim sizes the array to index+1, so after three entries the
        ' upper bound is 3 and element 3 is Nothing.
        For i = 0 To toolBarMain.Controls.Count - 1
            ' The match is on the exact type name, so a class derived from Button is not picked
            ' up.
            If toolBarMain.Controls(i).GetType.Name = "Button" Then
                ReDim Preserve btnMain(enumToolBtnIdx + 1)
                btnMain(enumToolBtnIdx) = _
                             toolBarMain.Controls(i)
                AddHandler btnMain(enumToolBtnIdx).Click, AddressOf toolBarMain_Click
                AddHandler btnMain(enumToolBtnIdx).MouseMove, AddressOf toolBarMain_MouseMove
                AddHandler btnMain(enumToolBtnIdx).MouseLeave, AddressOf toolBarMain_MouseLeave
                enumToolBtnIdx = enumToolBtnIdx + 1
            ElseIf toolBarMain.Controls(i).GetType.Name = "GroupBox" Then
                For j = 0 To toolBarMain.Controls(i).Controls.Count - 1
                    ReDim Preserve btnMain(enumToolBtnIdx + 1)
                    btnMain(enumToolBtnIdx) = toolBarMain.Controls(i).Controls(j)
                    AddHandler btnMain(enumToolBtnIdx).Click, AddressOf toolBarMain_Click
                    AddHandler btnMain(enumToolBtnIdx).MouseMove, AddressOf toolBarMain_MouseMove
                    AddHandler btnMain(enumToolBtnIdx).MouseLeave, AddressOf toolBarMain_MouseLeave
                    enumToolBtnIdx = enumToolBtnIdx + 1
                Next j
            End If
        Next i

        '== Btn Baseを切り出し

        enumToolBtnIdx = 0
        ' btnBases takes only the direct Button controls of GrpBase, with their own running index.
        For i = 0 To GrpBase.Controls.Count - 1
            If GrpBase.Controls(i).GetType.Name = "Button" Then
                ReDim Preserve btnBases(enumToolBtnIdx + 1)
                btnBases(enumToolBtnIdx) = _
                             GrpBase.Controls(i)
                AddHandler btnBases(enumToolBtnIdx).Click, AddressOf btnBases_Click
                AddHandler btnBases(enumToolBtnIdx).MouseMove, AddressOf btnBases_MouseMove
                AddHandler btnBases(enumToolBtnIdx).MouseLeave, AddressOf btnBases_MouseLeave
                enumToolBtnIdx = enumToolBtnIdx + 1
            End If
        Next i
        setGrpBase(True)

        ' Every control in GrpInsRoom is taken, and its array index equals its control index. The
        ' same holds for GrpInsMap below.
        For i = 0 To GrpInsRoom.Controls.Count - 1
            ReDim Preserve btnRooms(i + 1)
            btnRooms(i) = GrpInsRoom.Controls(i)
            AddHandler btnRooms(i).Click, AddressOf btnRooms_Click
            AddHandler btnRooms(i).MouseMove, AddressOf btnRooms_MouseMove
            AddHandler btnRooms(i).MouseLeave, AddressOf btnRooms_MouseLeave

        Next
        setGrpInsRoom(True)

        For i = 0 To GrpInsMap.Controls.Count - 1
            ReDim Preserve btnMaps(i + 1)
            btnMaps(i) = GrpInsMap.Controls(i)
            AddHandler btnMaps(i).Click, AddressOf btnMaps_Click
            AddHandler btnMaps(i).MouseMove, AddressOf btnMaps_MouseMove
            AddHandler btnMaps(i).MouseLeave, AddressOf btnMaps_MouseLeave
        Next

        ' In that mode the database is chosen by name according to DANGOMODE, database menus are
        ' hidden, and startSellatra takes over. Otherwise the Access database is opened and the
        ' column names for 売買, 賃貸 and 自社 are read.
        If chkSellatraMode() = True Then
            If DANGOMODE = "ICAN" Then
                DBName = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("DB", "DATABASE"), "ICanSQL")
            Else
                DBName = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("DB", "DATABASE"), "DB_LanSQL")
            End If

            '物件 - 開くメニュー非表示
            GroupBox5.Visible = False
            insDbArea.Visible = False
            setDbData.Visible = False
            mnuData.Visible = False
            mnuSaveAs.Visible = False
            mnuSave.Text = "保存(&S)"

            startSellatra()
        Else
            DB = New jp.co.act.common.COM_DB(dbConnSring, RootPath)
            DBColBai = getDBColName("売買", DB.CONN)
            DBColChin = getDBColName("賃貸", DB.CONN)
            DBColComp = getDBColName("自社", DB.CONN)
        End If

        ' Both dialog switches default to True when not set.
        DispDialogGrid = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("ENV", "SETGRID"), True)
        DispDialogCompany = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("ENV", "COMPANY"), True)

        ImageType = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGETYPE"), "jpg")
        ImageSizeX = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGESIZEX"), 600)
        ImageSizeY = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGESIZEY"), 600)
        ImageSizeC = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGESIZEC"), 30)
        ' ImageSizeN defaults to the string "600", unlike the numeric defaults around it.
        ImageSizeN = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGESIZEN"), "600")
        ImageSelCapa = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGESELCAPA"), False)
        ImageTrim = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGETRIM"), True)
        ImageImportX = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGEIMPORTX"), 600)
        ImageImportY = jp.co.act.common.COM_FUNC.NVL(objCOM_INI.getTextNode("IMG", "IMAGEIMPORTY"), 600)

        ' Only this local reference is cleared; the values read from it now live in shared fields.
        objCOM_INI = Nothing

    End Sub
End Class
