Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Template chooser for a new flyer (新規作成 → 流通図面), the twin of dlgSellatraOpen outside the
''' Sellatra mode. MDIForm1.openNewCanbus shows it modally; the owner's bCancelSW tells it
''' afterwards whether a canvas was opened.
''' 「ひな型を使って作成」 lists the templates under TenplatePath (&lt;install&gt;\Template): one tab per
''' category folder (賃貸, 売買, その他), one KindList entry per sub-folder of the category (or the
''' category folder itself when it has none), and MAX_DISP thumbnails per page, drawn from the
''' template files by the program's own loader and painter. Opening one calls
''' _Owner.openCanbus(file, type, "TNP"), so the new flyer starts from the template without its
''' file name. 「白紙から作成」 opens a blank canvas with openCanbus("", type, "").
''' </summary>
Partial Public Class dlgOpen
    Inherits System.Windows.Forms.Form
    Const MAX_DISP As Integer = 4

    ''' <summary>
    ''' Sub-folders of TenplatePath, one for each tab (Tab1 to Tab3, in that order).
    ''' </summary>
    Friend Shared ReadOnly TEMPLATE_FOLDERS() As String = {"賃貸", "売買", "その他"}

    Private _Owner As MDIForm1

    Private _Cbus_Type As Short

    Dim TabList() As System.Windows.Forms.Label

    Dim FolderList() As String

    Dim lblSum() As System.Windows.Forms.Label
    Dim lblSumName() As System.Windows.Forms.Label
    Dim sSumFileName() As String

    Dim sSelNo As Short '選択No

    Dim files() As System.Collections.ArrayList
    Dim iSelCatego As Integer
    Dim iSel As Integer
    Dim iSubCnt As Integer
    Dim bLoadSW As Boolean
    Dim bIniSW As Boolean

    ''' <summary>
    ''' Thumbnail frame for the painter: iMaxWidth and iMaxHeight are the size of a preview label,
    ''' the margins are in template units. ZoomEtc and OffsetP are set for each template drawn.
    ''' </summary>
    Public PaperInfo As strPaperInfo
    Public ZoomEtc As Single   'Windowあたり
    Public OffsetP As System.Drawing.Point
    ''' <summary>
    ''' Canvas type the templates are read for; the loader and painter ask their target for it.
    ''' </summary>
    Public G_CurCbus As Short

    Public Sub New(ByVal pOwner As MDIForm1, ByVal pType As Short)
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        _Owner = pOwner
        _Cbus_Type = pType
        G_CurCbus = pType

        ' Tab slots start at 1, matching the value passed to selectTab; slot 0 is left empty.
        ReDim TabList(3)
        ReDim FolderList(2)
        ' One spare slot, as selectFile walks 0 to UBound - 1.
        ReDim lblSum(MAX_DISP)
        ReDim lblSumName(MAX_DISP)
        ReDim sSumFileName(MAX_DISP)
        ReDim files(0)
        files(0) = New System.Collections.ArrayList
    End Sub

    Private Sub dlgOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        Dim i As Integer
        For i = 0 To 2
            FolderList(i) = TenplatePath & "\" & TEMPLATE_FOLDERS(i)
        Next
        TabList(1) = Tab1
        TabList(2) = Tab2
        TabList(3) = Tab3
        lblSum(0) = lblSum1
        lblSum(1) = lblSum2
        lblSum(2) = lblSum3
        lblSum(3) = lblSum4
        lblSumName(0) = lblSumName1
        lblSumName(1) = lblSumName2
        lblSumName(2) = lblSumName3
        lblSumName(3) = lblSumName4
        PaperInfo = [global].PaperInfo
        ' Thumbnails are sized to fit the preview label, 272×200 in the designer, with a 10-unit
        ' margin on each side.
        PaperInfo.iMaxWidth = lblSum1.Width
        PaperInfo.iMaxHeight = lblSum1.Height
        PaperInfo.iMarginLeft = 10
        PaperInfo.iMarginTop = 10
        PaperInfo.iMarginRight = 10
        PaperInfo.iMarginBottom = 10
        PaperInfo.bGridSW = False
        PaperInfo.bPicSW = False

        bLoadSW = True
        iSel = 0
        HScrollBar1.Value = 0
        selectTab(1)
        ' The owner starts out marked as cancelled; only a canvas being opened clears this flag.
        _Owner.bCancelSW = True
    End Sub

    ''' <summary>
    ''' Shows category pTab (1 to 3) with showTemplates. bLoadSW is held while the controls are
    ''' reset, so their handlers do not call this again, and is cleared at the end.
    ''' </summary>
    Public Sub selectTab(ByVal pTab As Integer)
        bLoadSW = True
        Try
            showTemplates(Me, _Owner, _Cbus_Type, pTab, TabList, Line1.BackColor, FolderList, KindList, HScrollBar1, _
                          lblSum, lblSumName, sSumFileName, files, bIniSW, iSelCatego, iSel, iSubCnt)
            selectFile(1)
        Finally
            bLoadSW = False
        End Try
    End Sub

    ''' <summary>
    ''' The template listing of this dialog and of dlgSellatraOpen, each passing its own controls
    ''' and state. Shows category pTab (1 to 3) of pDlg: the tab in pTabList marked in pTabColor,
    ''' the category's kinds in pKindList, and the page of thumbnails at pScroll's position for kind
    ''' pSel. The kinds and their files (pFiles, pSubCnt) are read again only when the category
    ''' changes (pIniSW, pSelCatego). The caller holds its bLoadSW meanwhile.
    ''' </summary>
    Friend Shared Sub showTemplates(ByVal pDlg As System.Windows.Forms.Form, ByVal pOwner As MDIForm1, ByVal pType As Short, ByVal pTab As Integer, _
                                    ByVal pTabList() As System.Windows.Forms.Label, ByVal pTabColor As System.Drawing.Color, ByVal pFolderList() As String, _
                                    ByVal pKindList As System.Windows.Forms.ComboBox, ByVal pScroll As System.Windows.Forms.HScrollBar, _
                                    ByVal pSum() As System.Windows.Forms.Label, ByVal pSumName() As System.Windows.Forms.Label, ByVal pSumFileName() As String, _
                                    ByRef pFiles() As System.Collections.ArrayList, ByRef pIniSW As Boolean, ByRef pSelCatego As Integer, _
                                    ByRef pSel As Integer, ByRef pSubCnt As Integer)
        Dim i As Integer
        Try
            If pTab < 1 Or pTab > UBound(pTabList) Then pTab = 1

            For i = 1 To UBound(pTabList)
                If Not pTabList(i) Is Nothing Then
                    If i = pTab Then
                        pTabList(i).BackColor = pTabColor
                        pTabList(i).Font = New System.Drawing.Font(pTabList(i).Font, System.Drawing.FontStyle.Bold)
                    Else
                        pTabList(i).BackColor = System.Drawing.Color.DarkGray
                        pTabList(i).Font = New System.Drawing.Font(pTabList(i).Font, System.Drawing.FontStyle.Regular)
                    End If
                End If
            Next

            If Not pIniSW Or pTab <> pSelCatego Then
                Dim sKind() As String = Nothing
                pFiles = getTemplateKinds(pOwner, pFolderList(pTab - 1), pType, sKind)
                pSubCnt = sKind.Length
                pKindList.Items.Clear()
                pKindList.Items.AddRange(sKind)
                pIniSW = True
            End If
            pSelCatego = pTab

            ' A kind index past the last kind (for example from dlgSellatraOpen's property count)
            ' shows the last.
            If pSel >= pSubCnt Then pSel = pSubCnt - 1
            If pSel < 0 Then pSel = 0
            If pSubCnt > 0 Then
                pKindList.SelectedIndex = pSel
            End If

            ' One arrow click moves one page; the largest value reachable is the first index of
            ' the last page. For example 6 files give Maximum 7 and pages at 0 and 4.
            Dim iCnt As Integer = 0
            If pSel < pSubCnt Then iCnt = pFiles(pSel).Count
            Dim iPage As Integer = Math.Max(1, (iCnt + MAX_DISP - 1) \ MAX_DISP)
            pScroll.Minimum = 0
            pScroll.LargeChange = MAX_DISP
            pScroll.SmallChange = MAX_DISP
            pScroll.Maximum = (iPage - 1) * MAX_DISP + MAX_DISP - 1
            If pScroll.Value > (iPage - 1) * MAX_DISP Then pScroll.Value = (iPage - 1) * MAX_DISP
            Dim iScrollPos As Integer = (pScroll.Value \ MAX_DISP) * MAX_DISP

            pDlg.Cursor = System.Windows.Forms.Cursors.WaitCursor
            For i = 0 To MAX_DISP - 1
                Dim oldImg As System.Drawing.Image = pSum(i).Image
                pSum(i).Image = Nothing
                If Not oldImg Is Nothing Then oldImg.Dispose()
                If iScrollPos + i < iCnt Then
                    pSumFileName(i) = CStr(pFiles(pSel)(iScrollPos + i))
                    pSumName(i).Text = Path.GetFileNameWithoutExtension(pSumFileName(i))
                    pSum(i).Image = drawTemplate(pOwner, pDlg, pSumFileName(i), pSum(i).Size)
                Else
                    pSumFileName(i) = ""
                    pSumName(i).Text = ""
                End If
            Next
        Finally
            pDlg.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reads the kinds of one category folder: its sub-folders in name order, or the folder itself
    ''' when it has none. pKindName gets their names; the result holds, for each kind, the files in
    ''' it that chkCanbusType takes for canvas type pType (.tpl and .zmn for a flyer), in name
    ''' order. A missing folder gives no kinds.
    ''' </summary>
    Friend Shared Function getTemplateKinds(ByVal pOwner As MDIForm1, ByVal pFolder As String, ByVal pType As Short, ByRef pKindName() As String) As System.Collections.ArrayList()
        Dim aryFolder As New System.Collections.ArrayList
        Dim rtn() As System.Collections.ArrayList
        Dim i As Integer

        pFolder = CStr(NVL(pFolder, ""))
        If pFolder <> "" AndAlso Directory.Exists(pFolder) Then
            Dim sub1() As String = Directory.GetDirectories(pFolder)
            Array.Sort(sub1, StringComparer.Ordinal)
            aryFolder.AddRange(sub1)
            If aryFolder.Count = 0 Then
                aryFolder.Add(pFolder)
            End If
        End If

        ReDim pKindName(aryFolder.Count - 1)
        ReDim rtn(Math.Max(aryFolder.Count - 1, 0))
        rtn(0) = New System.Collections.ArrayList
        For i = 0 To aryFolder.Count - 1
            pKindName(i) = Path.GetFileName(CStr(aryFolder(i)).TrimEnd("\"c, "/"c))
            rtn(i) = New System.Collections.ArrayList
            Dim sFiles() As String = Directory.GetFiles(CStr(aryFolder(i)))
            Array.Sort(sFiles, StringComparer.Ordinal)
            For Each sFile As String In sFiles
                If pOwner.chkCanbusType(sFile) = pType Then
                    rtn(i).Add(sFile)
                End If
            Next
        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Draws a thumbnail of template pFileName, pSize large. The file is read with the owner's
    ''' loader (getPartsDef into CurDef) and painted with its drawCanbus_core off screen: pObj
    ''' carries the frame (PaperInfo margins, in template units) and gets the ZoomEtc and OffsetP
    ''' that fit the template's paper into pSize, centred. CurDef and CurCtr are put back afterwards.
    ''' A file that cannot be read or drawn gives a blank, or partly drawn, picture.
    ''' </summary>
    Friend Shared Function drawTemplate(ByVal pOwner As MDIForm1, ByVal pObj As Object, ByVal pFileName As String, ByVal pSize As System.Drawing.Size) As System.Drawing.Bitmap
        Dim bmp As New System.Drawing.Bitmap(Math.Max(pSize.Width, 1), Math.Max(pSize.Height, 1))
        Dim img As System.Drawing.Image = bmp
        Dim keepDef(,) As Object = CurDef.Def
        Dim keepCtr As Integer = CurCtr
        Dim GDI As jp.co.act.graphics.classGDI = Nothing
        Try
            GDI = New jp.co.act.graphics.classGDI(img)
            GDI.setBrush(System.Drawing.Color.White)
            If Not pOwner.getPartsDef(pObj, pFileName) Then
                Return bmp
            End If

            ' The template's own paper (its SZ row); iType 1 lets the size be read from it.
            Dim wInfo As strPaperInfo = pObj.PaperInfo
            wInfo.iType = 1
            wInfo = pOwner.getDefPaperInfo(CurDef.Def, wInfo)
            If wInfo.iMaxWidth <= 0 Or wInfo.iMaxHeight <= 0 Then
                Return bmp
            End If

            Dim fW As Single = wInfo.iMaxWidth + pObj.PaperInfo.iMarginLeft + pObj.PaperInfo.iMarginRight
            Dim fH As Single = wInfo.iMaxHeight + pObj.PaperInfo.iMarginTop + pObj.PaperInfo.iMarginBottom
            Dim fZoom As Single = Math.Min(pSize.Width / fW, pSize.Height / fH)
            pObj.ZoomEtc = fZoom
            pObj.OffsetP = New System.Drawing.Point(CInt((pSize.Width / fZoom - fW) / 2), CInt((pSize.Height / fZoom - fH) / 2))

            ' drawCanbus_core releases the GDI when it is done.
            Dim wGDI As jp.co.act.graphics.classGDI = GDI
            GDI = Nothing
            pOwner.drawCanbus_core(pObj, Nothing, CurDef.Def, wGDI, False)
        Catch ex As Exception
            Trace.WriteLine("drawTemplate " & pFileName & ": " & ex.Message)
        Finally
            If Not GDI Is Nothing Then
                GDI.freeGDI()
            End If
            sDrawProc = False
            CurDef.Def = keepDef
            CurCtr = keepCtr
        End Try
        Return bmp
    End Function

    ''' <summary>
    ''' pId is the 1-based slot. sSelNo stays 0 when that slot has no file, so an empty thumbnail
    ''' cannot be selected.
    ''' </summary>
    Private Sub selectFile(ByVal pId As Short)
        sSelNo = 0
        For i As Integer = 0 To UBound(lblSum, 1) - 1
            If i = pId - 1 And Not sSumFileName(i) = "" Then
                lblSum(i).BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
                lblSumName(i).BackColor = System.Drawing.Color.Yellow
                sSelNo = pId
            Else
                lblSum(i).BorderStyle = System.Windows.Forms.BorderStyle.None
                lblSumName(i).BackColor = System.Drawing.Color.LightSteelBlue
            End If
        Next
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If selOn.Checked Then
            openTemplate(sSelNo)
        Else
            Close()
            _Owner.bCancelSW = False
            ' A blank sheet opens with no file name and no template tag.
            _Owner.openCanbus("", _Cbus_Type, "")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        _Owner.bCancelSW = True
        Close()
    End Sub

    Private Sub Tab1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab1.Click
        changeTab(1)
    End Sub

    Private Sub Tab2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab2.Click
        changeTab(2)
    End Sub

    Private Sub Tab3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab3.Click
        changeTab(3)
    End Sub

    ''' <summary>
    ''' Another category starts at its first kind and first page.
    ''' </summary>
    Private Sub changeTab(ByVal pTab As Integer)
        If pTab = iSelCatego Then
            Return
        End If
        iSel = 0
        bLoadSW = True
        HScrollBar1.Value = 0
        selectTab(pTab)
    End Sub

    Private Sub KindList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KindList.SelectedIndexChanged
        If bLoadSW Then
            Return
        End If
        ' Choosing another kind returns to the first page of thumbnails. bLoadSW keeps that
        ' scrollbar reset from redrawing on its own.
        iSel = KindList.SelectedIndex
        bLoadSW = True
        HScrollBar1.Value = 0
        selectTab(iSelCatego)
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        If bLoadSW Then
            Return
        End If
        selectTab(iSelCatego)
    End Sub

    Private Sub lblSum1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum1.Click
        selectFile(1)
    End Sub

    Private Sub lblSum2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum2.Click
        selectFile(2)
    End Sub

    Private Sub lblSum3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum3.Click
        selectFile(3)
    End Sub

    Private Sub lblSum4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum4.Click
        selectFile(4)
    End Sub

    Private Sub lblSum1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum1.DoubleClick
        ' selectFile runs first so sSelNo holds the clicked slot; an empty slot leaves it 0 and
        ' nothing opens.
        selectFile(1)
        openTemplate(sSelNo)
    End Sub

    Private Sub lblSum2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum2.DoubleClick
        selectFile(2)
        openTemplate(sSelNo)
    End Sub

    Private Sub lblSum3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum3.DoubleClick
        selectFile(3)
        openTemplate(sSelNo)
    End Sub

    Private Sub lblSum4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum4.DoubleClick
        selectFile(4)
        openTemplate(sSelNo)
    End Sub

    Private Sub openTemplate(ByVal pSelNo As Short)
        ' With nothing selected the dialog stays open.
        If pSelNo <= 0 Then
            Return
        End If
        Close()
        _Owner.bCancelSW = False
        ' Turns the 1-based selection into the 0-based file index.
        _Owner.openCanbus(sSumFileName(pSelNo - 1), _Cbus_Type, "TNP")
    End Sub

End Class
