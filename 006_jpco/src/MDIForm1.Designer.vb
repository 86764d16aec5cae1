Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports classSystem.classComponent.classMent.classDatabase.classMentData
Imports classSystem.classComponent.classMent.classGDI
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class MDIForm1
    Inherits SuperLinks

    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The part files listed in the parts palette (setSelImageList clears and refills it).
        files = New ArrayList()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIForm1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuNewZumen = New System.Windows.Forms.MenuItem()
        Me.mnuNewRoom = New System.Windows.Forms.MenuItem()
        Me.mnuNewMap = New System.Windows.Forms.MenuItem()
        Me.mnuOpen = New System.Windows.Forms.MenuItem()
        Me.mnuOpenZumen = New System.Windows.Forms.MenuItem()
        Me.mnuOpenRoom = New System.Windows.Forms.MenuItem()
        Me.mnuOpenMap = New System.Windows.Forms.MenuItem()
        Me.mnuClose = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuSave = New System.Windows.Forms.MenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem()
        Me.mnuSaveImage = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuMargin = New System.Windows.Forms.MenuItem()
        Me.mnuPreview = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuUndo = New System.Windows.Forms.MenuItem()
        Me.mnuRedo = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuCut = New System.Windows.Forms.MenuItem()
        Me.mnuCopy = New System.Windows.Forms.MenuItem()
        Me.mnuPaste = New System.Windows.Forms.MenuItem()
        Me.mnuDel = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.mnuEditText = New System.Windows.Forms.MenuItem()
        Me.mnuEditColor = New System.Windows.Forms.MenuItem()
        Me.mnuColorFore = New System.Windows.Forms.MenuItem()
        Me.mnuColorBack = New System.Windows.Forms.MenuItem()
        Me.mnuColorLine = New System.Windows.Forms.MenuItem()
        Me.mnuEditPaint = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.mnuEditLine = New System.Windows.Forms.MenuItem()
        Me.mnuRound = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.mnuGroup = New System.Windows.Forms.MenuItem()
        Me.mnuGroupOn = New System.Windows.Forms.MenuItem()
        Me.mnuGroupOff = New System.Windows.Forms.MenuItem()
        Me.mnuReverse = New System.Windows.Forms.MenuItem()
        Me.mnuFront = New System.Windows.Forms.MenuItem()
        Me.mnuBack = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.mnuRotate = New System.Windows.Forms.MenuItem()
        Me.ROT_90 = New System.Windows.Forms.MenuItem()
        Me.ROT_270 = New System.Windows.Forms.MenuItem()
        Me.ROT_180 = New System.Windows.Forms.MenuItem()
        Me.REV_V = New System.Windows.Forms.MenuItem()
        Me.REV_H = New System.Windows.Forms.MenuItem()
        Me.ROT_FREE = New System.Windows.Forms.MenuItem()
        Me.mnuFix = New System.Windows.Forms.MenuItem()
        Me.mnuFixOn = New System.Windows.Forms.MenuItem()
        Me.mnuFixOff = New System.Windows.Forms.MenuItem()
        Me.mnuDisp = New System.Windows.Forms.MenuItem()
        Me.mnuZoom = New System.Windows.Forms.MenuItem()
        Me.mnuGrid = New System.Windows.Forms.MenuItem()
        Me.mnuOnGrid = New System.Windows.Forms.MenuItem()
        Me.mnuToolbar = New System.Windows.Forms.MenuItem()
        Me.mnuToolbarMain = New System.Windows.Forms.MenuItem()
        Me.mnuToolbarCanbus = New System.Windows.Forms.MenuItem()
        Me.mnuToolbarFormat = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuColorOff = New System.Windows.Forms.MenuItem()
        Me.mnuWizzard = New System.Windows.Forms.MenuItem()
        Me.mnuCreate = New System.Windows.Forms.MenuItem()
        Me.mnuZumen = New System.Windows.Forms.MenuItem()
        Me.mnuInsRoom = New System.Windows.Forms.MenuItem()
        Me.mnuInsMap = New System.Windows.Forms.MenuItem()
        Me.mnuInsPic = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.insDbArea = New System.Windows.Forms.MenuItem()
        Me.setDbData = New System.Windows.Forms.MenuItem()
        Me.mnuRoom = New System.Windows.Forms.MenuItem()
        Me.mnuInsPoll = New System.Windows.Forms.MenuItem()
        Me.mnuInsWall = New System.Windows.Forms.MenuItem()
        Me.mnuInsWallS = New System.Windows.Forms.MenuItem()
        Me.mnuInsWallW = New System.Windows.Forms.MenuItem()
        Me.mnuWallW = New System.Windows.Forms.MenuItem()
        Me.mnuWallW0 = New System.Windows.Forms.MenuItem()
        Me.mnuWallW1 = New System.Windows.Forms.MenuItem()
        Me.mnuWallW2 = New System.Windows.Forms.MenuItem()
        Me.mnuWallW3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.mnuWallfree = New System.Windows.Forms.MenuItem()
        Me.mnuWallfreeX = New System.Windows.Forms.MenuItem()
        Me.mnuCutWall = New System.Windows.Forms.MenuItem()
        Me.munScale = New System.Windows.Forms.MenuItem()
        Me.mnuSetPosWall = New System.Windows.Forms.MenuItem()
        Me.mnuSetPosWallOn = New System.Windows.Forms.MenuItem()
        Me.mnuSetPosWallOff = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuRndRoom = New System.Windows.Forms.MenuItem()
        Me.mnuHeyaMarge = New System.Windows.Forms.MenuItem()
        Me.mnuDivHeyaName = New System.Windows.Forms.MenuItem()
        Me.mnuConnDraw = New System.Windows.Forms.MenuItem()
        Me.mnuConnDrawOff = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.mnuDspName = New System.Windows.Forms.MenuItem()
        Me.mnuDspScale = New System.Windows.Forms.MenuItem()
        Me.mnuM2 = New System.Windows.Forms.MenuItem()
        Me.mnuMap = New System.Windows.Forms.MenuItem()
        Me.mnuMapRotary = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.mnuMapW = New System.Windows.Forms.MenuItem()
        Me.mnuMapW0 = New System.Windows.Forms.MenuItem()
        Me.mnuMapW1 = New System.Windows.Forms.MenuItem()
        Me.mnuMapW2 = New System.Windows.Forms.MenuItem()
        Me.mnuMapW3 = New System.Windows.Forms.MenuItem()
        Me.mnuMapW4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.mnuSelParts = New System.Windows.Forms.MenuItem()
        Me.mnuDraw = New System.Windows.Forms.MenuItem()
        Me.mnuDrawText = New System.Windows.Forms.MenuItem()
        Me.mnuDrawRect = New System.Windows.Forms.MenuItem()
        Me.mnuDrawLine = New System.Windows.Forms.MenuItem()
        Me.mnuDrawZigzag = New System.Windows.Forms.MenuItem()
        Me.mnuDrawCircle = New System.Windows.Forms.MenuItem()
        Me.mnuDrawPai = New System.Windows.Forms.MenuItem()
        Me.mnuDrawHoi = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuParts = New System.Windows.Forms.MenuItem()
        Me.mnuPartsRoom = New System.Windows.Forms.MenuItem()
        Me.mnuHeya = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuPartsOther = New System.Windows.Forms.MenuItem()
        Me.mnuSitae = New System.Windows.Forms.MenuItem()
        Me.mnuInsSitae = New System.Windows.Forms.MenuItem()
        Me.mnuEdtSitae = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.mnuCreParts = New System.Windows.Forms.MenuItem()
        Me.mnuData = New System.Windows.Forms.MenuItem()
        Me.mnuBukken = New System.Windows.Forms.MenuItem()
        Me.mnuChintai = New System.Windows.Forms.MenuItem()
        Me.mnuBaibai = New System.Windows.Forms.MenuItem()
        Me.mnuCampany = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuCsv = New System.Windows.Forms.MenuItem()
        Me.mnuCsvOut = New System.Windows.Forms.MenuItem()
        Me.mnuCsvOutChintai = New System.Windows.Forms.MenuItem()
        Me.mnuCsvOutBaibai = New System.Windows.Forms.MenuItem()
        Me.mnuCsvIn = New System.Windows.Forms.MenuItem()
        Me.mnuCsvInChintai = New System.Windows.Forms.MenuItem()
        Me.mnuCsvInBaibai = New System.Windows.Forms.MenuItem()
        Me.mnuWindow = New System.Windows.Forms.MenuItem()
        Me.mnuH = New System.Windows.Forms.MenuItem()
        Me.mnuV = New System.Windows.Forms.MenuItem()
        Me.mnuD = New System.Windows.Forms.MenuItem()
        Me.mnuEnv = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuVersion = New System.Windows.Forms.MenuItem()
        Me.mnuSite = New System.Windows.Forms.MenuItem()
        Me.mnuLicense = New System.Windows.Forms.MenuItem()
        Me.mnuSupport = New System.Windows.Forms.MenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.StatusBarZoom = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPosition = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarSize = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarScale = New System.Windows.Forms.StatusBarPanel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolBar1 = New System.Windows.Forms.Panel()
        Me.GrpInsRoom = New System.Windows.Forms.GroupBox()
        Me.selTop0_5 = New System.Windows.Forms.Button()
        Me.selTop0_4 = New System.Windows.Forms.Button()
        Me.selTop0_3 = New System.Windows.Forms.Button()
        Me.selTop0_2 = New System.Windows.Forms.Button()
        Me.selTop0_1 = New System.Windows.Forms.Button()
        Me.selTop0 = New System.Windows.Forms.Button()
        Me.selTop3_8 = New System.Windows.Forms.Button()
        Me.selTop1_6 = New System.Windows.Forms.Button()
        Me.selTop3_10 = New System.Windows.Forms.Button()
        Me.selTop3_9 = New System.Windows.Forms.Button()
        Me.selTop3_7 = New System.Windows.Forms.Button()
        Me.selTop3_6 = New System.Windows.Forms.Button()
        Me.selTop3_5 = New System.Windows.Forms.Button()
        Me.selTop3_4 = New System.Windows.Forms.Button()
        Me.selTop3_3 = New System.Windows.Forms.Button()
        Me.selTop3_2 = New System.Windows.Forms.Button()
        Me.selTop3_1 = New System.Windows.Forms.Button()
        Me.selTop2_8 = New System.Windows.Forms.Button()
        Me.selTop2_7 = New System.Windows.Forms.Button()
        Me.selTop2_6 = New System.Windows.Forms.Button()
        Me.selTop2_5 = New System.Windows.Forms.Button()
        Me.selTop2_4 = New System.Windows.Forms.Button()
        Me.selTop2_3 = New System.Windows.Forms.Button()
        Me.selTop2_2 = New System.Windows.Forms.Button()
        Me.selTop2_1 = New System.Windows.Forms.Button()
        Me.selTop1_7 = New System.Windows.Forms.Button()
        Me.selTop1_5 = New System.Windows.Forms.Button()
        Me.selTop1_4 = New System.Windows.Forms.Button()
        Me.selTop1_3 = New System.Windows.Forms.Button()
        Me.selTop1_2 = New System.Windows.Forms.Button()
        Me.selTop1_1 = New System.Windows.Forms.Button()
        Me.selTop3 = New System.Windows.Forms.Button()
        Me.selTop2 = New System.Windows.Forms.Button()
        Me.selTop1 = New System.Windows.Forms.Button()
        Me.GrpInsMap = New System.Windows.Forms.GroupBox()
        Me.selMap_12 = New System.Windows.Forms.Button()
        Me.selMap_11 = New System.Windows.Forms.Button()
        Me.selMap_3 = New System.Windows.Forms.Button()
        Me.selMap_10 = New System.Windows.Forms.Button()
        Me.selMap_9 = New System.Windows.Forms.Button()
        Me.selMap_8 = New System.Windows.Forms.Button()
        Me.selMap_7 = New System.Windows.Forms.Button()
        Me.selMap_6 = New System.Windows.Forms.Button()
        Me.selMap_5 = New System.Windows.Forms.Button()
        Me.selMap_4 = New System.Windows.Forms.Button()
        Me.selMap_2 = New System.Windows.Forms.Button()
        Me.selMap_1 = New System.Windows.Forms.Button()
        Me.GrpBase = New System.Windows.Forms.GroupBox()
        Me.selBase2_6 = New System.Windows.Forms.Button()
        Me.selBase2_5 = New System.Windows.Forms.Button()
        Me.selBase1_6 = New System.Windows.Forms.Button()
        Me.selForeColor = New System.Windows.Forms.Label()
        Me.selBase0 = New System.Windows.Forms.Button()
        Me.selBase0_1 = New System.Windows.Forms.Button()
        Me.selFontSize = New System.Windows.Forms.ComboBox()
        Me.selFont = New System.Windows.Forms.ComboBox()
        Me.selBase0_8 = New System.Windows.Forms.Button()
        Me.selBase0_7 = New System.Windows.Forms.Button()
        Me.selBase0_6 = New System.Windows.Forms.Button()
        Me.selBase0_5 = New System.Windows.Forms.Button()
        Me.selBase0_4 = New System.Windows.Forms.Button()
        Me.selBase0_3 = New System.Windows.Forms.Button()
        Me.selBase0_2 = New System.Windows.Forms.Button()
        Me.selBase2_4 = New System.Windows.Forms.Button()
        Me.selBase2_3 = New System.Windows.Forms.Button()
        Me.selBase2_2 = New System.Windows.Forms.Button()
        Me.selBase2_1 = New System.Windows.Forms.Button()
        Me.selBase2 = New System.Windows.Forms.Button()
        Me.selBase1_5 = New System.Windows.Forms.Button()
        Me.selBase1_4 = New System.Windows.Forms.Button()
        Me.selBase1_3 = New System.Windows.Forms.Button()
        Me.selBase1_1 = New System.Windows.Forms.Button()
        Me.selBase1_2 = New System.Windows.Forms.Button()
        Me.selBase1 = New System.Windows.Forms.Button()
        Me.GrpInsZumen = New System.Windows.Forms.GroupBox()
        Me.insPic = New System.Windows.Forms.Button()
        Me.insMap = New System.Windows.Forms.Button()
        Me.insRoom = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lstParts = New System.Windows.Forms.ListBox()
        Me.chkImgMode = New System.Windows.Forms.CheckBox()
        Me.pnlParts = New System.Windows.Forms.Panel()
        Me.toolBarMain = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ColorOff = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.InsSitae = New System.Windows.Forms.Button()
        Me.boxGrid = New System.Windows.Forms.GroupBox()
        Me.span10 = New System.Windows.Forms.Button()
        Me.selLenList = New System.Windows.Forms.ComboBox()
        Me.chkGrid = New System.Windows.Forms.CheckBox()
        Me.span6 = New System.Windows.Forms.Button()
        Me.span5 = New System.Windows.Forms.Button()
        Me.span4 = New System.Windows.Forms.Button()
        Me.span3 = New System.Windows.Forms.Button()
        Me.span2 = New System.Windows.Forms.Button()
        Me.span1 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.mentDbChintai = New System.Windows.Forms.Button()
        Me.mentDbBaibai = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Preview = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.printZumen = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.saveFile = New System.Windows.Forms.Button()
        Me.saveImage = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.openMap = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.openRoom = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.openZumen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.newOpenMap = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.newOpenRoom = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.newOpenZumen = New System.Windows.Forms.Button()
        Me.ToolBar3 = New System.Windows.Forms.Panel()
        Me.btnChg = New System.Windows.Forms.Button()
        Me.btnCnt = New System.Windows.Forms.Button()
        Me.RotateH = New System.Windows.Forms.Button()
        Me.RotateV = New System.Windows.Forms.Button()
        Me.Rotate180 = New System.Windows.Forms.Button()
        Me.Rotate90l = New System.Windows.Forms.Button()
        Me.Rotate90r = New System.Windows.Forms.Button()
        Me.Draw = New System.Windows.Forms.Button()
        Me.Line = New System.Windows.Forms.Button()
        Me.Round = New System.Windows.Forms.Button()
        Me.rotate = New System.Windows.Forms.Button()
        Me.back = New System.Windows.Forms.Button()
        Me.front = New System.Windows.Forms.Button()
        Me.groupOff = New System.Windows.Forms.Button()
        Me.groupOn = New System.Windows.Forms.Button()
        Me.colorLine = New System.Windows.Forms.Button()
        Me.colorBack = New System.Windows.Forms.Button()
        Me.ToolBar2 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.pasteParts = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cutParts = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.copyParts = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.redo = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.undo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.zoomDown = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.zoomUp = New System.Windows.Forms.Button()
        CType(Me.StatusBarZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolBar1.SuspendLayout()
        Me.GrpInsRoom.SuspendLayout()
        Me.GrpInsMap.SuspendLayout()
        Me.GrpBase.SuspendLayout()
        Me.GrpInsZumen.SuspendLayout()
        Me.toolBarMain.SuspendLayout()
        Me.boxGrid.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolBar3.SuspendLayout()
        Me.ToolBar2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuDisp, Me.mnuCreate, Me.mnuData, Me.mnuWindow, Me.mnuEnv, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuClose, Me.MenuItem3, Me.mnuSave, Me.mnuSaveAs, Me.mnuSaveImage, Me.MenuItem2, Me.mnuMargin, Me.mnuPreview, Me.mnuPrint, Me.MenuItem10, Me.mnuExit})
        Me.mnuFile.Shortcut = System.Windows.Forms.Shortcut.Alt0
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewZumen, Me.mnuNewRoom, Me.mnuNewMap})
        Me.mnuNew.Text = "新規作成(&N)"
        Me.mnuNewZumen.Index = 0
        Me.mnuNewZumen.Text = "流通図面(&Z)"
        Me.mnuNewRoom.Index = 1
        Me.mnuNewRoom.Text = "間取図(&R)"
        Me.mnuNewMap.Index = 2
        Me.mnuNewMap.Text = "案内図(&M)"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenZumen, Me.mnuOpenRoom, Me.mnuOpenMap})
        Me.mnuOpen.Text = "開く(&O)"
        Me.mnuOpenZumen.Index = 0
        Me.mnuOpenZumen.Text = "流通図面(&Z)"
        Me.mnuOpenRoom.Index = 1
        Me.mnuOpenRoom.Text = "間取図(&R)"
        Me.mnuOpenMap.Index = 2
        Me.mnuOpenMap.Text = "案内図(&M)"
        Me.mnuClose.Index = 2
        Me.mnuClose.Text = "閉じる(&C)"
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "-"
        Me.mnuSave.Index = 4
        Me.mnuSave.Text = "上書き保存(&S)"
        Me.mnuSaveAs.Index = 5
        Me.mnuSaveAs.Text = "名前を付けて保存(&A)"
        Me.mnuSaveImage.Index = 6
        Me.mnuSaveImage.Text = "画像（イメージ）保存(&I)"
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "-"
        Me.mnuMargin.Index = 8
        Me.mnuMargin.Text = "用紙設定"
        Me.mnuPreview.Index = 9
        Me.mnuPreview.Text = "印刷プレビュー"
        Me.mnuPrint.Index = 10
        Me.mnuPrint.Text = "印刷(&P)"
        Me.MenuItem10.Index = 11
        Me.MenuItem10.Text = "-"
        Me.mnuExit.Index = 12
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuExit.Text = "終了（&X）"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.mnuRedo, Me.MenuItem7, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuDel, Me.MenuItem16, Me.mnuEditText, Me.mnuEditColor, Me.mnuEditPaint, Me.MenuItem18, Me.mnuEditLine, Me.mnuRound, Me.MenuItem15, Me.mnuGroup, Me.mnuReverse, Me.MenuItem11, Me.mnuRotate, Me.mnuFix})
        Me.mnuEdit.Shortcut = System.Windows.Forms.Shortcut.None
        Me.mnuEdit.Text = "編集(&E)"
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.mnuUndo.Text = "元に戻す(&U)"
        Me.mnuRedo.Index = 1
        Me.mnuRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        Me.mnuRedo.Text = "やり直し(&R)"
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        Me.mnuCut.Index = 3
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "切り取り(&T)"
        Me.mnuCopy.Index = 4
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "コピー(&C)"
        Me.mnuPaste.Index = 5
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "貼り付け(&P)"
        Me.mnuDel.Index = 6
        Me.mnuDel.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuDel.Text = "削除(&D)"
        Me.MenuItem16.Index = 7
        Me.MenuItem16.Text = "-"
        Me.mnuEditText.Index = 8
        Me.mnuEditText.Text = "テキスト編集(&E)"
        Me.mnuEditColor.Index = 9
        Me.mnuEditColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuColorFore, Me.mnuColorBack, Me.mnuColorLine})
        Me.mnuEditColor.Text = "色(&C)"
        Me.mnuColorFore.Index = 0
        Me.mnuColorFore.Text = "文字の色(&F)"
        Me.mnuColorBack.Index = 1
        Me.mnuColorBack.Text = "背景の色(&B)"
        Me.mnuColorLine.Index = 2
        Me.mnuColorLine.Text = "線の色(&L)"
        Me.mnuEditPaint.Index = 10
        Me.mnuEditPaint.Text = "塗りつぶし(&P)"
        Me.MenuItem18.Index = 11
        Me.MenuItem18.Text = "-"
        Me.mnuEditLine.Index = 12
        Me.mnuEditLine.Text = "線の種類(&L)"
        Me.mnuRound.Index = 13
        Me.mnuRound.Text = "かどの丸め(&S)"
        Me.MenuItem15.Index = 14
        Me.MenuItem15.Text = "-"
        Me.mnuGroup.Index = 15
        Me.mnuGroup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGroupOn, Me.mnuGroupOff})
        Me.mnuGroup.Text = "グループ化(&G)"
        Me.mnuGroupOn.Index = 0
        Me.mnuGroupOn.Text = "グループ化(&G)"
        Me.mnuGroupOff.Index = 1
        Me.mnuGroupOff.Text = "グループ解除(&U)"
        Me.mnuReverse.Index = 16
        Me.mnuReverse.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFront, Me.mnuBack})
        Me.mnuReverse.Text = "順序(&R)"
        Me.mnuFront.Index = 0
        Me.mnuFront.Text = "最前面へ移動(&T)"
        Me.mnuBack.Index = 1
        Me.mnuBack.Text = "最背面へ移動(&K)"
        Me.MenuItem11.Index = 17
        Me.MenuItem11.Text = "-"
        Me.mnuRotate.Index = 18
        Me.mnuRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ROT_90, Me.ROT_270, Me.ROT_180, Me.REV_V, Me.REV_H, Me.ROT_FREE})
        Me.mnuRotate.Text = "回転(&V)"
        Me.ROT_90.Index = 0
        Me.ROT_90.Text = "右に９０度(&R)"
        Me.ROT_270.Index = 1
        Me.ROT_270.Text = "左に９０度(&L)"
        Me.ROT_180.Index = 2
        Me.ROT_180.Text = "１８０度(&T)"
        Me.REV_V.Index = 3
        Me.REV_V.Text = "左右反転(&V)"
        Me.REV_H.Index = 4
        Me.REV_H.Text = "上下反転(&H)"
        Me.ROT_FREE.Index = 5
        Me.ROT_FREE.Text = "自由回転(&F)"
        Me.mnuFix.Index = 19
        Me.mnuFix.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFixOn, Me.mnuFixOff})
        Me.mnuFix.Text = "部品の固定(&F)"
        Me.mnuFixOn.Index = 0
        Me.mnuFixOn.Text = "固定する(&Y)"
        Me.mnuFixOff.Index = 1
        Me.mnuFixOff.Text = "固定しない(&N)"
        '
        'mnuDisp
        '
        Me.mnuDisp.Index = 2
        Me.mnuDisp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZoom, Me.mnuGrid, Me.mnuOnGrid, Me.mnuToolbar, Me.MenuItem13, Me.mnuColorOff, Me.mnuWizzard})
        Me.mnuDisp.Text = "表示(&V)"
        Me.mnuZoom.Index = 0
        Me.mnuZoom.Text = "ズーム(&Z)"
        Me.mnuGrid.Index = 1
        Me.mnuGrid.Text = "グリッド線(&G)"
        Me.mnuOnGrid.Index = 2
        Me.mnuOnGrid.Text = "グリッドに合せる(&O)"
        Me.mnuToolbar.Index = 3
        Me.mnuToolbar.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolbarMain, Me.mnuToolbarCanbus, Me.mnuToolbarFormat})
        Me.mnuToolbar.Text = "ツールバー(&T)"
        Me.mnuToolbarMain.Checked = True
        Me.mnuToolbarMain.Index = 0
        Me.mnuToolbarMain.Text = "メインツールバー表示(&M)"
        Me.mnuToolbarCanbus.Checked = True
        Me.mnuToolbarCanbus.Index = 1
        Me.mnuToolbarCanbus.Text = "キャンバスツールバー表示(&C)"
        Me.mnuToolbarCanbus.Visible = False
        Me.mnuToolbarFormat.Checked = True
        Me.mnuToolbarFormat.Index = 2
        Me.mnuToolbarFormat.Text = "書式ツールバー表示"
        Me.MenuItem13.Index = 4
        Me.MenuItem13.Text = "-"
        Me.mnuColorOff.Index = 5
        Me.mnuColorOff.Text = "白黒表示(&M)"
        Me.mnuWizzard.Index = 6
        Me.mnuWizzard.Text = "ウィザード(&W)"
        '
        'mnuCreate
        '
        Me.mnuCreate.Index = 3
        Me.mnuCreate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZumen, Me.mnuRoom, Me.mnuMap, Me.MenuItem12, Me.mnuSelParts, Me.mnuDraw, Me.MenuItem9, Me.mnuParts, Me.mnuSitae, Me.MenuItem20, Me.mnuCreParts})
        Me.mnuCreate.Text = "作成(&C)"
        Me.mnuZumen.Index = 0
        Me.mnuZumen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsRoom, Me.mnuInsMap, Me.mnuInsPic, Me.MenuItem4, Me.insDbArea, Me.setDbData})
        Me.mnuZumen.Text = "流通図面(&Z)"
        Me.mnuInsRoom.Index = 0
        Me.mnuInsRoom.Text = "間取り図を挿入(&R)"
        Me.mnuInsMap.Index = 1
        Me.mnuInsMap.Text = "案内図を挿入(&M)"
        Me.mnuInsPic.Index = 2
        Me.mnuInsPic.Text = "絵を挿入(&P)"
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        Me.insDbArea.Index = 4
        Me.insDbArea.Text = "物件を追加"
        Me.setDbData.Index = 5
        Me.setDbData.Text = "物件データをセット"
        Me.mnuRoom.Index = 1
        Me.mnuRoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsPoll, Me.mnuInsWall, Me.mnuWallW, Me.mnuCutWall, Me.munScale, Me.mnuSetPosWall, Me.MenuItem5, Me.mnuRndRoom, Me.mnuHeyaMarge, Me.mnuDivHeyaName, Me.mnuConnDraw, Me.mnuConnDrawOff, Me.MenuItem21, Me.mnuDspName, Me.mnuDspScale, Me.mnuM2})
        Me.mnuRoom.Text = "間取り図(&X)"
        Me.mnuInsPoll.Index = 0
        Me.mnuInsPoll.Text = "柱の入力(&P)"
        Me.mnuInsWall.Index = 1
        Me.mnuInsWall.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsWallS, Me.mnuInsWallW})
        Me.mnuInsWall.Text = "壁の入力(&W)"
        Me.mnuInsWallS.Index = 0
        Me.mnuInsWallS.Text = "直線の壁(&S)"
        Me.mnuInsWallW.Index = 1
        Me.mnuInsWallW.Text = "曲線の壁(&W)"
        Me.mnuWallW.Index = 2
        Me.mnuWallW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWallW0, Me.mnuWallW1, Me.mnuWallW2, Me.mnuWallW3, Me.MenuItem14, Me.mnuWallfree, Me.mnuWallfreeX})
        Me.mnuWallW.Text = "柱・壁の厚さ(&T)"
        Me.mnuWallW0.Index = 0
        Me.mnuWallW0.Text = "なし(&0)"
        Me.mnuWallW1.Index = 1
        Me.mnuWallW1.Text = "100mm(&1)"
        Me.mnuWallW2.Index = 2
        Me.mnuWallW2.Text = "150mm(&2)"
        Me.mnuWallW3.Index = 3
        Me.mnuWallW3.Text = "200mm(&3)"
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "-"
        Me.mnuWallfree.Index = 5
        Me.mnuWallfree.Text = "自由厚さ(&F)"
        Me.mnuWallfreeX.Index = 6
        Me.mnuWallfreeX.Text = "自由厚さ解除(&X)"
        Me.mnuCutWall.Index = 3
        Me.mnuCutWall.Text = "壁の抜き取り(&E)"
        Me.munScale.Index = 4
        Me.munScale.Text = "寸法線(&L)"
        Me.mnuSetPosWall.Index = 5
        Me.mnuSetPosWall.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetPosWallOn, Me.mnuSetPosWallOff})
        Me.mnuSetPosWall.Text = "壁に合わせる(&A)"
        Me.mnuSetPosWallOn.Index = 0
        Me.mnuSetPosWallOn.Text = "合わせる(&J)"
        Me.mnuSetPosWallOff.Index = 1
        Me.mnuSetPosWallOff.Text = "図形にもどす(&Z)"
        Me.MenuItem5.Index = 6
        Me.MenuItem5.Text = "-"
        Me.mnuRndRoom.Index = 7
        Me.mnuRndRoom.Text = "丸い部屋(&Z)"
        Me.mnuRndRoom.Visible = False
        Me.mnuHeyaMarge.Index = 8
        Me.mnuHeyaMarge.Text = "部屋の結合(&M)"
        Me.mnuDivHeyaName.Index = 9
        Me.mnuDivHeyaName.Text = "部屋と名称をはなす(&N)"
        Me.mnuConnDraw.Index = 10
        Me.mnuConnDraw.Text = "部屋に貼る（&C）"
        Me.mnuConnDrawOff.Index = 11
        Me.mnuConnDrawOff.Text = "部屋からはがす(&X)"
        Me.MenuItem21.Index = 12
        Me.MenuItem21.Text = "-"
        Me.mnuDspName.Checked = True
        Me.mnuDspName.Index = 13
        Me.mnuDspName.Text = "部屋名称を表示(&R)"
        Me.mnuDspScale.Checked = True
        Me.mnuDspScale.Index = 14
        Me.mnuDspScale.Text = "寸法線を表示(&D)"
        Me.mnuM2.Index = 15
        Me.mnuM2.Text = "面積を表示(&H)"
        Me.mnuMap.Index = 2
        Me.mnuMap.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMapRotary, Me.MenuItem17, Me.mnuMapW})
        Me.mnuMap.Text = "案内図(&M)"
        Me.mnuMapRotary.Index = 0
        Me.mnuMapRotary.Text = "ロータリーを追加"
        Me.mnuMapRotary.Visible = False
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "-"
        Me.mnuMapW.Index = 2
        Me.mnuMapW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMapW0, Me.mnuMapW1, Me.mnuMapW2, Me.mnuMapW3, Me.mnuMapW4})
        Me.mnuMapW.Text = "道路の幅(&T)"
        Me.mnuMapW0.Index = 0
        Me.mnuMapW0.Text = "太さ－細(&1)"
        Me.mnuMapW1.Index = 1
        Me.mnuMapW1.Text = "太さ－中(&2)"
        Me.mnuMapW2.Index = 2
        Me.mnuMapW2.Text = "太さ－太１(&3)"
        Me.mnuMapW3.Index = 3
        Me.mnuMapW3.Text = "太さ－太２(&4)"
        Me.mnuMapW4.Index = 4
        Me.mnuMapW4.Text = "太さ－太３(&5)"
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "-"
        Me.mnuSelParts.Index = 4
        Me.mnuSelParts.Text = "部品選択(&S)"
        Me.mnuSelParts.Visible = False
        Me.mnuDraw.Index = 5
        Me.mnuDraw.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDrawText, Me.mnuDrawRect, Me.mnuDrawLine, Me.mnuDrawZigzag, Me.mnuDrawCircle, Me.mnuDrawPai, Me.mnuDrawHoi})
        Me.mnuDraw.Text = "文字・図形(&D)"
        Me.mnuDrawText.Index = 0
        Me.mnuDrawText.Text = "文字を追加(&T)"
        Me.mnuDrawRect.Index = 1
        Me.mnuDrawRect.Text = "四角を追加(&R)"
        Me.mnuDrawLine.Index = 2
        Me.mnuDrawLine.Text = "直線を追加(&L)"
        Me.mnuDrawZigzag.Index = 3
        Me.mnuDrawZigzag.Text = "折線を追加(&J)"
        Me.mnuDrawCircle.Index = 4
        Me.mnuDrawCircle.Text = "円を追加(&C)"
        Me.mnuDrawPai.Index = 5
        Me.mnuDrawPai.Text = "曲線を追加(&P)"
        Me.mnuDrawHoi.Index = 6
        Me.mnuDrawHoi.Text = "方位形を追加(&H)"
        Me.mnuDrawHoi.Visible = False
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "-"
        Me.mnuParts.Index = 7
        Me.mnuParts.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPartsRoom, Me.mnuPartsOther})
        Me.mnuParts.Text = "共通部品(&P)"
        Me.mnuParts.Visible = False
        Me.mnuPartsRoom.Index = 0
        Me.mnuPartsRoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHeya, Me.MenuItem6, Me.MenuItem1})
        Me.mnuPartsRoom.Text = "間取り図(&R)"
        Me.mnuHeya.Index = 0
        Me.mnuHeya.Text = "部屋(&R)"
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "住宅設備(&S)"
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "建具(&T)"
        Me.mnuPartsOther.Index = 1
        Me.mnuPartsOther.Text = "その他部品(&P)"
        Me.mnuSitae.Index = 8
        Me.mnuSitae.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsSitae, Me.mnuEdtSitae})
        Me.mnuSitae.Text = "下絵(&U)"
        Me.mnuInsSitae.Index = 0
        Me.mnuInsSitae.Text = "下絵の挿入(&I)"
        Me.mnuEdtSitae.Index = 1
        Me.mnuEdtSitae.Text = "下絵の削除(&D)"
        Me.MenuItem20.Index = 9
        Me.MenuItem20.Text = "-"
        Me.mnuCreParts.Index = 10
        Me.mnuCreParts.Text = "部品作成(&C)"
        '
        'mnuData
        '
        Me.mnuData.Index = 4
        Me.mnuData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBukken, Me.mnuCampany, Me.MenuItem8, Me.mnuCsv})
        Me.mnuData.Text = "データ(&D)"
        Me.mnuBukken.Index = 0
        Me.mnuBukken.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChintai, Me.mnuBaibai})
        Me.mnuBukken.Text = "物件情報の登録(&B)"
        Me.mnuChintai.Index = 0
        Me.mnuChintai.Text = "賃貸物件(&R)"
        Me.mnuBaibai.Index = 1
        Me.mnuBaibai.Text = "売買物件(&S)"
        Me.mnuCampany.Index = 1
        Me.mnuCampany.Text = "自社情報の登録(&C)"
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        Me.mnuCsv.Index = 3
        Me.mnuCsv.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCsvOut, Me.mnuCsvIn})
        Me.mnuCsv.Text = "外部データ"
        Me.mnuCsvOut.Index = 0
        Me.mnuCsvOut.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCsvOutChintai, Me.mnuCsvOutBaibai})
        Me.mnuCsvOut.Text = "CSV出力"
        Me.mnuCsvOutChintai.Index = 0
        Me.mnuCsvOutChintai.Text = "賃貸物件"
        Me.mnuCsvOutBaibai.Index = 1
        Me.mnuCsvOutBaibai.Text = "売買物件"
        Me.mnuCsvIn.Index = 1
        Me.mnuCsvIn.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCsvInChintai, Me.mnuCsvInBaibai})
        Me.mnuCsvIn.Text = "CSV取込"
        Me.mnuCsvInChintai.Index = 0
        Me.mnuCsvInChintai.Text = "賃貸物件"
        Me.mnuCsvInBaibai.Index = 1
        Me.mnuCsvInBaibai.Text = "売買物件"
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 5
        Me.mnuWindow.MdiList = True
        Me.mnuWindow.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuH, Me.mnuV, Me.mnuD})
        Me.mnuWindow.Text = "ウィンドウ(&W)"
        Me.mnuH.Enabled = False
        Me.mnuH.Index = 0
        Me.mnuH.Text = "上下に並べて表示(&H)"
        Me.mnuV.Enabled = False
        Me.mnuV.Index = 1
        Me.mnuV.Text = "左右に並べて表示(&V)"
        Me.mnuD.Enabled = False
        Me.mnuD.Index = 2
        Me.mnuD.Text = "重ねて表示(&D)"
        Me.mnuEnv.Index = 6
        Me.mnuEnv.Text = "設定(&E)"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 7
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVersion, Me.mnuSite, Me.mnuLicense, Me.mnuSupport})
        Me.mnuHelp.Text = "ヘルプ(&H)"
        Me.mnuVersion.Index = 0
        Me.mnuVersion.Text = "バージョン情報(&V)"
        Me.mnuSite.Index = 1
        Me.mnuSite.Text = "ホームページ(&H)"
        Me.mnuLicense.Index = 2
        Me.mnuLicense.Text = "ライセンス(&L)"
        Me.mnuSupport.Index = 3
        Me.mnuSupport.Text = "遠隔サポート(&S)"
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 650)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarZoom, Me.StatusBarPosition, Me.StatusBarSize, Me.StatusBarScale})
        Me.StatusBar.Size = New System.Drawing.Size(1028, 20)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 5
        Me.StatusBar.Text = "StatusBar"
        Me.StatusBarZoom.Name = "StatusBarZoom"
        Me.StatusBarZoom.Width = 110
        Me.StatusBarPosition.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPosition.Name = "StatusBarPosition"
        Me.StatusBarPosition.Width = 250
        Me.StatusBarSize.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarSize.Name = "StatusBarSize"
        Me.StatusBarSize.Width = 250
        Me.StatusBarScale.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarScale.Name = "StatusBarScale"
        Me.StatusBarScale.Width = 250
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(40, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 24)
        Me.Button5.TabIndex = 6
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Khaki
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(104, 16)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 32)
        Me.Button6.TabIndex = 6
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(96, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(48, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Khaki
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(56, 16)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(32, 32)
        Me.Button7.TabIndex = 3
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Khaki
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(8, 16)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(32, 32)
        Me.Button9.TabIndex = 1
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(104, 16)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 32)
        Me.Button4.TabIndex = 6
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(48, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(56, 16)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 32)
        Me.Button3.TabIndex = 3
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(8, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ToolBar1
        '
        Me.ToolBar1.BackColor = System.Drawing.Color.SlateGray
        Me.ToolBar1.Controls.Add(Me.GrpInsRoom)
        Me.ToolBar1.Controls.Add(Me.GrpInsMap)
        Me.ToolBar1.Controls.Add(Me.GrpBase)
        Me.ToolBar1.Controls.Add(Me.GrpInsZumen)
        Me.ToolBar1.Controls.Add(Me.lstParts)
        Me.ToolBar1.Controls.Add(Me.chkImgMode)
        Me.ToolBar1.Controls.Add(Me.pnlParts)
        Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolBar1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(152, 650)
        Me.ToolBar1.TabIndex = 19
        Me.ToolBar1.Visible = False
        '
        'GrpInsRoom
        '
        Me.GrpInsRoom.BackColor = System.Drawing.Color.SlateGray
        Me.GrpInsRoom.Controls.Add(Me.selTop0_5)
        Me.GrpInsRoom.Controls.Add(Me.selTop0_4)
        Me.GrpInsRoom.Controls.Add(Me.selTop0_3)
        Me.GrpInsRoom.Controls.Add(Me.selTop0_2)
        Me.GrpInsRoom.Controls.Add(Me.selTop0_1)
        Me.GrpInsRoom.Controls.Add(Me.selTop0)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_8)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_6)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_10)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_9)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_7)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_6)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_5)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_4)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_3)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_2)
        Me.GrpInsRoom.Controls.Add(Me.selTop3_1)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_8)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_7)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_6)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_5)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_4)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_3)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_2)
        Me.GrpInsRoom.Controls.Add(Me.selTop2_1)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_7)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_5)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_4)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_3)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_2)
        Me.GrpInsRoom.Controls.Add(Me.selTop1_1)
        Me.GrpInsRoom.Controls.Add(Me.selTop3)
        Me.GrpInsRoom.Controls.Add(Me.selTop2)
        Me.GrpInsRoom.Controls.Add(Me.selTop1)
        Me.GrpInsRoom.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpInsRoom.ForeColor = System.Drawing.Color.Yellow
        Me.GrpInsRoom.Location = New System.Drawing.Point(4, 284)
        Me.GrpInsRoom.Name = "GrpInsRoom"
        Me.GrpInsRoom.Size = New System.Drawing.Size(144, 144)
        Me.GrpInsRoom.TabIndex = 33
        Me.GrpInsRoom.TabStop = False
        Me.GrpInsRoom.Text = "間取図"
        Me.GrpInsRoom.Visible = False
        '
        'selTop0_5
        '
        Me.selTop0_5.BackColor = System.Drawing.Color.MediumTurquoise
        Me.selTop0_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0_5.ForeColor = System.Drawing.Color.Black
        Me.selTop0_5.Image = CType(resources.GetObject("selTop0_5.Image"), System.Drawing.Image)
        Me.selTop0_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0_5.Location = New System.Drawing.Point(36, 144)
        Me.selTop0_5.Name = "selTop0_5"
        Me.selTop0_5.Size = New System.Drawing.Size(102, 22)
        Me.selTop0_5.TabIndex = 80
        Me.selTop0_5.TabStop = False
        Me.selTop0_5.Text = "　　　丸い部屋"
        Me.selTop0_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop0_5.UseVisualStyleBackColor = False
        '
        'selTop0_4
        '
        Me.selTop0_4.BackColor = System.Drawing.Color.MediumTurquoise
        Me.selTop0_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0_4.ForeColor = System.Drawing.Color.Black
        Me.selTop0_4.Image = CType(resources.GetObject("selTop0_4.Image"), System.Drawing.Image)
        Me.selTop0_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0_4.Location = New System.Drawing.Point(36, 120)
        Me.selTop0_4.Name = "selTop0_4"
        Me.selTop0_4.Size = New System.Drawing.Size(102, 22)
        Me.selTop0_4.TabIndex = 79
        Me.selTop0_4.TabStop = False
        Me.selTop0_4.Text = "　　　階段"
        Me.selTop0_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop0_4.UseVisualStyleBackColor = False
        '
        'selTop0_3
        '
        Me.selTop0_3.BackColor = System.Drawing.Color.MediumTurquoise
        Me.selTop0_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0_3.ForeColor = System.Drawing.Color.Black
        Me.selTop0_3.Image = CType(resources.GetObject("selTop0_3.Image"), System.Drawing.Image)
        Me.selTop0_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0_3.Location = New System.Drawing.Point(36, 96)
        Me.selTop0_3.Name = "selTop0_3"
        Me.selTop0_3.Size = New System.Drawing.Size(102, 22)
        Me.selTop0_3.TabIndex = 78
        Me.selTop0_3.TabStop = False
        Me.selTop0_3.Text = "　　　土地・敷地"
        Me.selTop0_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop0_3.UseVisualStyleBackColor = False
        '
        'selTop0_2
        '
        Me.selTop0_2.BackColor = System.Drawing.Color.MediumTurquoise
        Me.selTop0_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0_2.ForeColor = System.Drawing.Color.Black
        Me.selTop0_2.Image = CType(resources.GetObject("selTop0_2.Image"), System.Drawing.Image)
        Me.selTop0_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0_2.Location = New System.Drawing.Point(36, 72)
        Me.selTop0_2.Name = "selTop0_2"
        Me.selTop0_2.Size = New System.Drawing.Size(102, 22)
        Me.selTop0_2.TabIndex = 77
        Me.selTop0_2.TabStop = False
        Me.selTop0_2.Text = "　　　多角部屋"
        Me.selTop0_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop0_2.UseVisualStyleBackColor = False
        '
        'selTop0_1
        '
        Me.selTop0_1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.selTop0_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0_1.ForeColor = System.Drawing.Color.Black
        Me.selTop0_1.Image = CType(resources.GetObject("selTop0_1.Image"), System.Drawing.Image)
        Me.selTop0_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0_1.Location = New System.Drawing.Point(36, 48)
        Me.selTop0_1.Name = "selTop0_1"
        Me.selTop0_1.Size = New System.Drawing.Size(102, 22)
        Me.selTop0_1.TabIndex = 76
        Me.selTop0_1.TabStop = False
        Me.selTop0_1.Text = "　　　四角部屋"
        Me.selTop0_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop0_1.UseVisualStyleBackColor = False
        '
        'selTop0
        '
        Me.selTop0.BackColor = System.Drawing.Color.DarkGray
        Me.selTop0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop0.ForeColor = System.Drawing.Color.White
        Me.selTop0.Image = CType(resources.GetObject("selTop0.Image"), System.Drawing.Image)
        Me.selTop0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop0.Location = New System.Drawing.Point(4, 20)
        Me.selTop0.Name = "selTop0"
        Me.selTop0.Size = New System.Drawing.Size(134, 24)
        Me.selTop0.TabIndex = 75
        Me.selTop0.TabStop = False
        Me.selTop0.Text = "　　部屋【手書き】"
        Me.selTop0.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.selTop0.UseVisualStyleBackColor = False
        '
        'selTop3_8
        '
        Me.selTop3_8.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_8.ForeColor = System.Drawing.Color.Black
        Me.selTop3_8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_8.Location = New System.Drawing.Point(88, 516)
        Me.selTop3_8.Name = "selTop3_8"
        Me.selTop3_8.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_8.TabIndex = 73
        Me.selTop3_8.TabStop = False
        Me.selTop3_8.Text = "簡易用"
        Me.selTop3_8.UseVisualStyleBackColor = False
        '
        'selTop1_6
        '
        Me.selTop1_6.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_6.ForeColor = System.Drawing.Color.Black
        Me.selTop1_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_6.Location = New System.Drawing.Point(88, 238)
        Me.selTop1_6.Name = "selTop1_6"
        Me.selTop1_6.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_6.TabIndex = 72
        Me.selTop1_6.TabStop = False
        Me.selTop1_6.Text = "その他"
        Me.selTop1_6.UseVisualStyleBackColor = False
        '
        'selTop3_10
        '
        Me.selTop3_10.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_10.ForeColor = System.Drawing.Color.Black
        Me.selTop3_10.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_10.Location = New System.Drawing.Point(88, 536)
        Me.selTop3_10.Name = "selTop3_10"
        Me.selTop3_10.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_10.TabIndex = 69
        Me.selTop3_10.TabStop = False
        Me.selTop3_10.Text = "自作"
        Me.selTop3_10.UseVisualStyleBackColor = False
        '
        'selTop3_9
        '
        Me.selTop3_9.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_9.ForeColor = System.Drawing.Color.Black
        Me.selTop3_9.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_9.Location = New System.Drawing.Point(36, 536)
        Me.selTop3_9.Name = "selTop3_9"
        Me.selTop3_9.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_9.TabIndex = 68
        Me.selTop3_9.TabStop = False
        Me.selTop3_9.Text = "その他"
        Me.selTop3_9.UseVisualStyleBackColor = False
        '
        'selTop3_7
        '
        Me.selTop3_7.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_7.ForeColor = System.Drawing.Color.Black
        Me.selTop3_7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_7.Location = New System.Drawing.Point(36, 516)
        Me.selTop3_7.Name = "selTop3_7"
        Me.selTop3_7.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_7.TabIndex = 67
        Me.selTop3_7.TabStop = False
        Me.selTop3_7.Text = "階段"
        Me.selTop3_7.UseVisualStyleBackColor = False
        '
        'selTop3_6
        '
        Me.selTop3_6.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_6.ForeColor = System.Drawing.Color.Black
        Me.selTop3_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_6.Location = New System.Drawing.Point(88, 492)
        Me.selTop3_6.Name = "selTop3_6"
        Me.selTop3_6.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_6.TabIndex = 66
        Me.selTop3_6.TabStop = False
        Me.selTop3_6.Text = "備品"
        Me.selTop3_6.UseVisualStyleBackColor = False
        '
        'selTop3_5
        '
        Me.selTop3_5.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_5.ForeColor = System.Drawing.Color.Black
        Me.selTop3_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_5.Location = New System.Drawing.Point(36, 492)
        Me.selTop3_5.Name = "selTop3_5"
        Me.selTop3_5.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_5.TabIndex = 65
        Me.selTop3_5.TabStop = False
        Me.selTop3_5.Text = "外部"
        Me.selTop3_5.UseVisualStyleBackColor = False
        '
        'selTop3_4
        '
        Me.selTop3_4.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_4.ForeColor = System.Drawing.Color.Black
        Me.selTop3_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_4.Location = New System.Drawing.Point(88, 472)
        Me.selTop3_4.Name = "selTop3_4"
        Me.selTop3_4.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_4.TabIndex = 64
        Me.selTop3_4.TabStop = False
        Me.selTop3_4.Text = "洗面台"
        Me.selTop3_4.UseVisualStyleBackColor = False
        '
        'selTop3_3
        '
        Me.selTop3_3.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_3.ForeColor = System.Drawing.Color.Black
        Me.selTop3_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_3.Location = New System.Drawing.Point(36, 472)
        Me.selTop3_3.Name = "selTop3_3"
        Me.selTop3_3.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_3.TabIndex = 63
        Me.selTop3_3.TabStop = False
        Me.selTop3_3.Text = "キッチン"
        Me.selTop3_3.UseVisualStyleBackColor = False
        '
        'selTop3_2
        '
        Me.selTop3_2.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_2.ForeColor = System.Drawing.Color.Black
        Me.selTop3_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_2.Location = New System.Drawing.Point(88, 448)
        Me.selTop3_2.Name = "selTop3_2"
        Me.selTop3_2.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_2.TabIndex = 62
        Me.selTop3_2.TabStop = False
        Me.selTop3_2.Text = "便器"
        Me.selTop3_2.UseVisualStyleBackColor = False
        '
        'selTop3_1
        '
        Me.selTop3_1.BackColor = System.Drawing.Color.MediumPurple
        Me.selTop3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3_1.ForeColor = System.Drawing.Color.Black
        Me.selTop3_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3_1.Location = New System.Drawing.Point(36, 448)
        Me.selTop3_1.Name = "selTop3_1"
        Me.selTop3_1.Size = New System.Drawing.Size(50, 20)
        Me.selTop3_1.TabIndex = 61
        Me.selTop3_1.TabStop = False
        Me.selTop3_1.Text = "バス"
        Me.selTop3_1.UseVisualStyleBackColor = False
        '
        'selTop2_8
        '
        Me.selTop2_8.BackColor = System.Drawing.Color.Tan
        Me.selTop2_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_8.ForeColor = System.Drawing.Color.Black
        Me.selTop2_8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_8.Location = New System.Drawing.Point(88, 398)
        Me.selTop2_8.Name = "selTop2_8"
        Me.selTop2_8.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_8.TabIndex = 60
        Me.selTop2_8.TabStop = False
        Me.selTop2_8.Text = "自作"
        Me.selTop2_8.UseVisualStyleBackColor = False
        '
        'selTop2_7
        '
        Me.selTop2_7.BackColor = System.Drawing.Color.Tan
        Me.selTop2_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_7.ForeColor = System.Drawing.Color.Black
        Me.selTop2_7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_7.Location = New System.Drawing.Point(36, 398)
        Me.selTop2_7.Name = "selTop2_7"
        Me.selTop2_7.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_7.TabIndex = 59
        Me.selTop2_7.TabStop = False
        Me.selTop2_7.Text = "その他"
        Me.selTop2_7.UseVisualStyleBackColor = False
        '
        'selTop2_6
        '
        Me.selTop2_6.BackColor = System.Drawing.Color.Tan
        Me.selTop2_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_6.ForeColor = System.Drawing.Color.Black
        Me.selTop2_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_6.Location = New System.Drawing.Point(88, 376)
        Me.selTop2_6.Name = "selTop2_6"
        Me.selTop2_6.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_6.TabIndex = 58
        Me.selTop2_6.TabStop = False
        Me.selTop2_6.Text = "出窓"
        Me.selTop2_6.UseVisualStyleBackColor = False
        '
        'selTop2_5
        '
        Me.selTop2_5.BackColor = System.Drawing.Color.Tan
        Me.selTop2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_5.ForeColor = System.Drawing.Color.Black
        Me.selTop2_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_5.Location = New System.Drawing.Point(36, 376)
        Me.selTop2_5.Name = "selTop2_5"
        Me.selTop2_5.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_5.TabIndex = 57
        Me.selTop2_5.TabStop = False
        Me.selTop2_5.Text = "折り戸"
        Me.selTop2_5.UseVisualStyleBackColor = False
        Me.selTop2_5.Visible = False
        '
        'selTop2_4
        '
        Me.selTop2_4.BackColor = System.Drawing.Color.Tan
        Me.selTop2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_4.ForeColor = System.Drawing.Color.Black
        Me.selTop2_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_4.Location = New System.Drawing.Point(88, 354)
        Me.selTop2_4.Name = "selTop2_4"
        Me.selTop2_4.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_4.TabIndex = 56
        Me.selTop2_4.TabStop = False
        Me.selTop2_4.Text = "引違い"
        Me.selTop2_4.UseVisualStyleBackColor = False
        '
        'selTop2_3
        '
        Me.selTop2_3.BackColor = System.Drawing.Color.Tan
        Me.selTop2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_3.ForeColor = System.Drawing.Color.Black
        Me.selTop2_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_3.Location = New System.Drawing.Point(36, 354)
        Me.selTop2_3.Name = "selTop2_3"
        Me.selTop2_3.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_3.TabIndex = 55
        Me.selTop2_3.TabStop = False
        Me.selTop2_3.Text = "引込み"
        Me.selTop2_3.UseVisualStyleBackColor = False
        '
        'selTop2_2
        '
        Me.selTop2_2.BackColor = System.Drawing.Color.Tan
        Me.selTop2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_2.ForeColor = System.Drawing.Color.Black
        Me.selTop2_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_2.Location = New System.Drawing.Point(88, 332)
        Me.selTop2_2.Name = "selTop2_2"
        Me.selTop2_2.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_2.TabIndex = 54
        Me.selTop2_2.TabStop = False
        Me.selTop2_2.Text = "両開き"
        Me.selTop2_2.UseVisualStyleBackColor = False
        '
        'selTop2_1
        '
        Me.selTop2_1.BackColor = System.Drawing.Color.Tan
        Me.selTop2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2_1.ForeColor = System.Drawing.Color.Black
        Me.selTop2_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2_1.Location = New System.Drawing.Point(36, 332)
        Me.selTop2_1.Name = "selTop2_1"
        Me.selTop2_1.Size = New System.Drawing.Size(50, 20)
        Me.selTop2_1.TabIndex = 53
        Me.selTop2_1.TabStop = False
        Me.selTop2_1.Text = "片開き"
        Me.selTop2_1.UseVisualStyleBackColor = False
        Me.selTop2_1.Visible = False
        '
        'selTop1_7
        '
        Me.selTop1_7.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_7.ForeColor = System.Drawing.Color.Black
        Me.selTop1_7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_7.Location = New System.Drawing.Point(36, 260)
        Me.selTop1_7.Name = "selTop1_7"
        Me.selTop1_7.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_7.TabIndex = 47
        Me.selTop1_7.TabStop = False
        Me.selTop1_7.Text = "自作"
        Me.selTop1_7.UseVisualStyleBackColor = False
        '
        'selTop1_5
        '
        Me.selTop1_5.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_5.ForeColor = System.Drawing.Color.Black
        Me.selTop1_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_5.Location = New System.Drawing.Point(36, 238)
        Me.selTop1_5.Name = "selTop1_5"
        Me.selTop1_5.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_5.TabIndex = 46
        Me.selTop1_5.TabStop = False
        Me.selTop1_5.Text = "収納"
        Me.selTop1_5.UseVisualStyleBackColor = False
        '
        'selTop1_4
        '
        Me.selTop1_4.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_4.ForeColor = System.Drawing.Color.Black
        Me.selTop1_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_4.Location = New System.Drawing.Point(88, 216)
        Me.selTop1_4.Name = "selTop1_4"
        Me.selTop1_4.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_4.TabIndex = 45
        Me.selTop1_4.TabStop = False
        Me.selTop1_4.Text = "ＬＤＫ"
        Me.selTop1_4.UseVisualStyleBackColor = False
        '
        'selTop1_3
        '
        Me.selTop1_3.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_3.ForeColor = System.Drawing.Color.Black
        Me.selTop1_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_3.Location = New System.Drawing.Point(36, 216)
        Me.selTop1_3.Name = "selTop1_3"
        Me.selTop1_3.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_3.TabIndex = 44
        Me.selTop1_3.TabStop = False
        Me.selTop1_3.Text = "水廻り"
        Me.selTop1_3.UseVisualStyleBackColor = False
        '
        'selTop1_2
        '
        Me.selTop1_2.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_2.ForeColor = System.Drawing.Color.Black
        Me.selTop1_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_2.Location = New System.Drawing.Point(88, 194)
        Me.selTop1_2.Name = "selTop1_2"
        Me.selTop1_2.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_2.TabIndex = 43
        Me.selTop1_2.TabStop = False
        Me.selTop1_2.Text = "洋室"
        Me.selTop1_2.UseVisualStyleBackColor = False
        '
        'selTop1_1
        '
        Me.selTop1_1.BackColor = System.Drawing.Color.MediumAquamarine
        Me.selTop1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.selTop1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1_1.ForeColor = System.Drawing.Color.Black
        Me.selTop1_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1_1.Location = New System.Drawing.Point(36, 194)
        Me.selTop1_1.Name = "selTop1_1"
        Me.selTop1_1.Size = New System.Drawing.Size(50, 20)
        Me.selTop1_1.TabIndex = 42
        Me.selTop1_1.TabStop = False
        Me.selTop1_1.Text = "和室"
        Me.selTop1_1.UseVisualStyleBackColor = False
        '
        'selTop3
        '
        Me.selTop3.BackColor = System.Drawing.Color.DarkGray
        Me.selTop3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop3.ForeColor = System.Drawing.Color.White
        Me.selTop3.Image = CType(resources.GetObject("selTop3.Image"), System.Drawing.Image)
        Me.selTop3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop3.Location = New System.Drawing.Point(4, 422)
        Me.selTop3.Name = "selTop3"
        Me.selTop3.Size = New System.Drawing.Size(134, 24)
        Me.selTop3.TabIndex = 41
        Me.selTop3.TabStop = False
        Me.selTop3.Text = "　　設備【部品】"
        Me.selTop3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop3.UseVisualStyleBackColor = False
        '
        'selTop2
        '
        Me.selTop2.BackColor = System.Drawing.Color.DarkGray
        Me.selTop2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop2.ForeColor = System.Drawing.Color.White
        Me.selTop2.Image = CType(resources.GetObject("selTop2.Image"), System.Drawing.Image)
        Me.selTop2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop2.Location = New System.Drawing.Point(4, 304)
        Me.selTop2.Name = "selTop2"
        Me.selTop2.Size = New System.Drawing.Size(134, 24)
        Me.selTop2.TabIndex = 40
        Me.selTop2.TabStop = False
        Me.selTop2.Text = "　　建具【部品】 "
        Me.selTop2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selTop2.UseVisualStyleBackColor = False
        '
        'selTop1
        '
        Me.selTop1.BackColor = System.Drawing.Color.DarkGray
        Me.selTop1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selTop1.ForeColor = System.Drawing.Color.White
        Me.selTop1.Image = CType(resources.GetObject("selTop1.Image"), System.Drawing.Image)
        Me.selTop1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selTop1.Location = New System.Drawing.Point(4, 168)
        Me.selTop1.Name = "selTop1"
        Me.selTop1.Size = New System.Drawing.Size(134, 24)
        Me.selTop1.TabIndex = 39
        Me.selTop1.TabStop = False
        Me.selTop1.Text = "　　部屋【部品】"
        Me.selTop1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.selTop1.UseVisualStyleBackColor = False
        '
        'GrpInsMap
        '
        Me.GrpInsMap.Controls.Add(Me.selMap_12)
        Me.GrpInsMap.Controls.Add(Me.selMap_11)
        Me.GrpInsMap.Controls.Add(Me.selMap_3)
        Me.GrpInsMap.Controls.Add(Me.selMap_10)
        Me.GrpInsMap.Controls.Add(Me.selMap_9)
        Me.GrpInsMap.Controls.Add(Me.selMap_8)
        Me.GrpInsMap.Controls.Add(Me.selMap_7)
        Me.GrpInsMap.Controls.Add(Me.selMap_6)
        Me.GrpInsMap.Controls.Add(Me.selMap_5)
        Me.GrpInsMap.Controls.Add(Me.selMap_4)
        Me.GrpInsMap.Controls.Add(Me.selMap_2)
        Me.GrpInsMap.Controls.Add(Me.selMap_1)
        Me.GrpInsMap.ForeColor = System.Drawing.Color.Blue
        Me.GrpInsMap.Location = New System.Drawing.Point(4, 348)
        Me.GrpInsMap.Name = "GrpInsMap"
        Me.GrpInsMap.Size = New System.Drawing.Size(144, 284)
        Me.GrpInsMap.TabIndex = 41
        Me.GrpInsMap.TabStop = False
        Me.GrpInsMap.Text = "案内図"
        '
        'selMap_12
        '
        Me.selMap_12.BackColor = System.Drawing.Color.LightGray
        Me.selMap_12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_12.ForeColor = System.Drawing.Color.Black
        Me.selMap_12.Image = CType(resources.GetObject("selMap_12.Image"), System.Drawing.Image)
        Me.selMap_12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_12.Location = New System.Drawing.Point(4, 82)
        Me.selMap_12.Name = "selMap_12"
        Me.selMap_12.Size = New System.Drawing.Size(134, 20)
        Me.selMap_12.TabIndex = 42
        Me.selMap_12.TabStop = False
        Me.selMap_12.Text = "　　　折線道路"
        Me.selMap_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_12.UseVisualStyleBackColor = False
        '
        'selMap_11
        '
        Me.selMap_11.BackColor = System.Drawing.Color.LightGray
        Me.selMap_11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_11.ForeColor = System.Drawing.Color.Black
        Me.selMap_11.Image = CType(resources.GetObject("selMap_11.Image"), System.Drawing.Image)
        Me.selMap_11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_11.Location = New System.Drawing.Point(4, 104)
        Me.selMap_11.Name = "selMap_11"
        Me.selMap_11.Size = New System.Drawing.Size(134, 20)
        Me.selMap_11.TabIndex = 41
        Me.selMap_11.TabStop = False
        Me.selMap_11.Text = "　　　ロータリー"
        Me.selMap_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_11.UseVisualStyleBackColor = False
        '
        'selMap_3
        '
        Me.selMap_3.BackColor = System.Drawing.Color.LightGray
        Me.selMap_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_3.ForeColor = System.Drawing.Color.Black
        Me.selMap_3.Image = CType(resources.GetObject("selMap_3.Image"), System.Drawing.Image)
        Me.selMap_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_3.Location = New System.Drawing.Point(4, 60)
        Me.selMap_3.Name = "selMap_3"
        Me.selMap_3.Size = New System.Drawing.Size(134, 20)
        Me.selMap_3.TabIndex = 40
        Me.selMap_3.TabStop = False
        Me.selMap_3.Text = "　　　Ｓ字道路"
        Me.selMap_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_3.UseVisualStyleBackColor = False
        '
        'selMap_10
        '
        Me.selMap_10.BackColor = System.Drawing.Color.Turquoise
        Me.selMap_10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_10.ForeColor = System.Drawing.Color.Black
        Me.selMap_10.Image = CType(resources.GetObject("selMap_10.Image"), System.Drawing.Image)
        Me.selMap_10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_10.Location = New System.Drawing.Point(4, 258)
        Me.selMap_10.Name = "selMap_10"
        Me.selMap_10.Size = New System.Drawing.Size(134, 20)
        Me.selMap_10.TabIndex = 39
        Me.selMap_10.TabStop = False
        Me.selMap_10.Text = "　　　河川"
        Me.selMap_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_10.UseVisualStyleBackColor = False
        '
        'selMap_9
        '
        Me.selMap_9.BackColor = System.Drawing.Color.White
        Me.selMap_9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_9.ForeColor = System.Drawing.Color.Black
        Me.selMap_9.Image = CType(resources.GetObject("selMap_9.Image"), System.Drawing.Image)
        Me.selMap_9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_9.Location = New System.Drawing.Point(4, 236)
        Me.selMap_9.Name = "selMap_9"
        Me.selMap_9.Size = New System.Drawing.Size(134, 20)
        Me.selMap_9.TabIndex = 38
        Me.selMap_9.TabStop = False
        Me.selMap_9.Text = "　　　橋"
        Me.selMap_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_9.UseVisualStyleBackColor = False
        '
        'selMap_8
        '
        Me.selMap_8.BackColor = System.Drawing.Color.White
        Me.selMap_8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_8.ForeColor = System.Drawing.Color.Black
        Me.selMap_8.Image = CType(resources.GetObject("selMap_8.Image"), System.Drawing.Image)
        Me.selMap_8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_8.Location = New System.Drawing.Point(4, 214)
        Me.selMap_8.Name = "selMap_8"
        Me.selMap_8.Size = New System.Drawing.Size(134, 20)
        Me.selMap_8.TabIndex = 37
        Me.selMap_8.TabStop = False
        Me.selMap_8.Text = "　　　トンネル"
        Me.selMap_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_8.UseVisualStyleBackColor = False
        '
        'selMap_7
        '
        Me.selMap_7.BackColor = System.Drawing.Color.White
        Me.selMap_7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_7.ForeColor = System.Drawing.Color.Black
        Me.selMap_7.Image = CType(resources.GetObject("selMap_7.Image"), System.Drawing.Image)
        Me.selMap_7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_7.Location = New System.Drawing.Point(4, 192)
        Me.selMap_7.Name = "selMap_7"
        Me.selMap_7.Size = New System.Drawing.Size(134, 20)
        Me.selMap_7.TabIndex = 36
        Me.selMap_7.TabStop = False
        Me.selMap_7.Text = "　　　駅"
        Me.selMap_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_7.UseVisualStyleBackColor = False
        '
        'selMap_6
        '
        Me.selMap_6.BackColor = System.Drawing.Color.White
        Me.selMap_6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_6.ForeColor = System.Drawing.Color.Black
        Me.selMap_6.Image = CType(resources.GetObject("selMap_6.Image"), System.Drawing.Image)
        Me.selMap_6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_6.Location = New System.Drawing.Point(4, 170)
        Me.selMap_6.Name = "selMap_6"
        Me.selMap_6.Size = New System.Drawing.Size(134, 20)
        Me.selMap_6.TabIndex = 35
        Me.selMap_6.TabStop = False
        Me.selMap_6.Text = "　　　モノレール"
        Me.selMap_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_6.UseVisualStyleBackColor = False
        '
        'selMap_5
        '
        Me.selMap_5.BackColor = System.Drawing.Color.White
        Me.selMap_5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_5.ForeColor = System.Drawing.Color.Black
        Me.selMap_5.Image = CType(resources.GetObject("selMap_5.Image"), System.Drawing.Image)
        Me.selMap_5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_5.Location = New System.Drawing.Point(4, 148)
        Me.selMap_5.Name = "selMap_5"
        Me.selMap_5.Size = New System.Drawing.Size(134, 20)
        Me.selMap_5.TabIndex = 34
        Me.selMap_5.TabStop = False
        Me.selMap_5.Text = "　　　鉄道"
        Me.selMap_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_5.UseVisualStyleBackColor = False
        '
        'selMap_4
        '
        Me.selMap_4.BackColor = System.Drawing.Color.White
        Me.selMap_4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_4.ForeColor = System.Drawing.Color.Black
        Me.selMap_4.Image = CType(resources.GetObject("selMap_4.Image"), System.Drawing.Image)
        Me.selMap_4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_4.Location = New System.Drawing.Point(4, 126)
        Me.selMap_4.Name = "selMap_4"
        Me.selMap_4.Size = New System.Drawing.Size(134, 20)
        Me.selMap_4.TabIndex = 33
        Me.selMap_4.TabStop = False
        Me.selMap_4.Text = "　　　JR"
        Me.selMap_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_4.UseVisualStyleBackColor = False
        '
        'selMap_2
        '
        Me.selMap_2.BackColor = System.Drawing.Color.LightGray
        Me.selMap_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_2.ForeColor = System.Drawing.Color.Black
        Me.selMap_2.Image = CType(resources.GetObject("selMap_2.Image"), System.Drawing.Image)
        Me.selMap_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_2.Location = New System.Drawing.Point(4, 38)
        Me.selMap_2.Name = "selMap_2"
        Me.selMap_2.Size = New System.Drawing.Size(134, 20)
        Me.selMap_2.TabIndex = 32
        Me.selMap_2.TabStop = False
        Me.selMap_2.Text = "　　　高速道路"
        Me.selMap_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_2.UseVisualStyleBackColor = False
        '
        'selMap_1
        '
        Me.selMap_1.BackColor = System.Drawing.Color.LightGray
        Me.selMap_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.selMap_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selMap_1.ForeColor = System.Drawing.Color.Black
        Me.selMap_1.Image = CType(resources.GetObject("selMap_1.Image"), System.Drawing.Image)
        Me.selMap_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_1.Location = New System.Drawing.Point(4, 16)
        Me.selMap_1.Name = "selMap_1"
        Me.selMap_1.Size = New System.Drawing.Size(134, 20)
        Me.selMap_1.TabIndex = 31
        Me.selMap_1.TabStop = False
        Me.selMap_1.Text = "　　　道路"
        Me.selMap_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selMap_1.UseVisualStyleBackColor = False
        '
        'GrpBase
        '
        Me.GrpBase.Controls.Add(Me.selBase2_6)
        Me.GrpBase.Controls.Add(Me.selBase2_5)
        Me.GrpBase.Controls.Add(Me.selBase1_6)
        Me.GrpBase.Controls.Add(Me.selForeColor)
        Me.GrpBase.Controls.Add(Me.selBase0)
        Me.GrpBase.Controls.Add(Me.selBase0_1)
        Me.GrpBase.Controls.Add(Me.selFontSize)
        Me.GrpBase.Controls.Add(Me.selFont)
        Me.GrpBase.Controls.Add(Me.selBase0_8)
        Me.GrpBase.Controls.Add(Me.selBase0_7)
        Me.GrpBase.Controls.Add(Me.selBase0_6)
        Me.GrpBase.Controls.Add(Me.selBase0_5)
        Me.GrpBase.Controls.Add(Me.selBase0_4)
        Me.GrpBase.Controls.Add(Me.selBase0_3)
        Me.GrpBase.Controls.Add(Me.selBase0_2)
        Me.GrpBase.Controls.Add(Me.selBase2_4)
        Me.GrpBase.Controls.Add(Me.selBase2_3)
        Me.GrpBase.Controls.Add(Me.selBase2_2)
        Me.GrpBase.Controls.Add(Me.selBase2_1)
        Me.GrpBase.Controls.Add(Me.selBase2)
        Me.GrpBase.Controls.Add(Me.selBase1_5)
        Me.GrpBase.Controls.Add(Me.selBase1_4)
        Me.GrpBase.Controls.Add(Me.selBase1_3)
        Me.GrpBase.Controls.Add(Me.selBase1_1)
        Me.GrpBase.Controls.Add(Me.selBase1_2)
        Me.GrpBase.Controls.Add(Me.selBase1)
        Me.GrpBase.Location = New System.Drawing.Point(4, 4)
        Me.GrpBase.Name = "GrpBase"
        Me.GrpBase.Size = New System.Drawing.Size(144, 108)
        Me.GrpBase.TabIndex = 39
        Me.GrpBase.TabStop = False
        '
        'selBase2_6
        '
        Me.selBase2_6.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_6.Location = New System.Drawing.Point(84, 284)
        Me.selBase2_6.Name = "selBase2_6"
        Me.selBase2_6.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_6.TabIndex = 107
        Me.selBase2_6.TabStop = False
        Me.selBase2_6.Text = "自作"
        Me.selBase2_6.UseVisualStyleBackColor = False
        '
        'selBase2_5
        '
        Me.selBase2_5.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_5.Location = New System.Drawing.Point(28, 284)
        Me.selBase2_5.Name = "selBase2_5"
        Me.selBase2_5.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_5.TabIndex = 106
        Me.selBase2_5.TabStop = False
        Me.selBase2_5.Text = "その他"
        Me.selBase2_5.UseVisualStyleBackColor = False
        '
        'selBase1_6
        '
        Me.selBase1_6.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_6.Image = CType(resources.GetObject("selBase1_6.Image"), System.Drawing.Image)
        Me.selBase1_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_6.Location = New System.Drawing.Point(84, 186)
        Me.selBase1_6.Name = "selBase1_6"
        Me.selBase1_6.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_6.TabIndex = 105
        Me.selBase1_6.TabStop = False
        Me.selBase1_6.Text = "　　曲線"
        Me.selBase1_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_6.UseVisualStyleBackColor = False
        '
        'selForeColor
        '
        Me.selForeColor.BackColor = System.Drawing.Color.Black
        Me.selForeColor.Location = New System.Drawing.Point(124, 82)
        Me.selForeColor.Name = "selForeColor"
        Me.selForeColor.Size = New System.Drawing.Size(12, 24)
        Me.selForeColor.TabIndex = 104
        '
        'selBase0
        '
        Me.selBase0.BackColor = System.Drawing.Color.White
        Me.selBase0.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0.ForeColor = System.Drawing.Color.Black
        Me.selBase0.Image = CType(resources.GetObject("selBase0.Image"), System.Drawing.Image)
        Me.selBase0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0.Location = New System.Drawing.Point(4, 8)
        Me.selBase0.Name = "selBase0"
        Me.selBase0.Size = New System.Drawing.Size(90, 24)
        Me.selBase0.TabIndex = 76
        Me.selBase0.TabStop = False
        Me.selBase0.Text = "　　文字"
        Me.selBase0.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.selBase0.UseVisualStyleBackColor = False
        '
        'selBase0_1
        '
        Me.selBase0_1.BackColor = System.Drawing.Color.RosyBrown
        Me.selBase0_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_1.ForeColor = System.Drawing.Color.Red
        Me.selBase0_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_1.Location = New System.Drawing.Point(96, 8)
        Me.selBase0_1.Name = "selBase0_1"
        Me.selBase0_1.Size = New System.Drawing.Size(42, 24)
        Me.selBase0_1.TabIndex = 103
        Me.selBase0_1.TabStop = False
        Me.selBase0_1.Text = "入力"
        Me.selBase0_1.UseVisualStyleBackColor = False
        '
        'selFontSize
        '
        Me.selFontSize.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFontSize.Location = New System.Drawing.Point(94, 58)
        Me.selFontSize.Name = "selFontSize"
        Me.selFontSize.Size = New System.Drawing.Size(44, 20)
        Me.selFontSize.TabIndex = 102
        '
        'selFont
        '
        Me.selFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selFont.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFont.Location = New System.Drawing.Point(8, 34)
        Me.selFont.Name = "selFont"
        Me.selFont.Size = New System.Drawing.Size(130, 20)
        Me.selFont.TabIndex = 101
        '
        'selBase0_8
        '
        Me.selBase0_8.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_8.Image = CType(resources.GetObject("selBase0_8.Image"), System.Drawing.Image)
        Me.selBase0_8.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_8.Location = New System.Drawing.Point(96, 82)
        Me.selBase0_8.Name = "selBase0_8"
        Me.selBase0_8.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_8.TabIndex = 99
        Me.selBase0_8.TabStop = False
        Me.selBase0_8.UseVisualStyleBackColor = False
        '
        'selBase0_7
        '
        Me.selBase0_7.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_7.Image = CType(resources.GetObject("selBase0_7.Image"), System.Drawing.Image)
        Me.selBase0_7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_7.Location = New System.Drawing.Point(66, 82)
        Me.selBase0_7.Name = "selBase0_7"
        Me.selBase0_7.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_7.TabIndex = 96
        Me.selBase0_7.TabStop = False
        Me.selBase0_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_7.UseVisualStyleBackColor = False
        '
        'selBase0_6
        '
        Me.selBase0_6.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_6.Image = CType(resources.GetObject("selBase0_6.Image"), System.Drawing.Image)
        Me.selBase0_6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_6.Location = New System.Drawing.Point(38, 82)
        Me.selBase0_6.Name = "selBase0_6"
        Me.selBase0_6.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_6.TabIndex = 95
        Me.selBase0_6.TabStop = False
        Me.selBase0_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_6.UseVisualStyleBackColor = False
        '
        'selBase0_5
        '
        Me.selBase0_5.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_5.Image = CType(resources.GetObject("selBase0_5.Image"), System.Drawing.Image)
        Me.selBase0_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_5.Location = New System.Drawing.Point(10, 82)
        Me.selBase0_5.Name = "selBase0_5"
        Me.selBase0_5.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_5.TabIndex = 94
        Me.selBase0_5.TabStop = False
        Me.selBase0_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_5.UseVisualStyleBackColor = False
        '
        'selBase0_4
        '
        Me.selBase0_4.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_4.Image = CType(resources.GetObject("selBase0_4.Image"), System.Drawing.Image)
        Me.selBase0_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_4.Location = New System.Drawing.Point(66, 56)
        Me.selBase0_4.Name = "selBase0_4"
        Me.selBase0_4.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_4.TabIndex = 93
        Me.selBase0_4.TabStop = False
        Me.selBase0_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_4.UseVisualStyleBackColor = False
        '
        'selBase0_3
        '
        Me.selBase0_3.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_3.Image = CType(resources.GetObject("selBase0_3.Image"), System.Drawing.Image)
        Me.selBase0_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_3.Location = New System.Drawing.Point(38, 56)
        Me.selBase0_3.Name = "selBase0_3"
        Me.selBase0_3.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_3.TabIndex = 92
        Me.selBase0_3.TabStop = False
        Me.selBase0_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_3.UseVisualStyleBackColor = False
        '
        'selBase0_2
        '
        Me.selBase0_2.BackColor = System.Drawing.Color.Thistle
        Me.selBase0_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase0_2.Image = CType(resources.GetObject("selBase0_2.Image"), System.Drawing.Image)
        Me.selBase0_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase0_2.Location = New System.Drawing.Point(10, 56)
        Me.selBase0_2.Name = "selBase0_2"
        Me.selBase0_2.Size = New System.Drawing.Size(26, 24)
        Me.selBase0_2.TabIndex = 91
        Me.selBase0_2.TabStop = False
        Me.selBase0_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase0_2.UseVisualStyleBackColor = False
        '
        'selBase2_4
        '
        Me.selBase2_4.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_4.Location = New System.Drawing.Point(84, 264)
        Me.selBase2_4.Name = "selBase2_4"
        Me.selBase2_4.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_4.TabIndex = 90
        Me.selBase2_4.TabStop = False
        Me.selBase2_4.Text = "文字"
        Me.selBase2_4.UseVisualStyleBackColor = False
        '
        'selBase2_3
        '
        Me.selBase2_3.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_3.Location = New System.Drawing.Point(28, 264)
        Me.selBase2_3.Name = "selBase2_3"
        Me.selBase2_3.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_3.TabIndex = 89
        Me.selBase2_3.TabStop = False
        Me.selBase2_3.Text = "記号"
        Me.selBase2_3.UseVisualStyleBackColor = False
        '
        'selBase2_2
        '
        Me.selBase2_2.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_2.Location = New System.Drawing.Point(84, 242)
        Me.selBase2_2.Name = "selBase2_2"
        Me.selBase2_2.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_2.TabIndex = 88
        Me.selBase2_2.TabStop = False
        Me.selBase2_2.Text = "マーク２"
        Me.selBase2_2.UseVisualStyleBackColor = False
        '
        'selBase2_1
        '
        Me.selBase2_1.BackColor = System.Drawing.Color.Thistle
        Me.selBase2_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2_1.Location = New System.Drawing.Point(28, 242)
        Me.selBase2_1.Name = "selBase2_1"
        Me.selBase2_1.Size = New System.Drawing.Size(54, 18)
        Me.selBase2_1.TabIndex = 87
        Me.selBase2_1.TabStop = False
        Me.selBase2_1.Text = "マーク１"
        Me.selBase2_1.UseVisualStyleBackColor = False
        '
        'selBase2
        '
        Me.selBase2.BackColor = System.Drawing.Color.Silver
        Me.selBase2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase2.ForeColor = System.Drawing.Color.Black
        Me.selBase2.Image = CType(resources.GetObject("selBase2.Image"), System.Drawing.Image)
        Me.selBase2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase2.Location = New System.Drawing.Point(4, 214)
        Me.selBase2.Name = "selBase2"
        Me.selBase2.Size = New System.Drawing.Size(134, 24)
        Me.selBase2.TabIndex = 86
        Me.selBase2.TabStop = False
        Me.selBase2.Text = "　　共通部品"
        Me.selBase2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase2.UseVisualStyleBackColor = False
        '
        'selBase1_5
        '
        Me.selBase1_5.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_5.Image = CType(resources.GetObject("selBase1_5.Image"), System.Drawing.Image)
        Me.selBase1_5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_5.Location = New System.Drawing.Point(28, 186)
        Me.selBase1_5.Name = "selBase1_5"
        Me.selBase1_5.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_5.TabIndex = 82
        Me.selBase1_5.TabStop = False
        Me.selBase1_5.Text = "　　円弧"
        Me.selBase1_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_5.UseVisualStyleBackColor = False
        '
        'selBase1_4
        '
        Me.selBase1_4.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_4.Image = CType(resources.GetObject("selBase1_4.Image"), System.Drawing.Image)
        Me.selBase1_4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_4.Location = New System.Drawing.Point(84, 162)
        Me.selBase1_4.Name = "selBase1_4"
        Me.selBase1_4.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_4.TabIndex = 81
        Me.selBase1_4.TabStop = False
        Me.selBase1_4.Text = "　　 円"
        Me.selBase1_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_4.UseVisualStyleBackColor = False
        '
        'selBase1_3
        '
        Me.selBase1_3.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_3.Image = CType(resources.GetObject("selBase1_3.Image"), System.Drawing.Image)
        Me.selBase1_3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_3.Location = New System.Drawing.Point(28, 162)
        Me.selBase1_3.Name = "selBase1_3"
        Me.selBase1_3.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_3.TabIndex = 80
        Me.selBase1_3.TabStop = False
        Me.selBase1_3.Text = "　　折線"
        Me.selBase1_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_3.UseVisualStyleBackColor = False
        '
        'selBase1_1
        '
        Me.selBase1_1.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_1.Image = CType(resources.GetObject("selBase1_1.Image"), System.Drawing.Image)
        Me.selBase1_1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_1.Location = New System.Drawing.Point(28, 138)
        Me.selBase1_1.Name = "selBase1_1"
        Me.selBase1_1.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_1.TabIndex = 79
        Me.selBase1_1.TabStop = False
        Me.selBase1_1.Text = "　　四角"
        Me.selBase1_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_1.UseVisualStyleBackColor = False
        '
        'selBase1_2
        '
        Me.selBase1_2.BackColor = System.Drawing.Color.Thistle
        Me.selBase1_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1_2.Image = CType(resources.GetObject("selBase1_2.Image"), System.Drawing.Image)
        Me.selBase1_2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1_2.Location = New System.Drawing.Point(84, 138)
        Me.selBase1_2.Name = "selBase1_2"
        Me.selBase1_2.Size = New System.Drawing.Size(54, 20)
        Me.selBase1_2.TabIndex = 78
        Me.selBase1_2.TabStop = False
        Me.selBase1_2.Text = "　　直線"
        Me.selBase1_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selBase1_2.UseVisualStyleBackColor = False
        '
        'selBase1
        '
        Me.selBase1.BackColor = System.Drawing.Color.Gainsboro
        Me.selBase1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBase1.ForeColor = System.Drawing.Color.Black
        Me.selBase1.Image = CType(resources.GetObject("selBase1.Image"), System.Drawing.Image)
        Me.selBase1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.selBase1.Location = New System.Drawing.Point(4, 112)
        Me.selBase1.Name = "selBase1"
        Me.selBase1.Size = New System.Drawing.Size(134, 24)
        Me.selBase1.TabIndex = 77
        Me.selBase1.TabStop = False
        Me.selBase1.Text = "　　図形"
        Me.selBase1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.selBase1.UseVisualStyleBackColor = False
        '
        'GrpInsZumen
        '
        Me.GrpInsZumen.Controls.Add(Me.insPic)
        Me.GrpInsZumen.Controls.Add(Me.insMap)
        Me.GrpInsZumen.Controls.Add(Me.insRoom)
        Me.GrpInsZumen.Controls.Add(Me.Button2)
        Me.GrpInsZumen.ForeColor = System.Drawing.Color.Blue
        Me.GrpInsZumen.Location = New System.Drawing.Point(4, 120)
        Me.GrpInsZumen.Name = "GrpInsZumen"
        Me.GrpInsZumen.Size = New System.Drawing.Size(144, 160)
        Me.GrpInsZumen.TabIndex = 40
        Me.GrpInsZumen.TabStop = False
        Me.GrpInsZumen.Text = "図面"
        Me.GrpInsZumen.Visible = False
        '
        'insPic
        '
        Me.insPic.BackColor = System.Drawing.Color.LightGray
        Me.insPic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.insPic.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.insPic.ForeColor = System.Drawing.Color.Black
        Me.insPic.Image = CType(resources.GetObject("insPic.Image"), System.Drawing.Image)
        Me.insPic.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.insPic.Location = New System.Drawing.Point(4, 112)
        Me.insPic.Name = "insPic"
        Me.insPic.Size = New System.Drawing.Size(134, 44)
        Me.insPic.TabIndex = 37
        Me.insPic.TabStop = False
        Me.insPic.Text = "　　　絵を挿入　"
        Me.insPic.UseVisualStyleBackColor = False
        '
        'insMap
        '
        Me.insMap.BackColor = System.Drawing.Color.LightGray
        Me.insMap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.insMap.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.insMap.ForeColor = System.Drawing.Color.Black
        Me.insMap.Image = CType(resources.GetObject("insMap.Image"), System.Drawing.Image)
        Me.insMap.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.insMap.Location = New System.Drawing.Point(4, 64)
        Me.insMap.Name = "insMap"
        Me.insMap.Size = New System.Drawing.Size(134, 44)
        Me.insMap.TabIndex = 35
        Me.insMap.TabStop = False
        Me.insMap.Text = "案内図を挿入"
        Me.insMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.insMap.UseVisualStyleBackColor = False
        '
        'insRoom
        '
        Me.insRoom.BackColor = System.Drawing.Color.LightGray
        Me.insRoom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.insRoom.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.insRoom.ForeColor = System.Drawing.Color.Black
        Me.insRoom.Image = CType(resources.GetObject("insRoom.Image"), System.Drawing.Image)
        Me.insRoom.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.insRoom.Location = New System.Drawing.Point(4, 16)
        Me.insRoom.Name = "insRoom"
        Me.insRoom.Size = New System.Drawing.Size(134, 44)
        Me.insRoom.TabIndex = 32
        Me.insRoom.TabStop = False
        Me.insRoom.Text = "間取図を挿入"
        Me.insRoom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.insRoom.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(4, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 40)
        Me.Button2.TabIndex = 31
        Me.Button2.TabStop = False
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lstParts
        '
        Me.lstParts.Location = New System.Drawing.Point(4, 316)
        Me.lstParts.Name = "lstParts"
        Me.lstParts.Size = New System.Drawing.Size(144, 30)
        Me.lstParts.TabIndex = 36
        '
        'chkImgMode
        '
        Me.chkImgMode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chkImgMode.Location = New System.Drawing.Point(4, 372)
        Me.chkImgMode.Name = "chkImgMode"
        Me.chkImgMode.Size = New System.Drawing.Size(140, 16)
        Me.chkImgMode.TabIndex = 35
        Me.chkImgMode.Text = "イメージで選ぶ"
        '
        'pnlParts
        '
        Me.pnlParts.AutoScroll = True
        Me.pnlParts.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlParts.Location = New System.Drawing.Point(4, 348)
        Me.pnlParts.Name = "pnlParts"
        Me.pnlParts.Size = New System.Drawing.Size(144, 20)
        Me.pnlParts.TabIndex = 34
        '
        'toolBarMain
        '
        Me.toolBarMain.BackColor = System.Drawing.Color.SlateGray
        Me.toolBarMain.Controls.Add(Me.Label43)
        Me.toolBarMain.Controls.Add(Me.ColorOff)
        Me.toolBarMain.Controls.Add(Me.Label42)
        Me.toolBarMain.Controls.Add(Me.InsSitae)
        Me.toolBarMain.Controls.Add(Me.boxGrid)
        Me.toolBarMain.Controls.Add(Me.GroupBox5)
        Me.toolBarMain.Controls.Add(Me.GroupBox4)
        Me.toolBarMain.Controls.Add(Me.GroupBox3)
        Me.toolBarMain.Controls.Add(Me.GroupBox2)
        Me.toolBarMain.Controls.Add(Me.GroupBox1)
        Me.toolBarMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.toolBarMain.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.toolBarMain.Location = New System.Drawing.Point(152, 0)
        Me.toolBarMain.Name = "toolBarMain"
        Me.toolBarMain.Size = New System.Drawing.Size(876, 80)
        Me.toolBarMain.TabIndex = 21
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(620, 52)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 12)
        Me.Label43.TabIndex = 57
        Me.Label43.Text = "白黒"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ColorOff
        '
        Me.ColorOff.BackColor = System.Drawing.Color.Transparent
        Me.ColorOff.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColorOff.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ColorOff.Image = CType(resources.GetObject("ColorOff.Image"), System.Drawing.Image)
        Me.ColorOff.Location = New System.Drawing.Point(624, 16)
        Me.ColorOff.Name = "ColorOff"
        Me.ColorOff.Size = New System.Drawing.Size(35, 35)
        Me.ColorOff.TabIndex = 56
        Me.ColorOff.TabStop = False
        Me.ColorOff.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(576, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 16)
        Me.Label42.TabIndex = 55
        Me.Label42.Text = "下絵"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'InsSitae
        '
        Me.InsSitae.BackColor = System.Drawing.Color.Transparent
        Me.InsSitae.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.InsSitae.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InsSitae.Image = CType(resources.GetObject("InsSitae.Image"), System.Drawing.Image)
        Me.InsSitae.Location = New System.Drawing.Point(580, 16)
        Me.InsSitae.Name = "InsSitae"
        Me.InsSitae.Size = New System.Drawing.Size(35, 35)
        Me.InsSitae.TabIndex = 54
        Me.InsSitae.TabStop = False
        Me.InsSitae.UseVisualStyleBackColor = False
        '
        'boxGrid
        '
        Me.boxGrid.Controls.Add(Me.span10)
        Me.boxGrid.Controls.Add(Me.selLenList)
        Me.boxGrid.Controls.Add(Me.chkGrid)
        Me.boxGrid.Controls.Add(Me.span6)
        Me.boxGrid.Controls.Add(Me.span5)
        Me.boxGrid.Controls.Add(Me.span4)
        Me.boxGrid.Controls.Add(Me.span3)
        Me.boxGrid.Controls.Add(Me.span2)
        Me.boxGrid.Controls.Add(Me.span1)
        Me.boxGrid.Location = New System.Drawing.Point(664, 4)
        Me.boxGrid.Name = "boxGrid"
        Me.boxGrid.Size = New System.Drawing.Size(204, 64)
        Me.boxGrid.TabIndex = 53
        Me.boxGrid.TabStop = False
        Me.boxGrid.Text = "グリッド指定"
        Me.boxGrid.Visible = False
        '
        'span10
        '
        Me.span10.BackColor = System.Drawing.Color.Silver
        Me.span10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span10.Location = New System.Drawing.Point(168, 16)
        Me.span10.Name = "span10"
        Me.span10.Size = New System.Drawing.Size(32, 24)
        Me.span10.TabIndex = 58
        Me.span10.Text = "10"
        Me.span10.UseVisualStyleBackColor = False
        '
        'selLenList
        '
        Me.selLenList.Location = New System.Drawing.Point(8, 16)
        Me.selLenList.Name = "selLenList"
        Me.selLenList.Size = New System.Drawing.Size(56, 21)
        Me.selLenList.TabIndex = 57
        Me.selLenList.Text = "900"
        '
        'chkGrid
        '
        Me.chkGrid.Location = New System.Drawing.Point(8, 40)
        Me.chkGrid.Name = "chkGrid"
        Me.chkGrid.Size = New System.Drawing.Size(136, 16)
        Me.chkGrid.TabIndex = 56
        Me.chkGrid.Text = "グリッドに合せる"
        '
        'span6
        '
        Me.span6.BackColor = System.Drawing.Color.Silver
        Me.span6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.span6.Location = New System.Drawing.Point(152, 16)
        Me.span6.Name = "span6"
        Me.span6.Size = New System.Drawing.Size(16, 24)
        Me.span6.TabIndex = 55
        Me.span6.Text = "6"
        Me.span6.UseVisualStyleBackColor = False
        '
        'span5
        '
        Me.span5.BackColor = System.Drawing.Color.Silver
        Me.span5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span5.Location = New System.Drawing.Point(136, 16)
        Me.span5.Name = "span5"
        Me.span5.Size = New System.Drawing.Size(16, 24)
        Me.span5.TabIndex = 54
        Me.span5.Text = "5"
        Me.span5.UseVisualStyleBackColor = False
        '
        'span4
        '
        Me.span4.BackColor = System.Drawing.Color.Silver
        Me.span4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span4.Location = New System.Drawing.Point(120, 16)
        Me.span4.Name = "span4"
        Me.span4.Size = New System.Drawing.Size(16, 24)
        Me.span4.TabIndex = 53
        Me.span4.Text = "4"
        Me.span4.UseVisualStyleBackColor = False
        '
        'span3
        '
        Me.span3.BackColor = System.Drawing.Color.Silver
        Me.span3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span3.Location = New System.Drawing.Point(104, 16)
        Me.span3.Name = "span3"
        Me.span3.Size = New System.Drawing.Size(16, 24)
        Me.span3.TabIndex = 52
        Me.span3.Text = "3"
        Me.span3.UseVisualStyleBackColor = False
        '
        'span2
        '
        Me.span2.BackColor = System.Drawing.Color.Silver
        Me.span2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span2.Location = New System.Drawing.Point(88, 16)
        Me.span2.Name = "span2"
        Me.span2.Size = New System.Drawing.Size(16, 24)
        Me.span2.TabIndex = 51
        Me.span2.Text = "2"
        Me.span2.UseVisualStyleBackColor = False
        '
        'span1
        '
        Me.span1.BackColor = System.Drawing.Color.Silver
        Me.span1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.span1.Location = New System.Drawing.Point(72, 16)
        Me.span1.Name = "span1"
        Me.span1.Size = New System.Drawing.Size(16, 24)
        Me.span1.TabIndex = 50
        Me.span1.Text = "1"
        Me.span1.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.mentDbChintai)
        Me.GroupBox5.Controls.Add(Me.mentDbBaibai)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox5.Location = New System.Drawing.Point(484, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(88, 64)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "物件登録"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(48, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 16)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "賃貸"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 16)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "売買"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mentDbChintai
        '
        Me.mentDbChintai.BackColor = System.Drawing.Color.RosyBrown
        Me.mentDbChintai.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.mentDbChintai.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mentDbChintai.Image = CType(resources.GetObject("mentDbChintai.Image"), System.Drawing.Image)
        Me.mentDbChintai.Location = New System.Drawing.Point(48, 16)
        Me.mentDbChintai.Name = "mentDbChintai"
        Me.mentDbChintai.Size = New System.Drawing.Size(32, 32)
        Me.mentDbChintai.TabIndex = 3
        Me.mentDbChintai.TabStop = False
        Me.mentDbChintai.UseVisualStyleBackColor = False
        '
        'mentDbBaibai
        '
        Me.mentDbBaibai.BackColor = System.Drawing.Color.RosyBrown
        Me.mentDbBaibai.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.mentDbBaibai.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mentDbBaibai.Image = CType(resources.GetObject("mentDbBaibai.Image"), System.Drawing.Image)
        Me.mentDbBaibai.Location = New System.Drawing.Point(8, 16)
        Me.mentDbBaibai.Name = "mentDbBaibai"
        Me.mentDbBaibai.Size = New System.Drawing.Size(32, 32)
        Me.mentDbBaibai.TabIndex = 2
        Me.mentDbBaibai.TabStop = False
        Me.mentDbBaibai.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Preview)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.printZumen)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox4.Location = New System.Drawing.Point(384, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(96, 64)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "印刷する"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(44, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(52, 16)
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "ﾌﾟﾚﾋﾞｭｰ"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Preview
        '
        Me.Preview.BackColor = System.Drawing.Color.Transparent
        Me.Preview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Preview.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Preview.Image = CType(resources.GetObject("Preview.Image"), System.Drawing.Image)
        Me.Preview.Location = New System.Drawing.Point(56, 16)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(32, 32)
        Me.Preview.TabIndex = 12
        Me.Preview.TabStop = False
        Me.Preview.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Preview.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(8, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 16)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "印刷"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'printZumen
        '
        Me.printZumen.BackColor = System.Drawing.Color.Plum
        Me.printZumen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.printZumen.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.printZumen.ForeColor = System.Drawing.Color.Yellow
        Me.printZumen.Image = CType(resources.GetObject("printZumen.Image"), System.Drawing.Image)
        Me.printZumen.Location = New System.Drawing.Point(8, 16)
        Me.printZumen.Name = "printZumen"
        Me.printZumen.Size = New System.Drawing.Size(32, 32)
        Me.printZumen.TabIndex = 10
        Me.printZumen.TabStop = False
        Me.printZumen.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.printZumen.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.saveFile)
        Me.GroupBox3.Controls.Add(Me.saveImage)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(288, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(92, 64)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "保存する"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(44, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "画像"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "ファイル"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'saveFile
        '
        Me.saveFile.BackColor = System.Drawing.Color.Gray
        Me.saveFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.saveFile.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.saveFile.Image = CType(resources.GetObject("saveFile.Image"), System.Drawing.Image)
        Me.saveFile.Location = New System.Drawing.Point(8, 16)
        Me.saveFile.Name = "saveFile"
        Me.saveFile.Size = New System.Drawing.Size(32, 32)
        Me.saveFile.TabIndex = 6
        Me.saveFile.TabStop = False
        Me.saveFile.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.saveFile.UseVisualStyleBackColor = False
        '
        'saveImage
        '
        Me.saveImage.BackColor = System.Drawing.Color.RoyalBlue
        Me.saveImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.saveImage.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.saveImage.Image = CType(resources.GetObject("saveImage.Image"), System.Drawing.Image)
        Me.saveImage.Location = New System.Drawing.Point(52, 16)
        Me.saveImage.Name = "saveImage"
        Me.saveImage.Size = New System.Drawing.Size(32, 32)
        Me.saveImage.TabIndex = 8
        Me.saveImage.TabStop = False
        Me.saveImage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.saveImage.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.openMap)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.openRoom)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.openZumen)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(148, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(136, 64)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "開く"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(88, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "案内図"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'openMap
        '
        Me.openMap.BackColor = System.Drawing.Color.Khaki
        Me.openMap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.openMap.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.openMap.Image = CType(resources.GetObject("openMap.Image"), System.Drawing.Image)
        Me.openMap.Location = New System.Drawing.Point(96, 16)
        Me.openMap.Name = "openMap"
        Me.openMap.Size = New System.Drawing.Size(32, 32)
        Me.openMap.TabIndex = 10
        Me.openMap.TabStop = False
        Me.openMap.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.openMap.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(44, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "間取図"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'openRoom
        '
        Me.openRoom.BackColor = System.Drawing.Color.Khaki
        Me.openRoom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.openRoom.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.openRoom.Image = CType(resources.GetObject("openRoom.Image"), System.Drawing.Image)
        Me.openRoom.Location = New System.Drawing.Point(52, 16)
        Me.openRoom.Name = "openRoom"
        Me.openRoom.Size = New System.Drawing.Size(32, 32)
        Me.openRoom.TabIndex = 8
        Me.openRoom.TabStop = False
        Me.openRoom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.openRoom.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "図面"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'openZumen
        '
        Me.openZumen.BackColor = System.Drawing.Color.Khaki
        Me.openZumen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.openZumen.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.openZumen.Image = CType(resources.GetObject("openZumen.Image"), System.Drawing.Image)
        Me.openZumen.Location = New System.Drawing.Point(8, 16)
        Me.openZumen.Name = "openZumen"
        Me.openZumen.Size = New System.Drawing.Size(32, 32)
        Me.openZumen.TabIndex = 6
        Me.openZumen.TabStop = False
        Me.openZumen.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.openZumen.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.newOpenMap)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.newOpenRoom)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.newOpenZumen)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 64)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "新規作成"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(88, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 16)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "案内図"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'newOpenMap
        '
        Me.newOpenMap.BackColor = System.Drawing.Color.Turquoise
        Me.newOpenMap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.newOpenMap.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.newOpenMap.Image = CType(resources.GetObject("newOpenMap.Image"), System.Drawing.Image)
        Me.newOpenMap.Location = New System.Drawing.Point(96, 16)
        Me.newOpenMap.Name = "newOpenMap"
        Me.newOpenMap.Size = New System.Drawing.Size(32, 32)
        Me.newOpenMap.TabIndex = 10
        Me.newOpenMap.TabStop = False
        Me.newOpenMap.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.newOpenMap.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(44, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "間取図"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'newOpenRoom
        '
        Me.newOpenRoom.BackColor = System.Drawing.Color.Turquoise
        Me.newOpenRoom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.newOpenRoom.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.newOpenRoom.Image = CType(resources.GetObject("newOpenRoom.Image"), System.Drawing.Image)
        Me.newOpenRoom.Location = New System.Drawing.Point(52, 16)
        Me.newOpenRoom.Name = "newOpenRoom"
        Me.newOpenRoom.Size = New System.Drawing.Size(32, 32)
        Me.newOpenRoom.TabIndex = 8
        Me.newOpenRoom.TabStop = False
        Me.newOpenRoom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.newOpenRoom.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "図面"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'newOpenZumen
        '
        Me.newOpenZumen.BackColor = System.Drawing.Color.Turquoise
        Me.newOpenZumen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.newOpenZumen.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.newOpenZumen.ForeColor = System.Drawing.Color.Transparent
        Me.newOpenZumen.Image = CType(resources.GetObject("newOpenZumen.Image"), System.Drawing.Image)
        Me.newOpenZumen.Location = New System.Drawing.Point(8, 16)
        Me.newOpenZumen.Name = "newOpenZumen"
        Me.newOpenZumen.Size = New System.Drawing.Size(32, 32)
        Me.newOpenZumen.TabIndex = 6
        Me.newOpenZumen.TabStop = False
        Me.newOpenZumen.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.newOpenZumen.UseVisualStyleBackColor = False
        '
        'ToolBar3
        '
        Me.ToolBar3.BackColor = System.Drawing.Color.SlateGray
        Me.ToolBar3.Controls.Add(Me.btnChg)
        Me.ToolBar3.Controls.Add(Me.btnCnt)
        Me.ToolBar3.Controls.Add(Me.RotateH)
        Me.ToolBar3.Controls.Add(Me.RotateV)
        Me.ToolBar3.Controls.Add(Me.Rotate180)
        Me.ToolBar3.Controls.Add(Me.Rotate90l)
        Me.ToolBar3.Controls.Add(Me.Rotate90r)
        Me.ToolBar3.Controls.Add(Me.Draw)
        Me.ToolBar3.Controls.Add(Me.Line)
        Me.ToolBar3.Controls.Add(Me.Round)
        Me.ToolBar3.Controls.Add(Me.rotate)
        Me.ToolBar3.Controls.Add(Me.back)
        Me.ToolBar3.Controls.Add(Me.front)
        Me.ToolBar3.Controls.Add(Me.groupOff)
        Me.ToolBar3.Controls.Add(Me.groupOn)
        Me.ToolBar3.Controls.Add(Me.colorLine)
        Me.ToolBar3.Controls.Add(Me.colorBack)
        Me.ToolBar3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolBar3.Location = New System.Drawing.Point(152, 622)
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.Size = New System.Drawing.Size(876, 28)
        Me.ToolBar3.TabIndex = 39
        Me.ToolBar3.Visible = False
        '
        'btnChg
        '
        Me.btnChg.BackColor = System.Drawing.Color.Silver
        Me.btnChg.ForeColor = System.Drawing.Color.Blue
        Me.btnChg.Location = New System.Drawing.Point(4, 4)
        Me.btnChg.Name = "btnChg"
        Me.btnChg.Size = New System.Drawing.Size(72, 20)
        Me.btnChg.TabIndex = 45
        Me.btnChg.Text = "切替モード"
        Me.btnChg.UseVisualStyleBackColor = False
        '
        'btnCnt
        '
        Me.btnCnt.BackColor = System.Drawing.Color.Silver
        Me.btnCnt.ForeColor = System.Drawing.Color.Black
        Me.btnCnt.Location = New System.Drawing.Point(80, 4)
        Me.btnCnt.Name = "btnCnt"
        Me.btnCnt.Size = New System.Drawing.Size(72, 20)
        Me.btnCnt.TabIndex = 44
        Me.btnCnt.Text = "連続モード"
        Me.btnCnt.UseVisualStyleBackColor = False
        '
        'RotateH
        '
        Me.RotateH.BackColor = System.Drawing.Color.Transparent
        Me.RotateH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RotateH.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RotateH.ForeColor = System.Drawing.Color.Transparent
        Me.RotateH.Image = CType(resources.GetObject("RotateH.Image"), System.Drawing.Image)
        Me.RotateH.Location = New System.Drawing.Point(484, 4)
        Me.RotateH.Name = "RotateH"
        Me.RotateH.Size = New System.Drawing.Size(18, 18)
        Me.RotateH.TabIndex = 21
        Me.RotateH.TabStop = False
        Me.RotateH.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RotateH.UseVisualStyleBackColor = False
        '
        'RotateV
        '
        Me.RotateV.BackColor = System.Drawing.Color.Transparent
        Me.RotateV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RotateV.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RotateV.ForeColor = System.Drawing.Color.Transparent
        Me.RotateV.Image = CType(resources.GetObject("RotateV.Image"), System.Drawing.Image)
        Me.RotateV.Location = New System.Drawing.Point(456, 4)
        Me.RotateV.Name = "RotateV"
        Me.RotateV.Size = New System.Drawing.Size(18, 18)
        Me.RotateV.TabIndex = 20
        Me.RotateV.TabStop = False
        Me.RotateV.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RotateV.UseVisualStyleBackColor = False
        '
        'Rotate180
        '
        Me.Rotate180.BackColor = System.Drawing.Color.Transparent
        Me.Rotate180.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rotate180.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rotate180.ForeColor = System.Drawing.Color.Transparent
        Me.Rotate180.Image = CType(resources.GetObject("Rotate180.Image"), System.Drawing.Image)
        Me.Rotate180.Location = New System.Drawing.Point(428, 4)
        Me.Rotate180.Name = "Rotate180"
        Me.Rotate180.Size = New System.Drawing.Size(18, 18)
        Me.Rotate180.TabIndex = 19
        Me.Rotate180.TabStop = False
        Me.Rotate180.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Rotate180.UseVisualStyleBackColor = False
        '
        'Rotate90l
        '
        Me.Rotate90l.BackColor = System.Drawing.Color.Transparent
        Me.Rotate90l.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rotate90l.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rotate90l.ForeColor = System.Drawing.Color.Transparent
        Me.Rotate90l.Image = CType(resources.GetObject("Rotate90l.Image"), System.Drawing.Image)
        Me.Rotate90l.Location = New System.Drawing.Point(400, 4)
        Me.Rotate90l.Name = "Rotate90l"
        Me.Rotate90l.Size = New System.Drawing.Size(18, 18)
        Me.Rotate90l.TabIndex = 18
        Me.Rotate90l.TabStop = False
        Me.Rotate90l.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Rotate90l.UseVisualStyleBackColor = False
        '
        'Rotate90r
        '
        Me.Rotate90r.BackColor = System.Drawing.Color.Transparent
        Me.Rotate90r.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Rotate90r.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rotate90r.ForeColor = System.Drawing.Color.Transparent
        Me.Rotate90r.Image = CType(resources.GetObject("Rotate90r.Image"), System.Drawing.Image)
        Me.Rotate90r.Location = New System.Drawing.Point(376, 4)
        Me.Rotate90r.Name = "Rotate90r"
        Me.Rotate90r.Size = New System.Drawing.Size(18, 18)
        Me.Rotate90r.TabIndex = 17
        Me.Rotate90r.TabStop = False
        Me.Rotate90r.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Rotate90r.UseVisualStyleBackColor = False
        '
        'Draw
        '
        Me.Draw.BackColor = System.Drawing.Color.Transparent
        Me.Draw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Draw.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Draw.ForeColor = System.Drawing.Color.Transparent
        Me.Draw.Image = CType(resources.GetObject("Draw.Image"), System.Drawing.Image)
        Me.Draw.Location = New System.Drawing.Point(218, 4)
        Me.Draw.Name = "Draw"
        Me.Draw.Size = New System.Drawing.Size(18, 18)
        Me.Draw.TabIndex = 16
        Me.Draw.TabStop = False
        Me.Draw.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Draw.UseVisualStyleBackColor = False
        '
        'Line
        '
        Me.Line.BackColor = System.Drawing.Color.Transparent
        Me.Line.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Line.ForeColor = System.Drawing.Color.Transparent
        Me.Line.Image = CType(resources.GetObject("Line.Image"), System.Drawing.Image)
        Me.Line.Location = New System.Drawing.Point(244, 4)
        Me.Line.Name = "Line"
        Me.Line.Size = New System.Drawing.Size(18, 18)
        Me.Line.TabIndex = 15
        Me.Line.TabStop = False
        Me.Line.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Line.UseVisualStyleBackColor = False
        '
        'Round
        '
        Me.Round.BackColor = System.Drawing.Color.Transparent
        Me.Round.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Round.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Round.ForeColor = System.Drawing.Color.Transparent
        Me.Round.Image = CType(resources.GetObject("Round.Image"), System.Drawing.Image)
        Me.Round.Location = New System.Drawing.Point(540, 4)
        Me.Round.Name = "Round"
        Me.Round.Size = New System.Drawing.Size(18, 18)
        Me.Round.TabIndex = 14
        Me.Round.TabStop = False
        Me.Round.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Round.UseVisualStyleBackColor = False
        '
        'rotate
        '
        Me.rotate.BackColor = System.Drawing.Color.Transparent
        Me.rotate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rotate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rotate.ForeColor = System.Drawing.Color.Transparent
        Me.rotate.Image = CType(resources.GetObject("rotate.Image"), System.Drawing.Image)
        Me.rotate.Location = New System.Drawing.Point(508, 4)
        Me.rotate.Name = "rotate"
        Me.rotate.Size = New System.Drawing.Size(18, 18)
        Me.rotate.TabIndex = 13
        Me.rotate.TabStop = False
        Me.rotate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.rotate.UseVisualStyleBackColor = False
        '
        'back
        '
        Me.back.BackColor = System.Drawing.Color.Transparent
        Me.back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.back.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.back.ForeColor = System.Drawing.Color.Transparent
        Me.back.Image = CType(resources.GetObject("back.Image"), System.Drawing.Image)
        Me.back.Location = New System.Drawing.Point(348, 4)
        Me.back.Name = "back"
        Me.back.Size = New System.Drawing.Size(18, 18)
        Me.back.TabIndex = 12
        Me.back.TabStop = False
        Me.back.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.back.UseVisualStyleBackColor = False
        '
        'front
        '
        Me.front.BackColor = System.Drawing.Color.Transparent
        Me.front.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.front.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.front.ForeColor = System.Drawing.Color.Transparent
        Me.front.Image = CType(resources.GetObject("front.Image"), System.Drawing.Image)
        Me.front.Location = New System.Drawing.Point(324, 4)
        Me.front.Name = "front"
        Me.front.Size = New System.Drawing.Size(18, 18)
        Me.front.TabIndex = 11
        Me.front.TabStop = False
        Me.front.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.front.UseVisualStyleBackColor = False
        '
        'groupOff
        '
        Me.groupOff.BackColor = System.Drawing.Color.Transparent
        Me.groupOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.groupOff.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.groupOff.ForeColor = System.Drawing.Color.Transparent
        Me.groupOff.Image = CType(resources.GetObject("groupOff.Image"), System.Drawing.Image)
        Me.groupOff.Location = New System.Drawing.Point(296, 4)
        Me.groupOff.Name = "groupOff"
        Me.groupOff.Size = New System.Drawing.Size(18, 18)
        Me.groupOff.TabIndex = 10
        Me.groupOff.TabStop = False
        Me.groupOff.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.groupOff.UseVisualStyleBackColor = False
        '
        'groupOn
        '
        Me.groupOn.BackColor = System.Drawing.Color.Transparent
        Me.groupOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.groupOn.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.groupOn.ForeColor = System.Drawing.Color.Transparent
        Me.groupOn.Image = CType(resources.GetObject("groupOn.Image"), System.Drawing.Image)
        Me.groupOn.Location = New System.Drawing.Point(272, 4)
        Me.groupOn.Name = "groupOn"
        Me.groupOn.Size = New System.Drawing.Size(18, 18)
        Me.groupOn.TabIndex = 9
        Me.groupOn.TabStop = False
        Me.groupOn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.groupOn.UseVisualStyleBackColor = False
        '
        'colorLine
        '
        Me.colorLine.BackColor = System.Drawing.Color.Transparent
        Me.colorLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colorLine.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colorLine.ForeColor = System.Drawing.Color.Transparent
        Me.colorLine.Image = CType(resources.GetObject("colorLine.Image"), System.Drawing.Image)
        Me.colorLine.Location = New System.Drawing.Point(192, 4)
        Me.colorLine.Name = "colorLine"
        Me.colorLine.Size = New System.Drawing.Size(18, 18)
        Me.colorLine.TabIndex = 8
        Me.colorLine.TabStop = False
        Me.colorLine.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.colorLine.UseVisualStyleBackColor = False
        '
        'colorBack
        '
        Me.colorBack.BackColor = System.Drawing.Color.Transparent
        Me.colorBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colorBack.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colorBack.ForeColor = System.Drawing.Color.Transparent
        Me.colorBack.Image = CType(resources.GetObject("colorBack.Image"), System.Drawing.Image)
        Me.colorBack.Location = New System.Drawing.Point(168, 4)
        Me.colorBack.Name = "colorBack"
        Me.colorBack.Size = New System.Drawing.Size(18, 18)
        Me.colorBack.TabIndex = 7
        Me.colorBack.TabStop = False
        Me.colorBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.colorBack.UseVisualStyleBackColor = False
        '
        'ToolBar2
        '
        Me.ToolBar2.BackColor = System.Drawing.Color.SlateGray
        Me.ToolBar2.Controls.Add(Me.Label25)
        Me.ToolBar2.Controls.Add(Me.pasteParts)
        Me.ToolBar2.Controls.Add(Me.Label24)
        Me.ToolBar2.Controls.Add(Me.cutParts)
        Me.ToolBar2.Controls.Add(Me.Label23)
        Me.ToolBar2.Controls.Add(Me.copyParts)
        Me.ToolBar2.Controls.Add(Me.Label22)
        Me.ToolBar2.Controls.Add(Me.redo)
        Me.ToolBar2.Controls.Add(Me.Label21)
        Me.ToolBar2.Controls.Add(Me.undo)
        Me.ToolBar2.Controls.Add(Me.Label20)
        Me.ToolBar2.Controls.Add(Me.zoomDown)
        Me.ToolBar2.Controls.Add(Me.Label19)
        Me.ToolBar2.Controls.Add(Me.zoomUp)
        Me.ToolBar2.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolBar2.Location = New System.Drawing.Point(988, 80)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.Size = New System.Drawing.Size(40, 542)
        Me.ToolBar2.TabIndex = 41
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(0, 312)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 16)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "貼付け"
        '
        'pasteParts
        '
        Me.pasteParts.BackColor = System.Drawing.Color.LightGray
        Me.pasteParts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.pasteParts.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pasteParts.Image = CType(resources.GetObject("pasteParts.Image"), System.Drawing.Image)
        Me.pasteParts.Location = New System.Drawing.Point(4, 288)
        Me.pasteParts.Name = "pasteParts"
        Me.pasteParts.Size = New System.Drawing.Size(24, 24)
        Me.pasteParts.TabIndex = 29
        Me.pasteParts.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(0, 264)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "切取り"
        '
        'cutParts
        '
        Me.cutParts.BackColor = System.Drawing.Color.LightGray
        Me.cutParts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cutParts.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cutParts.Image = CType(resources.GetObject("cutParts.Image"), System.Drawing.Image)
        Me.cutParts.Location = New System.Drawing.Point(4, 240)
        Me.cutParts.Name = "cutParts"
        Me.cutParts.Size = New System.Drawing.Size(24, 24)
        Me.cutParts.TabIndex = 27
        Me.cutParts.TabStop = False
        Me.cutParts.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(0, 216)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 16)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "コピー"
        '
        'copyParts
        '
        Me.copyParts.BackColor = System.Drawing.Color.LightGray
        Me.copyParts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.copyParts.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.copyParts.Image = CType(resources.GetObject("copyParts.Image"), System.Drawing.Image)
        Me.copyParts.Location = New System.Drawing.Point(4, 192)
        Me.copyParts.Name = "copyParts"
        Me.copyParts.Size = New System.Drawing.Size(24, 24)
        Me.copyParts.TabIndex = 25
        Me.copyParts.TabStop = False
        Me.copyParts.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(0, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 20)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "進む"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'redo
        '
        Me.redo.BackColor = System.Drawing.Color.LightGray
        Me.redo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.redo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.redo.Image = CType(resources.GetObject("redo.Image"), System.Drawing.Image)
        Me.redo.Location = New System.Drawing.Point(4, 140)
        Me.redo.Name = "redo"
        Me.redo.Size = New System.Drawing.Size(24, 24)
        Me.redo.TabIndex = 23
        Me.redo.TabStop = False
        Me.redo.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(0, 116)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "戻す"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'undo
        '
        Me.undo.BackColor = System.Drawing.Color.LightGray
        Me.undo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.undo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.undo.Image = CType(resources.GetObject("undo.Image"), System.Drawing.Image)
        Me.undo.Location = New System.Drawing.Point(4, 92)
        Me.undo.Name = "undo"
        Me.undo.Size = New System.Drawing.Size(24, 24)
        Me.undo.TabIndex = 21
        Me.undo.TabStop = False
        Me.undo.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(0, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 12)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "縮小"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'zoomDown
        '
        Me.zoomDown.BackColor = System.Drawing.Color.LightGray
        Me.zoomDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zoomDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.zoomDown.Image = CType(resources.GetObject("zoomDown.Image"), System.Drawing.Image)
        Me.zoomDown.Location = New System.Drawing.Point(4, 48)
        Me.zoomDown.Name = "zoomDown"
        Me.zoomDown.Size = New System.Drawing.Size(24, 24)
        Me.zoomDown.TabIndex = 19
        Me.zoomDown.TabStop = False
        Me.zoomDown.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(0, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 12)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "拡大"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'zoomUp
        '
        Me.zoomUp.BackColor = System.Drawing.Color.LightGray
        Me.zoomUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zoomUp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.zoomUp.Image = CType(resources.GetObject("zoomUp.Image"), System.Drawing.Image)
        Me.zoomUp.Location = New System.Drawing.Point(4, 4)
        Me.zoomUp.Name = "zoomUp"
        Me.zoomUp.Size = New System.Drawing.Size(24, 24)
        Me.zoomUp.TabIndex = 9
        Me.zoomUp.TabStop = False
        Me.zoomUp.UseVisualStyleBackColor = False
        '
        'MDIForm1
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(1028, 670)
        Me.Controls.Add(Me.ToolBar2)
        Me.Controls.Add(Me.ToolBar3)
        Me.Controls.Add(Me.toolBarMain)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "MDIForm1"
        Me.Text = "SUPERLinks"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.StatusBarZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolBar1.ResumeLayout(False)
        Me.GrpInsRoom.ResumeLayout(False)
        Me.GrpInsMap.ResumeLayout(False)
        Me.GrpBase.ResumeLayout(False)
        Me.GrpInsZumen.ResumeLayout(False)
        Me.toolBarMain.ResumeLayout(False)
        Me.boxGrid.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolBar3.ResumeLayout(False)
        Me.ToolBar2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
