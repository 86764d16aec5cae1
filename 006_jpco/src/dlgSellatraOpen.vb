' A dialog for choosing a template. It fills four preview labels from the rental template folder
' through dlgOpen.showTemplates, lets the user highlight one preview, and hands the chosen file to
' the owner's openCanbus. Load links the label arrays, sizes the preview paper to a label, picks a
' starting kind index from the owner's count and shows category 1. Kind and scrollbar changes
' redraw the current category, and bLoadSW stops those redraws from nesting. The owner's bCancelSW
' stays True unless openTemplate clears it.
Option Strict Off
Option Explicit On
Partial Public Class dlgSellatraOpen
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The label and file-name arrays are sized with this, so they have indices 0 to 4, but Load
	''' fills only 0 to 3.
	''' </summary>
	Const MAX_DISP As Integer = 4
	Dim iMX As Integer
	Dim iMY As Integer
	Dim iIdx As Integer
	Dim ico As System.Drawing.Icon
    Private dragCursol As System.Windows.Forms.Cursor

    Private _Owner As MDIForm1

    Private _Cbus_Type As Short

    Dim TabList() As System.Windows.Forms.Label

    Dim FolderList() As String

    Dim lblSum() As System.Windows.Forms.Label
    Dim lblSumName() As System.Windows.Forms.Label
    Dim sSumFileName() As String

    ''' <summary>
    ''' Holds a 1-based preview number set by selectFile; 0 means no preview holding a file is
    ''' highlighted.
    ''' </summary>
    Dim sSelNo As Short '選択No

    Dim files() As System.Collections.ArrayList
    Dim iScrollPos As Integer
    Dim iSelCatego As Integer
    Dim iSel As Integer
    Dim iSubCnt As Integer
    Dim bLoadSW As Boolean
    Dim bIniSW As Boolean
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

        ' Indices 0 to 3; slot 0 stays empty so Tab1 to Tab3 sit at the same numbers as pTab.
        ReDim TabList(3)
        ' Holds one folder per category, at index 0 to 2.
        ReDim FolderList(2)
        ' One spare slot, as selectFile walks 0 to UBound - 1.
        ReDim lblSum(MAX_DISP)
        ReDim lblSumName(MAX_DISP)
        ReDim sSumFileName(MAX_DISP)
        ' Starts with a single empty list, which is passed to showTemplates with the other arrays.
        ReDim files(0)
        files(0) = New System.Collections.ArrayList
    End Sub

    ''' <summary>
    ''' Shows category pTab (1 to 3) with dlgOpen.showTemplates, the listing both template
    ''' dialogs share. bLoadSW is held while the controls are reset, so their handlers do not call
    ''' this again, and is cleared at the end.
    ''' </summary>
    Public Sub selectTab(ByVal pTab As Integer)
        bLoadSW = True
        Try
            dlgOpen.showTemplates(Me, _Owner, _Cbus_Type, pTab, TabList, Line1.BackColor, FolderList, KindList, HScrollBar1, _
                                  lblSum, lblSumName, sSumFileName, files, bIniSW, iSelCatego, iSel, iSubCnt)
            ' Highlights the first preview if it holds a file, so sSelNo is 0 when the page is
            ' empty.
            selectFile(1)
        Finally
            bLoadSW = False
        End Try
    End Sub

    Private Sub dlgSellatraOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = baseScreenColor
        ' All three categories read the same folder, and Load hides Tab2 and Tab3.
        FolderList(0) = TenplatePath & "\賃貸"
        FolderList(1) = TenplatePath & "\賃貸"
        FolderList(2) = TenplatePath & "\賃貸"
        grpTemplate.Visible = True
        selOn.Checked = True
        Tab2.Visible = False
        Tab3.Visible = False
        dragCursol = _Owner.drawCursor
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
        ' Starts from the global paper settings, then sets the maximum size to a preview label's
        ' size with 10 margins, no grid and no pictures.
        PaperInfo = [global].PaperInfo
        PaperInfo.iMaxWidth = lblSum1.Width
        PaperInfo.iMaxHeight = lblSum1.Height
        PaperInfo.iMarginLeft = 10
        PaperInfo.iMarginTop = 10
        PaperInfo.iMarginRight = 10
        PaperInfo.iMarginBottom = 10
        PaperInfo.bGridSW = False
        PaperInfo.bPicSW = False
        ' Set before HScrollBar1.Value changes, so ValueChanged returns early instead of
        ' redrawing.
        bLoadSW = True
        ' Maps the owner's count to a kind index: 1 gives 0, 2 gives 1, 3 or 4 give 2, 5 or 6 give
        ' 3, and any other value, such as 0 or 7, gives 4.
        Select Case _Owner.getSellatraModeBukkenCount()
            Case 1
                iSel = 0
            Case 2
                iSel = 1
            Case 3, 4
                iSel = 2
            Case 5, 6
                iSel = 3
            Case Else
                iSel = 4
        End Select
        HScrollBar1.Value = 0
        selectTab(1)
        ' Only openTemplate sets this to False, so closing any other way leaves it True.
        _Owner.bCancelSW = True
    End Sub

    Private Sub dlgSellatraOpen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The drag cursor lasts only while the button is down; mouse up on a preview, or on the form,
    ''' and leaving the form restore the default.
    ''' </summary>
    Private Sub ListBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSum1.MouseDown, lblSum2.MouseDown, lblSum3.MouseDown, lblSum4.MouseDown
        Me.Cursor = dragCursol
    End Sub

    Private Sub ListBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSum1.MouseUp, lblSum2.MouseUp, lblSum3.MouseUp, lblSum4.MouseUp
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub dlgSellatraOpen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks indices 0 to 3 and highlights only index pId - 1, and only if that slot has a file
    ''' name. For example, pId 3 with an empty sSumFileName(2) clears every highlight and leaves
    ''' sSelNo at 0.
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
        ' When unchecked, a blank canvas of the same type is opened, with empty file and mode
        ' strings.
        If selOn.Checked Then
            openTemplate(sSelNo)
        Else
            Close()
            _Owner.openCanbus("", _Cbus_Type, "")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        _Owner.bCancelSW = True
        Close()
    End Sub

    Private Sub KindList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KindList.SelectedIndexChanged
        If bLoadSW Then
            Return
        End If
        ' Keeps the new kind index and returns to the first scroll page. Setting bLoadSW here
        ' keeps the scrollbar's ValueChanged from redrawing a second time; selectTab clears the
        ' flag in its Finally block.
        iSel = KindList.SelectedIndex
        bLoadSW = True
        HScrollBar1.Value = 0
        selectTab(iSelCatego)
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        If bLoadSW Then
            Return
        End If
        ' showTemplates is handed HScrollBar1, so the new position decides which templates fill
        ' the four previews.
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

    ''' <summary>
    ''' Selects, then opens at once; if the preview holds no file, sSelNo is 0 and openTemplate
    ''' returns.
    ''' </summary>
    Private Sub lblSum1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSum1.DoubleClick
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

    ''' <summary>
    ''' pSelNo is 1-based, so preview 2 opens sSumFileName(1). A value of 0 or less returns at once
    ''' and leaves the dialog open. Otherwise the dialog closes first and the owner opens the file
    ''' in mode "TNP".
    ''' </summary>
    Private Sub openTemplate(ByVal pSelNo As Short)
        If pSelNo <= 0 Then
            Return
        End If
        Close()
        _Owner.bCancelSW = False
        _Owner.openCanbus(sSumFileName(pSelNo - 1), _Cbus_Type, "TNP")
    End Sub

End Class
