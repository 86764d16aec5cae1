Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.SqlClient

Partial Public Class frmBaibaiTatemono
    Inherits jp.co.act.form.ComDataAdd

#Region "フィールド定義(Designer)"

#End Region

#Region "単項目チェック"

    '容積率

    Private Sub 容積率_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        CheckNumLostFocus(容積率)
    End Sub

    '建築階数

    Private Sub 建築階数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築階数.KeyPress
        ' The count fields use CheckNumKeyPress1: floors above and below ground, total units,
        ' units for sale and parking spaces. Put a new count field on the same helper so its keys
        ' are filtered alike.
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 建築階数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築階数.LostFocus
        ' KeyPress sees only typed characters, so text that arrives by paste or is set from code
        ' is checked here when focus leaves the field.
        CheckNumLostFocus(建築階数)
    End Sub

    '建築階数(地下)

    Private Sub 建築階数_地下_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建築階数_地下.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 建築階数_地下_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建築階数_地下.LostFocus
        CheckNumLostFocus(建築階数_地下)
    End Sub

    '建物面積１階
    Private Sub 建物面積１階_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積１階_ｍ2.KeyPress
        ' The area fields and the yield field use CheckNumKeyPress2 rather than CheckNumKeyPress1.
        CheckNumKeyPress2(e)
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to 建物面積１階_ｍ2's LostFocus.
    ''' </summary>
    Private Sub xxx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積１階_ｍ2.LostFocus
        CheckNumLostFocus(建物面積１階_ｍ2)
    End Sub

    '建物面積２階(単項目チェック)
    Private Sub 建物面積２階_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 建物面積２階_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 建物面積２階_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建物面積２階_ｍ2.LostFocus
        CheckNumLostFocus(建物面積２階_ｍ2)
    End Sub

    'その他
    Private Sub その他_ｍ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles その他_ｍ2.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub その他_ｍ2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles その他_ｍ2.LostFocus
        CheckNumLostFocus(その他_ｍ2)
    End Sub

    '総戸数
    Private Sub 総戸数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 総戸数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 総戸数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 総戸数.LostFocus
        CheckNumLostFocus(総戸数)
    End Sub

    '現行利回り_%
    Private Sub 現行利回り_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 現行利回り.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub 現行利回り_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 現行利回り.LostFocus
        CheckNumLostFocus(現行利回り)
    End Sub

    '販売戸数
    Private Sub 販売戸数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 販売戸数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 販売戸数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 販売戸数.LostFocus
        CheckNumLostFocus(販売戸数)
    End Sub

    '駐車可能台数
    Private Sub 駐車可能台数_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles 駐車可能台数.KeyPress
        CheckNumKeyPress1(e)
    End Sub
    Private Sub 駐車可能台数_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles 駐車可能台数.LostFocus
        CheckNumLostFocus(駐車可能台数)
    End Sub

#End Region

    ''' <summary>
    ''' These four fields use the same pair of checks as the area fields: CheckNumKeyPress2 on each
    ''' key and CheckNumLostFocus on leaving.
    ''' </summary>
    Private Sub ce_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ce.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub ce_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ce.LostFocus
        CheckNumLostFocus(ce)
    End Sub
    Private Sub cd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cd.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub cd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cd.LostFocus
        CheckNumLostFocus(cd)
    End Sub
    Private Sub cg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cg.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub cg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cg.LostFocus
        CheckNumLostFocus(cg)
    End Sub
    Private Sub cf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cf.KeyPress
        CheckNumKeyPress2(e)
    End Sub
    Private Sub cf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cf.LostFocus
        CheckNumLostFocus(cf)
    End Sub

    Private Sub ce_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ce.TextChanged

    End Sub

    Private Sub ci_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ci.SelectedIndexChanged

    End Sub


End Class
