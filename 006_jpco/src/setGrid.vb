' A dialog for choosing a grid distance and a split count from seven buttons. The caller seeds
' values with setDist and setSpan before showing it. Load pushes them into selLen and the buttons,
' and OK reads them back for getDist and getSpan.
Option Strict Off
Option Explicit On 
Imports System.Windows.Forms
Imports System.Drawing.Color

Partial Public Class setGrid

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Slots 0 to 5 hold span1 to span6 and slot 6 holds span10, filled in Load.
    ''' </summary>
    Dim btn(6) As Button  ' 半間分割ボタン
    ''' <summary>
    ''' These keep the caller's values unless OK is pressed, since only btnOk_Click overwrites them.
    ''' </summary>
    Dim iDist, iSpan As Integer   ' 戻り値として使用

    Private Sub setGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = baseScreenColor

        ' The array must be filled before setSpanBtn runs below, or it receives empty slots.
        btn(0) = span1 : btn(1) = span2 : btn(2) = span3
        btn(3) = span4 : btn(4) = span5 : btn(5) = span6
        btn(6) = span10

        setGridDistList(selLenList)
        setSpanBtn(btn, iSpan)
        selLen.Value = iDist

        ' The checkbox shows the inverse of DispDialogGrid, so checked means the flag is False.
        chkDisp.Checked = Not DispDialogGrid

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        iDist = CInt(selLen.Value)
        iSpan = getSpanBtn(btn)
        ' This inverts again, so OK writes the flag back in its original sense.
        DispDialogGrid = Not chkDisp.Checked
        Me.Close()
    End Sub

#Region "１～６．１０分割"
    Private Sub span1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span1.Click
        setSpanBtn(btn, 1)
    End Sub

    Private Sub span2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span2.Click
        setSpanBtn(btn, 2)
    End Sub

    Private Sub span3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span3.Click
        setSpanBtn(btn, 3)
    End Sub

    Private Sub span4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span4.Click
        setSpanBtn(btn, 4)
    End Sub

    Private Sub span5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span5.Click
        setSpanBtn(btn, 5)
    End Sub


    Private Sub span6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span6.Click
        setSpanBtn(btn, 6)
    End Sub

    Private Sub span10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles span10.Click
        ' span10 passes 7, its one-based slot position, not 10.
        setSpanBtn(btn, 7)
    End Sub
#End Region

#Region "パラメータ"

    Public Function getSpan() As Integer

        Return iSpan

    End Function

    Public Function getDist() As Integer

        Return iDist

    End Function

    Public Sub setSpan(ByVal pSpan As Integer)

        iSpan = pSpan

    End Sub

    Public Sub setDist(ByVal pDist As Integer)

        iDist = pDist

    End Sub

#End Region


    Private Sub selLenList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selLenList.SelectedIndexChanged
        ' Copies the chosen list entry into selLen as text.
        selLen.Text = selLenList.Text
    End Sub
End Class
