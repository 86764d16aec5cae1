' Manages MDI child forms held in the shared fChild slot array. It tracks the parent's usable area
' in iWidth and iHeight, and both openChild and winInline size children from those values, so they
' should be set before either is called. openChild fills the first empty slot and makes it current
' in curCbus; closeChild frees a slot. winInline raises sWinSW for the duration of a tile or
' cascade. Per-slot bHover flags, set through setHoverSW, decide whether scrollChild moves a
' child.
Option Explicit On 

Imports classAct.clsAct
Imports classGDI.clsGDI
Imports classMentForm.mdiMasterForm
Imports classMentForm.MainCanbus
Imports SaveImageToFile.frmSaveImageFile

Public Class comMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Usable width and height of the parent area. Both are 0 until the put methods are called.
    ''' </summary>
    Private iWidth As Integer, iHeight As Integer

    Public Sub New()
        MyBase.New()
    End Sub

    '親フォーム表示領域の幅取得
    Public Function getParentWidth() As Integer
        Return iWidth
    End Function

    '親フォーム表示領域の高さ取得
    Public Function getParentHeight() As Integer
        Return iHeight
    End Function

    '親フォーム表示領域の幅設定
    Public Sub putParentWidth(ByVal pWidth As Integer)
        iWidth = pWidth
    End Sub

    '親フォーム表示領域の高さ設定
    Public Sub putParentHeight(ByVal pHeight As Integer)
        iHeight = pHeight
    End Sub

    ''' <summary>
    ''' 並べて表示(縦)
    ''' </summary>
    Public Sub winInlineV()
        winInline("V")
    End Sub

    ''' <summary>
    ''' 並べて表示(斜め)
    ''' </summary>
    Public Sub winInlineD()
        winInline("D")
    End Sub

    ''' <summary>
    ''' 並べて表示(横)
    ''' </summary>
    Public Sub winInlineH()
        winInline("H")
    End Sub

    ''' <summary>
    ''' 子フォームをモード化された形態で並べて表示
    ''' </summary>
    ''' <param name="pMode">
    ''' V縦　H横　D斜め
    ''' </param>
    ''' <remarks></remarks>
    Public Sub winInline(ByVal pMode As String)
        ' sWinSW stays True only while this method repositions children. It goes back to False at
        ' the end.
        sWinSW = True

        Dim vHeight As Integer, vWidth As Integer, i As Integer, iCount As Integer = 0

        ' Every loop here stops at UBound(fChild) - 1, so the last array slot is never tiled or
        ' counted. The first pass restores each occupied child to Normal, because a minimized or
        ' maximized form ignores Top, Left and size changes.
        For i = 0 To UBound(fChild) - 1
            If Not IsNothing(fChild(i)) Then
                If fChild(i).WindowState <> FormWindowState.Normal Then
                    fChild(i).WindowState = FormWindowState.Normal
                End If
                iCount = iCount + 1
            End If
        Next
        If iCount > 0 Then
            Select Case pMode
                Case "H"
                    ' Integer assignment rounds the quotient. For example, iHeight 1000 with 3
                    ' children gives 333, so the tops are 0, 333 and 666.
                    vHeight = iHeight / iCount
                    vWidth = iWidth
                Case "V"
                    vHeight = iHeight
                    vWidth = iWidth / iCount
                Case "D"
                    ' Diagonal mode uses a fixed 800x500 size for every child. Any mode other than
                    ' H, V or D leaves both sizes at 0, and the second pass then moves nothing.
                    vHeight = 500
                    vWidth = 800
            End Select
            ' iCount is reused as the position among occupied slots rather than the slot index, so
            ' empty slots leave no gaps in the layout.
            iCount = 0
            For i = 0 To UBound(fChild) - 1
                If Not IsNothing(fChild(i)) Then
                    Select Case pMode
                        Case "H"
                            fChild(i).Top = vHeight * iCount
                            fChild(i).Height = vHeight
                            fChild(i).Left = 0
                            fChild(i).Width = vWidth
                        Case "V"
                            fChild(i).Top = 0
                            fChild(i).Height = vHeight
                            fChild(i).Left = vWidth * iCount
                            fChild(i).Width = vWidth
                        Case "D"
                            fChild(i).Top = 20 * iCount
                            fChild(i).Left = 20 * iCount
                            fChild(i).Height = vHeight
                            fChild(i).Width = vWidth
                    End Select
                    iCount = iCount + 1
                End If
            Next
        End If
        sWinSW = False
    End Sub

    ''' <summary>
    ''' 子フォームを開く
    ''' </summary>
    ''' <param name="pParentObj"></param>
    ''' <param name="pChildObj"></param>
    ''' <returns>正常終了</returns>
    ''' <remarks></remarks>
    Public Function openChild(ByVal pParentObj As Form, ByVal pChildObj As Object) As Boolean
        Dim bFlg As Boolean = False
        Dim i As Integer
        ' Finds the first empty slot. If none is found, bFlg stays False and nothing is shown.
        For i = 0 To UBound(fChild) - 1
            If IsNothing(fChild(i)) Then
                bFlg = True
                Exit For
            End If
        Next

        Try
            If bFlg Then
                fChild(i) = pChildObj
                fChild(i).MdiParent = pParentObj
                fChild(i).Show()
                ' The new child becomes current and cascades 20 pixels per slot index. For slot 2,
                ' Top and Left are 40 and the width is iWidth - 40, so the right and bottom edges
                ' line up with the stored parent size.
                curCbus = i
                fChild(curCbus).Top = curCbus * 20
                fChild(curCbus).Left = curCbus * 20
                fChild(curCbus).Width = iWidth - fChild(curCbus).Left
                fChild(curCbus).Height = iHeight - fChild(curCbus).Top
                ' Gives the child its own slot index, which it can later pass to closeChild,
                ' scrollChild or setHoverSW.
                fChild(curCbus).Cbus = i
            End If
        Catch ex As Exception
            ' Any exception while placing or showing the child makes the call report False.
            bFlg = False
            '@勤　ERR
        Finally
        End Try
        Return bFlg
    End Function

    ''' <summary>
    ''' 子フォームを閉じる
    ''' </summary>
    ''' <param name="pChildId">
    ''' ID
    ''' </param>
    ''' <returns>
    ''' 残フォーム数
    ''' </returns>
    ''' <remarks></remarks>
    Public Function closeChild(ByVal pChildId As Integer) As Integer
        Dim subResultForms As Integer = 0
        ' Only frees the slot and does not close the form itself. The count that follows uses the
        ' same range as getChildCount.
        fChild(pChildId) = Nothing
        Dim i As Integer
        For i = 0 To UBound(fChild) - 1
            If Not IsNothing(fChild(i)) Then
                subResultForms = subResultForms + 1
            End If
        Next
        Return subResultForms
    End Function

    ''' <summary>
    ''' カーソルセット（全子供)
    ''' </summary>
    ''' <param name="pCsr"></param>
    ''' <remarks>コマンド毎に変更できるように</remarks>
    Public Sub setCursorAll(ByVal pCsr As Cursor)
        Dim i As Integer
        For i = 0 To UBound(fChild) - 1
            If Not IsNothing(fChild(i)) Then
                fChild(i).Cursor = pCsr
            End If
        Next
    End Sub

    ''' <summary>
    ''' ホイールがスクロールしてだける処理
    ''' </summary>
    ''' <param name="pChildId"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub scrollChild(ByVal pChildId As Integer, ByVal e As MouseEventArgs)
        ' Acts only while the hover flag set by setHoverSW is on for this slot.
        If bHover(pChildId) = True Then
            Dim PitchScroll As Integer = 10 '上スクロールは＋　下方向は−
            ' Delta 0 is treated like a downward scroll, so the form moves 10 pixels.
            If e.Delta > 0 Then PitchScroll = PitchScroll * -1
            fChild(pChildId).Top = fChild(pChildId).Top + PitchScroll
        End If
    End Sub

    ''' <summary>
    ''' 現在のcurCbus取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getChildId() As Integer
        Return curCbus
    End Function

    ''' <summary>
    ''' 現在のcurCbus設定
    ''' </summary>
    ''' <param name="pId">
    ''' ID
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function setChildId(ByVal pId As Integer) As Integer
        curCbus = pId
    End Function

    ''' <summary>
    ''' 子フォーム数返り値
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getChildCount() As Int16
        ' Counts occupied slots in an Int16, over the same range as the other loops.
        getChildCount = 0
        Dim i As Int16
        For i = 0 To UBound(fChild) - 1
            If Not IsNothing(fChild(i)) Then
                getChildCount = getChildCount + 1
            End If
        Next
    End Function

    ''' <summary>
    ''' 現在以外の子フォームの最大化を解除
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub setChildMaxsizeOff()
        Dim i As Integer
        For i = 0 To UBound(fChild) - 1
            ' The current child keeps its window state. Every other occupied slot is cast to
            ' MainCanbus, so a child of any other type would raise InvalidCastException.
            If curCbus <> i Then
                If Not (IsNothing(fChild(i))) Then
                    If CType(fChild(i), MainCanbus).WindowState <> FormWindowState.Normal Then
                        CType(fChild(i), MainCanbus).WindowState = FormWindowState.Normal
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' 子フォームの取得
    ''' </summary>
    ''' <param name="pChildId">ID</param>
    ''' <returns>フォームオブジェクト</returns>
    ''' <remarks>主にドラッグドロップ用</remarks>
    Public Function getChildObject(ByVal pChildId As Integer) As Object
        ' Returns Nothing for an empty slot. An index outside the array throws.
        Return fChild(pChildId)
    End Function

    ''' <summary>
    ''' フローライブラリー用
    ''' </summary>
    ''' <param name="pChildId">ID</param>
    ''' <param name="pSW">スイッチ ON/OFF</param>
    ''' <remarks></remarks>
    Public Sub setHoverSW(ByVal pChildId As Integer, ByVal pSW As Boolean)
        bHover(pChildId) = pSW
    End Sub
End Class
