' Declares the state of MDIForm1, which derives from SuperLinks: drawing cursors and icons, arrays
' of buttons with matching groups of Boolean flags, zoom and offset values, paper settings, a
' download client, and the menus, status bar, dialogs, panels and input controls. Every field
' starts at its type's default, which is Nothing for objects and for arrays declared with empty
' parentheses, and False, 0 or an empty Point for value types. The exception is btn, whose array
' of seven slots exists from construction but whose slots hold Nothing. The controls are declared
' Friend WithEvents, so handlers bound to them with Handles follow whichever instance is assigned
' to each field.
Imports System.Management
Imports Microsoft.Win32

Partial Public Class MDIForm1
    Inherits SuperLinks

    ''' <summary>
    ''' hoseiX and hoseiY are Integers that start at 0 until assigned, so code that adds them before
    ''' they are set adds nothing.
    ''' </summary>
    Private hoseiX As Integer
    Private hoseiY As Integer
    ''' <summary>
    ''' Public, so code outside the class can replace either cursor. Both are Nothing until
    ''' assigned, so assigning one to a control's Cursor property before then gives that control its
    ''' default cursor rather than a custom one.
    ''' </summary>
    Public drawCursor As System.Windows.Forms.Cursor
    Public drawCursor2 As System.Windows.Forms.Cursor
    ''' <summary>
    ''' Icon objects hold native handles and implement IDisposable. A new Icon assigned here leaves
    ''' the previous one to be disposed or collected separately.
    ''' </summary>
    Private ico As Icon
    Private ico2 As Icon

    ''' <summary>
    ''' A plain Form reference that is Nothing until assigned. Members specific to a derived form
    ''' need a cast before they can be reached through it.
    ''' </summary>
    Private FormSub As Form
    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until ReDim or an assignment gives them
    ''' an array. Indexing btnMain, btnBases, btnRooms, btnMaps, lblSum or pbSum before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private btnMain() As Button
    ''' <summary>
    ''' These three flags start False and sit beside btnBases, but nothing in their declarations
    ''' ties a flag to an array index. Any pairing of flag and button is kept by whatever code sets
    ''' them.
    ''' </summary>
    Private bBase0 As Boolean
    Private bBase1 As Boolean
    Private bBase2 As Boolean
    Private btnBases() As Button
    ''' <summary>
    ''' These five room flags start False, like the base flags, and are declared next to btnRooms.
    ''' </summary>
    Private bRoom0 As Boolean
    Private bRoom1 As Boolean
    Private bRoom2 As Boolean
    Private bRoom3 As Boolean
    Private bRoom4 As Boolean
    Private btnRooms() As Button
    Private btnMaps() As Button

    ''' <summary>
    ''' These strings are Nothing, not a string value, until assigned. Calling a member such as
    ''' Length on one before then throws NullReferenceException.
    ''' </summary>
    Private btnNamePush1 As String
    Private btnNamePush2 As String

    ''' <summary>
    ''' An ArrayList stores items as Object, so each element read back needs a cast to its real
    ''' type. It is Nothing until a New ArrayList is assigned.
    ''' </summary>
    Private files As ArrayList
    ''' <summary>
    ''' Dim at class level gives Private access, the same as the Private fields around it. lblSum
    ''' and pbSum are therefore visible only inside MDIForm1.
    ''' </summary>
    Dim lblSum() As Label
    Dim pbSum() As PictureBox

    ''' <summary>
    ''' Int16 covers -32768 through 32767. VB checks integer overflow by default, so assigning an
    ''' Integer such as 40000 here throws OverflowException rather than wrapping.
    ''' </summary>
    Private iSelParts As Int16

    ''' <summary>
    ''' A public Single that starts at 0. Floating-point division by it does not throw: 5 / 0 gives
    ''' Infinity and 0 / 0 gives NaN, and either value then spreads through any scaling that uses
    ''' it.
    ''' </summary>
    Public ZoomEtc As Single
    ''' <summary>
    ''' Point is a structure and OffsetP is a field, so OffsetP.X = 10 changes the stored value in
    ''' place. Copying OffsetP into a local and changing that copy leaves this field as it was.
    ''' </summary>
    Public OffsetP As Point

    ''' <summary>
    ''' Public, so code outside the class can read and replace the paper settings directly.
    ''' </summary>
    Public PaperInfo As strPaperInfo


    ''' <summary>
    ''' Public and False at start. Any code holding a reference to the form can set or clear it.
    ''' </summary>
    Public bCancelSW As Boolean
    ''' <summary>
    ''' Starts at 0. Like lblSum, it is Private because it is declared with Dim.
    ''' </summary>
    Dim kModify As Integer
    ''' <summary>
    ''' Nothing until assigned. With Select Case or an = comparison, VB treats Nothing as equal to a
    ''' zero-length string, while calling a method on it throws.
    ''' </summary>
    Private sOpenMode As String

    ''' <summary>
    ''' VB array bounds give the upper index, so btn(6) has seven slots, 0 through 6. btn(7) throws
    ''' IndexOutOfRangeException, and each slot is Nothing until a Button is stored in it.
    ''' </summary>
    Public btn(6) As Button


    ''' <summary>
    ''' Not declared WithEvents, so its completion and progress events can be handled only after
    ''' AddHandler is called on the instance. WebClient implements IDisposable, and the field is
    ''' Nothing until a client is created.
    ''' </summary>
    Public downloadClient As System.Net.WebClient

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' MainMenu and MenuItem are the classic Windows Forms menu classes. Each MenuItem field below
    ''' raises Click through its WithEvents binding, and its Checked state shows only what code last
    ''' set.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuH As System.Windows.Forms.MenuItem
    Friend WithEvents mnuV As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A classic StatusBar displays its StatusBarPanel objects only when ShowPanels is True.
    ''' Otherwise its single Text property is shown in their place.
    ''' </summary>
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' ShowDialog returns a DialogResult. FileName holds the chosen path only when that result is
    ''' OK, so a cancelled dialog must not be read as a selection.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuD As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' As with SaveFileDialog1, FileName is meaningful only after ShowDialog returns OK. FileNames
    ''' holds several paths only when Multiselect is True.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBukken As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZoom As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWizzard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveImage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDisp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGrid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCampany As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVersion As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZumen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMap As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDraw As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawRect As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawCircle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawPai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsMap As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsPic As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChintai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBaibai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuParts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPartsRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHeya As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPartsOther As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReverse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFront As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPaint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRound As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRotate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorFore As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorBack As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolbarMain As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolbarCanbus As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These four panels sit on StatusBar. Each one shows its own Text, and changing one panel does
    ''' not refresh the others.
    ''' </summary>
    Friend WithEvents StatusBarZoom As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuMargin As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarSize As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPosition As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarScale As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuOnGrid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolbar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewZumen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewMap As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenZumen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenMap As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolbarFormat As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorOff As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents setDbData As System.Windows.Forms.MenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GrpInsRoom As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' toolBarMain, ToolBar1, ToolBar2 and ToolBar3 are Panels rather than ToolBar controls. The
    ''' Buttons inside them are ordinary controls, each with its own Click binding, not
    ''' ToolBarButtons reported through a shared ButtonClick event.
    ''' </summary>
    Friend WithEvents toolBarMain As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents saveImage As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents saveFile As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents openMap As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents openRoom As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents openZumen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents newOpenMap As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents newOpenRoom As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents newOpenZumen As System.Windows.Forms.Button
    Friend WithEvents pnlParts As System.Windows.Forms.Panel
    Friend WithEvents ToolBar1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' CheckedChanged fires when code sets Checked as well as when the user clicks. A handler that
    ''' changes other state runs again whenever code changes the box.
    ''' </summary>
    Friend WithEvents chkImgMode As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SelectedIndex is -1 when no item is selected, so code that reads SelectedItem must allow for
    ''' Nothing.
    ''' </summary>
    Friend WithEvents lstParts As System.Windows.Forms.ListBox
    Friend WithEvents GrpBase As System.Windows.Forms.GroupBox
    Friend WithEvents GrpInsZumen As System.Windows.Forms.GroupBox
    Friend WithEvents GrpInsMap As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' selFont, selFontSize and selLenList are ComboBoxes. SelectedIndex is -1 until an item is
    ''' chosen, and with an editable drop-down style, Text can hold typed input that is not in the
    ''' Items list.
    ''' </summary>
    Friend WithEvents selFont As System.Windows.Forms.ComboBox
    Friend WithEvents selFontSize As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' selForeColor is a Label rather than a Button, so it has no DialogResult and is not reached
    ''' with the Tab key unless code changes that. It still raises Click through WithEvents.
    ''' </summary>
    Friend WithEvents selForeColor As System.Windows.Forms.Label
    Friend WithEvents mnuSitae As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsSitae As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdtSitae As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFix As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A MenuItem does not uncheck its siblings when it is checked, even with RadioCheck set. The
    ''' On and Off pairs here stay in step only when code sets Checked on both items.
    ''' </summary>
    Friend WithEvents mnuFixOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFixOff As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_90 As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_270 As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_180 As System.Windows.Forms.MenuItem
    Friend WithEvents REV_V As System.Windows.Forms.MenuItem
    Friend WithEvents REV_H As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_FREE As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' mnuWallW is the parent of mnuWallW0 through mnuWallW3. Clicking a child raises that child's
    ''' Click event and does not touch the Checked state of the others.
    ''' </summary>
    Friend WithEvents mnuWallW As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsPoll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsWall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHeyaMarge As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW0 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The rotate, reverse, group, order and color Buttons declared below are separate WithEvents
    ''' fields. Each needs its own handler or a Handles clause that lists several of them.
    ''' </summary>
    Friend WithEvents ToolBar3 As System.Windows.Forms.Panel
    Friend WithEvents RotateH As System.Windows.Forms.Button
    Friend WithEvents RotateV As System.Windows.Forms.Button
    Friend WithEvents Rotate180 As System.Windows.Forms.Button
    Friend WithEvents Rotate90l As System.Windows.Forms.Button
    Friend WithEvents Rotate90r As System.Windows.Forms.Button
    Friend WithEvents Draw As System.Windows.Forms.Button
    Friend WithEvents Line As System.Windows.Forms.Button
    Friend WithEvents Round As System.Windows.Forms.Button
    Friend WithEvents rotate As System.Windows.Forms.Button
    Friend WithEvents back As System.Windows.Forms.Button
    Friend WithEvents front As System.Windows.Forms.Button
    Friend WithEvents groupOff As System.Windows.Forms.Button
    Friend WithEvents groupOn As System.Windows.Forms.Button
    Friend WithEvents colorLine As System.Windows.Forms.Button
    Friend WithEvents colorBack As System.Windows.Forms.Button
    Friend WithEvents mnuEnv As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar2 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents span6 As System.Windows.Forms.Button
    Friend WithEvents span5 As System.Windows.Forms.Button
    Friend WithEvents span4 As System.Windows.Forms.Button
    Friend WithEvents span3 As System.Windows.Forms.Button
    Friend WithEvents span2 As System.Windows.Forms.Button
    Friend WithEvents span1 As System.Windows.Forms.Button
    Friend WithEvents selLenList As System.Windows.Forms.ComboBox
    Friend WithEvents boxGrid As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like chkImgMode, chkGrid raises CheckedChanged for changes made by code, so setting it from
    ''' mnuGrid or mnuOnGrid can run the same handler as a user click.
    ''' </summary>
    Friend WithEvents chkGrid As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents printZumen As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Preview As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents InsSitae As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ColorOff As System.Windows.Forms.Button
    Friend WithEvents span10 As System.Windows.Forms.Button
    Friend WithEvents mnuRndRoom As System.Windows.Forms.MenuItem
    Friend WithEvents btnCnt As System.Windows.Forms.Button
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents mnuInsWallS As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsWallW As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCutWall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreParts As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawZigzag As System.Windows.Forms.MenuItem
    Friend WithEvents insDbArea As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsv As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvOut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvIn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvOutChintai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvOutBaibai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvInChintai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCsvInBaibai As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMapW As System.Windows.Forms.MenuItem
    Friend WithEvents munScale As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMapRotary As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallfree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallfreeX As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDivHeyaName As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These two Buttons are WithEvents fields like the others. Assigning a new Button to either
    ''' field moves its Handles-bound Click handlers to the new instance.
    ''' </summary>
    Friend WithEvents mentDbChintai As System.Windows.Forms.Button
    Friend WithEvents mentDbBaibai As System.Windows.Forms.Button
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDspName As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDspScale As System.Windows.Forms.MenuItem
    Friend WithEvents mnuM2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnDraw As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnDrawOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSite As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLicense As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDrawHoi As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSupport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPosWall As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The last On and Off pair under mnuSetPosWall follows the same rule as mnuFixOn and
    ''' mnuFixOff: their Checked states match only when code sets both.
    ''' </summary>
    Friend WithEvents mnuSetPosWallOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPosWallOff As System.Windows.Forms.MenuItem

End Class
