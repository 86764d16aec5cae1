' Fills Windows Forms ComboBox controls with fixed, ordered lists of Japanese choice labels. Every
' method works the same way: clear the control's text, remove all its items, add a hard-coded list
' in a set order, then select index 0. The class keeps no state, so the methods can be called in
' any order and called again on the same control to reset it. Nearly every list begins with an
' empty string, so a freshly filled combo shows nothing chosen; Set物件種類 and Set物件種別 do not.
' Several methods are variants of one another, and the same label often sits at a different index
' in each variant.
Option Strict On
Option Explicit On

''' <summary>
''' Holds only Shared methods and no fields, so callers never create an instance and nothing carries
''' over from one call to the next.
''' </summary>
Public Class ComSetComb

    ''' <summary>
    ''' Unlike most lists here, this one has no empty first entry, so index 0 is the real value
    ''' "売土地" and the combo always starts with that value selected. Set物件種類Search holds the same
    ''' labels shifted down by one position.
    ''' </summary>
    Public Shared Sub Set物件種類(ByVal pcmb As System.Windows.Forms.ComboBox)

        ' If pcmb is Nothing, the first member access inside this block throws a
        ' NullReferenceException before the control is changed.
        With pcmb
            .Text = ""                          ' -- Text Clear
            ' Clearing first keeps a repeated call from appending a second copy of the list. It
            ' also drops the selection to -1, so the index set at the end of the method is always
            ' a change.
            .Items.Clear()

            ' The order of these Add calls fixes each label's index. Any code that reads
            ' SelectedIndex instead of the text depends on this order staying as it is.
            .Items.Add("売土地")
            .Items.Add("売一戸建")
            .Items.Add("売マンション")
            .Items.Add("その他")

            ' Because Clear left the index at -1, moving it to 0 raises SelectedIndexChanged on
            ' every call. For a drop-down-list style combo, the displayed text becomes "売土地".
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Same labels as Set物件種類, but behind an empty entry, so each index is one higher. For example,
    ''' "売一戸建" is index 1 there and index 2 here.
    ''' </summary>
    Public Shared Sub Set物件種類Search(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            ' Since this empty entry is the one selected at the end, the combo starts with no
            ' property type chosen.
            .Items.Add("")
            .Items.Add("売土地")
            .Items.Add("売一戸建")
            .Items.Add("売マンション")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Gives an empty entry plus two unit labels, at indexes 1 and 2.
    ''' </summary>
    Public Shared Sub Set最多価格物件単位(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("戸")
            .Items.Add("区画")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Seven real entries follow the empty one, with "その他" last at index 7. "宅地" sits at index 1
    ''' here but at index 6 in Set土地現況.
    ''' </summary>
    Public Shared Sub Set地目(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("宅地")
            .Items.Add("田")
            .Items.Add("畑")
            .Items.Add("山林")
            .Items.Add("雑種地")
            .Items.Add("原野")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' The label "傾斜地（％）" at index 5 carries the percent sign as part of its text. Code that
    ''' compares against this text must include the full-width brackets and sign.
    ''' </summary>
    Public Shared Sub Set地勢(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("平坦")
            .Items.Add("高台")
            .Items.Add("低地")
            .Items.Add("ひな段")
            .Items.Add("傾斜地（％）")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Index n holds the full-width digit n for n from 1 to 8, with the empty entry at 0. A
    ''' comparison against half-width digits such as "3" finds no match.
    ''' </summary>
    Public Shared Sub Set高度地区(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("１")
            .Items.Add("２")
            .Items.Add("３")
            .Items.Add("４")
            .Items.Add("５")
            .Items.Add("６")
            .Items.Add("７")
            .Items.Add("８")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three real choices at indexes 1 to 3, with "指定なし" last.
    ''' </summary>
    Public Shared Sub Set防火地域(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("防火")
            .Items.Add("準防火")
            .Items.Add("指定なし")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Shares "公簿" at index 1 with Set公簿現況, but index 2 differs: "実測" here, "現況" there.
    ''' </summary>
    Public Shared Sub Set公簿実測(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公簿")
            .Items.Add("実測")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two road-type choices at indexes 1 and 2 behind the empty entry.
    ''' </summary>
    Public Shared Sub Set接道種別(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("公道")
            .Items.Add("私道")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Indexes 1 to 4 hold the single directions 東, 南, 西, 北 in that cycle. Indexes 5 to 8 join each
    ''' direction with the next one in the cycle; for example, index 5 is 東 followed by 南, and index
    ''' 8 wraps around to 北東.
    ''' </summary>
    Public Shared Sub Set東西南北方向(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("東")
            .Items.Add("南")
            .Items.Add("西")
            .Items.Add("北")
            .Items.Add("東南")
            .Items.Add("南西")
            .Items.Add("西北")
            .Items.Add("北東")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "有" is index 1 here and in Set有, so an index of 1 means the same label in both lists. "無"
    ''' exists only here, at index 2.
    ''' </summary>
    Public Shared Sub Set有無(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("有")
            .Items.Add("無")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two choices, "高い" at 1 and "低い" at 2.
    ''' </summary>
    Public Shared Sub Set高低(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("高い")
            .Items.Add("低い")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "無" is the third choice, at index 3. In Set有無 it is index 2.
    ''' </summary>
    Public Shared Sub Set接道舗装(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("完全")
            .Items.Add("簡易")
            .Items.Add("無")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Only one real choice follows the empty entry, so the combo acts as a two-state field: blank
    ''' (index 0) or "再建築不可" (index 1).
    ''' </summary>
    Public Shared Sub Set不適合接道(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("再建築不可")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "否" is index 2 here and in Set可否, so the two lists agree on that position and differ only at
    ''' index 1.
    ''' </summary>
    Public Shared Sub Set要否(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("要")
            .Items.Add("否")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "可" at index 1 matches Set可, whose list is this one without "否".
    ''' </summary>
    Public Shared Sub Set可否(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("可")
            .Items.Add("否")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has a single real entry. The list matches the first two entries of Set可否, so indexes 0 and 1
    ''' mean the same in both.
    ''' </summary>
    Public Shared Sub Set可(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("可")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has a single real entry. The list matches the first two entries of Set有無.
    ''' </summary>
    Public Shared Sub Set有(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("有")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two choices, "内" at 1 and "外" at 2.
    ''' </summary>
    Public Shared Sub Set内外(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("内")
            .Items.Add("外")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "公開" at index 1 and "非公開" at index 2.
    ''' </summary>
    Public Shared Sub Set物件公開(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公開")
            .Items.Add("非公開")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has one real choice, so the combo holds either blank or "位置指定道路".
    ''' </summary>
    Public Shared Sub Set道路位置指定(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("位置指定道路")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Nine real entries. "宅地" and "雑種地" are at indexes 6 and 7 here but at 1 and 5 in Set地目, so an
    ''' index taken from one list cannot be applied to the other.
    ''' </summary>
    Public Shared Sub Set土地現況(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("更地")
            .Items.Add("上物有")
            .Items.Add("古家付")
            .Items.Add("造成中")
            .Items.Add("造成済")
            .Items.Add("宅地")
            .Items.Add("雑種地")
            .Items.Add("駐車場")
            .Items.Add("資材置場")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "建築条件付" is index 1 here but index 2 in Set引渡条件1, which also contains it.
    ''' </summary>
    Public Shared Sub Set建築条件(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("建築条件付")
            .Items.Add("なし")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two choices at indexes 1 and 2 behind the empty entry.
    ''' </summary>
    Public Shared Sub Set借地条件(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("新規契約期間")
            .Items.Add("残存期間")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Five real entries, ending with "その他" at index 5.
    ''' </summary>
    Public Shared Sub Set都市計画(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("市街化区域")
            .Items.Add("市街化調整区域")
            .Items.Add("未線引区域")
            .Items.Add("区域外")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Fourteen real entries: the twelve named zones at indexes 1 to 12, then "指定なし" at 13 and
    ''' "その他" at 14.
    ''' </summary>
    Public Shared Sub Set用途地域(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear

            .Items.Clear()
            .Items.Add("")
            .Items.Add("第一種低層住居専用地域")
            .Items.Add("第二種低層住居専用地域")
            .Items.Add("第一種中高層住居専用地域")
            .Items.Add("第二種中高層住居専用地域")
            .Items.Add("第一種住居地域")
            .Items.Add("第二種住居地域")
            .Items.Add("準住居地域")
            .Items.Add("近隣商業地域")
            .Items.Add("商業地域")
            .Items.Add("準工業地域")
            .Items.Add("工業地域")
            .Items.Add("工業専用地域")
            .Items.Add("指定なし")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Four real entries, ending with "予定なし" at index 4.
    ''' </summary>
    Public Shared Sub Set区画整理(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("区画整理済")
            .Items.Add("区画整理事業中")
            .Items.Add("区画整理事業区域")
            .Items.Add("予定なし")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three choices, "不要" at 1 through "確認済" at 3.
    ''' </summary>
    Public Shared Sub Set国土法(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("不要")
            .Items.Add("届出要")
            .Items.Add("確認済")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Concatenates the real entries of Set建物区分1 (indexes 1 to 4) and Set建物区分2 (here 5 to 13). For
    ''' example, "新築マンション" is index 5 here but index 1 in Set建物区分2, while 建物区分1 entries keep their
    ''' indexes.
    ''' </summary>
    Public Shared Sub Set建物区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("新築一戸建")
            .Items.Add("中古一戸建")
            .Items.Add("新築テラスハウス")
            .Items.Add("中古テラスハウス")
            .Items.Add("新築マンション")
            .Items.Add("中古マンション")
            .Items.Add("リゾートマンション")
            .Items.Add("新築タウンハウス")
            .Items.Add("中古タウンハウス")
            .Items.Add("新築公団")
            .Items.Add("中古公団")
            .Items.Add("新築公社")
            .Items.Add("中古公社")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Its indexes 0 to 4 are identical to those of Set建物区分, so a selection index carries over
    ''' between the two unchanged.
    ''' </summary>
    Public Shared Sub Set建物区分1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("新築一戸建")
            .Items.Add("中古一戸建")
            .Items.Add("新築テラスハウス")
            .Items.Add("中古テラスハウス")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' These nine entries sit at indexes 5 to 13 in Set建物区分. Subtract 4 from the index there to get
    ''' the index here; for example, "中古公社" is 13 there and 9 here.
    ''' </summary>
    Public Shared Sub Set建物区分2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("新築マンション")
            .Items.Add("中古マンション")
            .Items.Add("リゾートマンション")
            .Items.Add("新築タウンハウス")
            .Items.Add("中古タウンハウス")
            .Items.Add("新築公団")
            .Items.Add("中古公団")
            .Items.Add("新築公社")
            .Items.Add("中古公社")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Eight real entries, with "木造平家建" at 1 and "その他" at 8.
    ''' </summary>
    Public Shared Sub Set建物構造(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("木造平家建")
            .Items.Add("木造")
            .Items.Add("鉄骨造")
            .Items.Add("軽量鉄骨造")
            .Items.Add("鉄筋コンクリート造")
            .Items.Add("鉄骨鉄筋コンクリート造")
            .Items.Add("プレキャスト造")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two choices after the empty entry; see Set公簿実測 for the list that shares index 1.
    ''' </summary>
    Public Shared Sub Set公簿現況(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("公簿")
            .Items.Add("現況")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Its first three entries (empty, "無", "有") match Set駐車場状況2. After that the lists diverge:
    ''' "空無" is index 3 here but 5 there.
    ''' </summary>
    Public Shared Sub Set駐車場状況1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("無")
            .Items.Add("有")
            .Items.Add("空無")
            .Items.Add("空有")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Nine real entries. The paid and free variants of "有" and "空有" each follow their base label,
    ''' and "近隣有" is last at index 9.
    ''' </summary>
    Public Shared Sub Set駐車場状況2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("無")
            .Items.Add("有")
            .Items.Add("有り有料")
            .Items.Add("有り無料")
            .Items.Add("空無")
            .Items.Add("空有")
            .Items.Add("空有有料")
            .Items.Add("空有無料")
            .Items.Add("近隣有")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Seven parking styles at indexes 1 to 7.
    ''' </summary>
    Public Shared Sub Set駐車場タイプ(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("ガレージ")
            .Items.Add("カーポート")
            .Items.Add("カースペース")
            .Items.Add("平置")
            .Items.Add("自走式")
            .Items.Add("機械式")
            .Items.Add("タワー")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two wiring choices at indexes 1 and 2.
    ''' </summary>
    Public Shared Sub Setインターネット設備(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("配線済")
            .Items.Add("各部屋配線済")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has one real choice, so the value is either blank or "オープンハウス".
    ''' </summary>
    Public Shared Sub Setオープンハウス区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("オープンハウス")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three real entries, ending with "その他" at index 3.
    ''' </summary>
    Public Shared Sub Setモデルルーム区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("モデルルーム")
            .Items.Add("サンプルルーム")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "都市ガス" is index 1 and "都市ガス引込済" is index 3 in both this list and Set ガス2. The other
    ''' positions differ between the two.
    ''' </summary>
    Public Shared Sub Setガス1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("都市ガス")
            .Items.Add("都市ガス引込可")
            .Items.Add("都市ガス引込済")
            .Items.Add("集中プロパン")
            .Items.Add("個別プロパン")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "ＬＰＧ" is written in full-width letters. "無" is last at index 6 and does not appear in Set
    ''' ガス1.
    ''' </summary>
    Public Shared Sub Setガス2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("都市ガス")
            .Items.Add("ＬＰＧ")
            .Items.Add("都市ガス引込済")
            .Items.Add("天然")
            .Items.Add("その他")
            .Items.Add("無")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "簡易水道" is index 4 here but 2 in Set水道2, because this list also carries the two "引込" states
    ''' at 2 and 3.
    ''' </summary>
    Public Shared Sub Set水道1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公営水道")
            .Items.Add("公営水道引込可")
            .Items.Add("公営水道引込済")
            .Items.Add("簡易水道")
            .Items.Add("井戸")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub
     ''' <summary>
     ''' Drops the "引込" states of Set水道1 and adds "無" at index 5. Only "公営水道" at index 1 has the
     ''' same index in both lists.
     ''' </summary>
     Public Shared Sub Set水道2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("公営水道")
            .Items.Add("簡易水道")
            .Items.Add("井戸")
            .Items.Add("その他")
            .Items.Add("無")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub
    ''' <summary>
    ''' Four real entries, ending with "その他" at index 4.
    ''' </summary>
    Public Shared Sub Set給湯(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("電気温水器")
            .Items.Add("ガス湯沸かし器")
            .Items.Add("全館集中")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "集中浄化槽" is index 4 here and 2 in Set汚水2, because this list also holds the two connection
    ''' states at 2 and 3.
    ''' </summary>
    Public Shared Sub Set汚水1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公共下水")
            .Items.Add("公共下水接続可")
            .Items.Add("公共下水接続済")
            .Items.Add("集中浄化槽")
            .Items.Add("個別浄化槽")
            .Items.Add("汲取り")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' This is Set汚水1 without the connection states at its indexes 2 and 3, so every entry after
    ''' "公共下水" moves down by two.
    ''' </summary>
    Public Shared Sub Set汚水2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公共下水")
            .Items.Add("集中浄化槽")
            .Items.Add("個別浄化槽")
            .Items.Add("汲取り")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "浄化槽" is index 4 here and 2 in Set雑排水2.
    ''' </summary>
    Public Shared Sub Set雑排水1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公共下水")
            .Items.Add("公共下水接続可")
            .Items.Add("公共下水接続済")
            .Items.Add("浄化槽")
            .Items.Add("側溝")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' This is Set雑排水1 without its indexes 2 and 3, so "側溝" moves from 5 to 3.
    ''' </summary>
    Public Shared Sub Set雑排水2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("公共下水")
            .Items.Add("浄化槽")
            .Items.Add("側溝")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' "無" comes before "有" here (1 and 2), the reverse of Set有無, where "有" is 1 and "無" is 2. The
    ''' same label maps to opposite indexes in the two lists.
    ''' </summary>
    Public Shared Sub Set風呂(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("無")
            .Items.Add("有")
            .Items.Add("ユニットバス")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Five real entries, with "無" first at index 1.
    ''' </summary>
    Public Shared Sub Setトイレ(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("無")
            .Items.Add("水洗")
            .Items.Add("改良")
            .Items.Add("汲取")
            .Items.Add("共同")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Index i from 1 to 6 holds the text of 10 times i; for example, index 3 is "30". The values
    ''' are strings, so numeric use needs parsing.
    ''' </summary>
    Public Shared Sub Set契約アンペア(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("10")
            .Items.Add("20")
            .Items.Add("30")
            .Items.Add("40")
            .Items.Add("50")
            .Items.Add("60")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two choices, "収益" at 1 and "非収益" at 2.
    ''' </summary>
    Public Shared Sub Set収益区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("収益")
            .Items.Add("非収益")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three tax choices at indexes 1 to 3.
    ''' </summary>
    Public Shared Sub Set消費税区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("税込")
            .Items.Add("税別")
            .Items.Add("税無")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Thirteen real entries. The leasehold types also appear in Set借地権種類 two positions lower; for
    ''' example, "（旧法）地上権" is index 3 here and index 1 there.
    ''' </summary>
    Public Shared Sub Set土地権利(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("所有権")
            .Items.Add("所有権の共有")
            .Items.Add("（旧法）地上権")
            .Items.Add("（旧法）賃借権")
            .Items.Add("普通借地権（地上権）")
            .Items.Add("定期借地権（地上権）")
            .Items.Add("普通借地権（賃借権）")
            .Items.Add("定期借地権（賃借権）")
            .Items.Add("所有権一部地上権")
            .Items.Add("所有権一部賃借権")
            .Items.Add("普通地上権の準共有")
            .Items.Add("普通賃借権の準共有")
            .Items.Add("定期借地権の準共有")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Eleven real entries. "賃貸中" is index 3 here but 5 in Set現況, and "建築中" is 9 here but 2 there.
    ''' </summary>
    Public Shared Sub Set建物現況(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("現況有姿")
            .Items.Add("リフォーム済")
            .Items.Add("賃貸中")
            .Items.Add("居住中")
            .Items.Add("未入居")
            .Items.Add("空家")
            .Items.Add("空室")
            .Items.Add("新築")
            .Items.Add("建築中")
            .Items.Add("未着工")
            .Items.Add("未完成")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Uses half-width letters such as "LDK", while Set間取詳細タイプ uses full-width ones such as "ＬＤＫ".
    ''' Text comparisons between values from the two lists do not match.
    ''' </summary>
    Public Shared Sub Set間取(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("R")
            .Items.Add("K")
            .Items.Add("DK")
            .Items.Add("LK")
            .Items.Add("LDK")
            .Items.Add("SK")
            .Items.Add("SDK")
            .Items.Add("SLK")
            .Items.Add("SLDK")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two measuring bases, "登記" at 1 and "壁芯" at 2.
    ''' </summary>
    Public Shared Sub Set専有面積基準(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("登記")
            .Items.Add("壁芯")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Four management styles at indexes 1 to 4.
    ''' </summary>
    Public Shared Sub Set管理形態(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("常駐")
            .Items.Add("日勤")
            .Items.Add("巡回")
            .Items.Add("自主")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Indexes 1 to 3 are the above-ground floors and 4 to 5 the basement levels, so the index does
    ''' not equal the floor number; "B1" is index 4.
    ''' </summary>
    Public Shared Sub Set間取詳細階(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("1F")
            .Items.Add("2F")
            .Items.Add("3F")
            .Items.Add("B1")
            .Items.Add("B2")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Eleven full-width entries: the two room kinds "和" and "洋" at 1 and 2, then the letter codes
    ''' at 3 to 11.
    ''' </summary>
    Public Shared Sub Set間取詳細タイプ(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("和")
            .Items.Add("洋")
            .Items.Add("Ｌ")
            .Items.Add("Ｄ")
            .Items.Add("Ｋ")
            .Items.Add("Ｒ")
            .Items.Add("ＤＫ")
            .Items.Add("ＬＫ")
            .Items.Add("ＳＤＫ")
            .Items.Add("ＬＤＫ")
            .Items.Add("ＳＬＤＫ")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Five sales-stage labels at indexes 1 to 5.
    ''' </summary>
    Public Shared Sub Set販売時期条件(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("分譲予告")
            .Items.Add("分譲中")
            .Items.Add("登録受付中")
            .Items.Add("販売開始")
            .Items.Add("登録受付開始")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Six real entries. "代理" is index 2 here and in Set取引態様2, but "専任" is 4 here and 3 there,
    ''' because this list also has "専属" at index 3.
    ''' </summary>
    Public Shared Sub Set取引態様1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("売主")
            .Items.Add("代理")
            .Items.Add("専属")
            .Items.Add("専任")
            .Items.Add("一般")
            .Items.Add("仲介")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Eight real entries. Set自社手数料 inserts "三者分かれ" at index 7, which pushes "先業者あり" from 7 to 8
    ''' and "その他" from 8 to 9.
    ''' </summary>
    Public Shared Sub Set提供会社手数料1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("分かれ")
            .Items.Add("当方支払")
            .Items.Add("当方不払")
            .Items.Add("当方片手")
            .Items.Add("代理折半")
            .Items.Add("相談")
            .Items.Add("先業者あり")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Seven status labels at indexes 1 to 7.
    ''' </summary>
    Public Shared Sub Set提供会社取引状況(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("現状通り")
            .Items.Add("売約済み")
            .Items.Add("売り止め")
            .Items.Add("商談中")
            .Items.Add("値下げ")
            .Items.Add("価格応談")
            .Items.Add("大至急売却希望")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Matches Set提供会社手数料1 through index 6 ("相談"), then has "三者分かれ" at index 7.
    ''' </summary>
    Public Shared Sub Set自社手数料(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("分かれ")
            .Items.Add("当方支払")
            .Items.Add("当方不払")
            .Items.Add("当方片手")
            .Items.Add("代理折半")
            .Items.Add("相談")
            .Items.Add("三者分かれ")
            .Items.Add("先業者あり")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' The index equals the number of "◆" marks in the entry: 0 for blank, 1 for "◆", 2 for "◆◆".
    ''' </summary>
    Public Shared Sub Set手数料マーク(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("◆")
            .Items.Add("◆◆")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Writes "即引き渡し可" with a kana "き", while Set引渡条件2 writes "即引渡し可" without it. The two texts are
    ''' different strings. "相談" is index 6 here and 3 there.
    ''' </summary>
    Public Shared Sub Set引渡条件1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("現況有姿")
            .Items.Add("建築条件付")
            .Items.Add("更地渡し")
            .Items.Add("造成後引渡し")
            .Items.Add("即引き渡し可")
            .Items.Add("相談")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Like Set物件種類, this list has no empty entry, so the combo always starts on "居住用" at index 0.
    ''' </summary>
    Public Shared Sub Set物件種別(ByVal pcmb As System.Windows.Forms.ComboBox)
        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("居住用")
            .Items.Add("事業用")
            .Items.Add("その他")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' The same three labels behind an empty entry, so each index is one higher than in Set物件種別.
    ''' </summary>
    Public Shared Sub Set物件種別Search(ByVal pcmb As System.Windows.Forms.ComboBox)
        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("居住用")
            .Items.Add("事業用")
            .Items.Add("その他")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' The union of the three 種目 lists: the entries of Set物件種目1 at 1 to 9, the first sixteen
    ''' entries of Set物件種目2 at 10 to 25, "駐車場" at 26 and "その他" at 27.
    ''' </summary>
    Public Shared Sub Set物件種目(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("アパート")
            .Items.Add("マンション")
            .Items.Add("ハイツ")
            .Items.Add("コーポ")
            .Items.Add("貸家")
            .Items.Add("テラスハウス")
            .Items.Add("タウンハウス")
            .Items.Add("店舗付住宅")
            .Items.Add("間借り")
            .Items.Add("店舗（一戸建）")
            .Items.Add("店舗（建物一部）")
            .Items.Add("事務所")
            .Items.Add("店舗")
            .Items.Add("事務所")
            .Items.Add("倉庫")
            .Items.Add("工場")
            .Items.Add("貸家（事業用）")
            .Items.Add("マンション（事業用）")
            .Items.Add("旅館")
            .Items.Add("寮")
            .Items.Add("別荘")
            .Items.Add("貸地")
            .Items.Add("ビル")
            .Items.Add("住宅付店舗（一戸建）")
            .Items.Add("住宅付店舗（建物一部）")
            .Items.Add("駐車場")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Its indexes 0 to 9 are identical in Set物件種目, so a selection index carries over between the
    ''' two unchanged.
    ''' </summary>
    Public Shared Sub Set物件種目1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("アパート")
            .Items.Add("マンション")
            .Items.Add("ハイツ")
            .Items.Add("コーポ")
            .Items.Add("貸家")
            .Items.Add("テラスハウス")
            .Items.Add("タウンハウス")
            .Items.Add("店舗付住宅")
            .Items.Add("間借り")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Index k here, for k from 1 to 16, corresponds to index k + 9 in Set物件種目. "その他" at 17 maps to
    ''' 27 there, because "駐車場" sits between them.
    ''' </summary>
    Public Shared Sub Set物件種目2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("店舗（一戸建）")
            .Items.Add("店舗（建物一部）")
            .Items.Add("事務所")
            .Items.Add("店舗")
            .Items.Add("事務所")
            .Items.Add("倉庫")
            .Items.Add("工場")
            .Items.Add("貸家（事業用）")
            .Items.Add("マンション（事業用）")
            .Items.Add("旅館")
            .Items.Add("寮")
            .Items.Add("別荘")
            .Items.Add("貸地")
            .Items.Add("ビル")
            .Items.Add("住宅付店舗（一戸建）")
            .Items.Add("住宅付店舗（建物一部）")
            .Items.Add("その他")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has one real entry. "駐車場" is index 1 here but 26 in Set物件種目.
    ''' </summary>
    Public Shared Sub Set物件種目3(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("駐車場")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Has a single mark choice, so the combo holds either blank or "○".
    ''' </summary>
    Public Shared Sub Set丸(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("○")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Two tenancy types at indexes 1 and 2.
    ''' </summary>
    Public Shared Sub Set借家権種類(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("普通借家権")
            .Items.Add("定期借家権")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Set単位1, Set単位2 and Set単位3 each extend the previous list by one entry at the end. An index
    ''' therefore means the same unit in every list that contains it: "円" is 1 and "ヶ月" is 2.
    ''' </summary>
    Public Shared Sub Set単位1(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("円")
            .Items.Add("ヶ月")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Adds "％" at index 3, keeping indexes 0 to 2 of Set単位1.
    ''' </summary>
    Public Shared Sub Set単位2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("円")
            .Items.Add("ヶ月")
            .Items.Add("％")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub
    ''' <summary>
    ''' Adds "実費" at index 4, keeping indexes 0 to 3 of Set単位2.
    ''' </summary>
    Public Shared Sub Set単位3(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("円")
            .Items.Add("ヶ月")
            .Items.Add("％")
            .Items.Add("実費")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub
    ''' <summary>
    ''' Three timing choices, "年" at 1 through "解約時" at 3.
    ''' </summary>
    Public Shared Sub Set支払時期(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("年")
            .Items.Add("更新時")
            .Items.Add("解約時")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Lists the leasehold entries of Set土地権利 without its ownership entries, then adds "一時使用" at
    ''' index 10, which Set土地権利 does not have.
    ''' </summary>
    Public Shared Sub Set借地権種類(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("（旧法）地上権")
            .Items.Add("（旧法）賃借権")
            .Items.Add("普通借地権（地上権）")
            .Items.Add("定期借地権（地上権）")
            .Items.Add("普通借地権（賃借権）")
            .Items.Add("定期借地権（賃借権）")
            .Items.Add("普通地上権の準共有")
            .Items.Add("普通賃借権の準共有")
            .Items.Add("定期借地権の準共有")
            .Items.Add("一時使用")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Five real entries, starting with "貸主" at index 1 where Set取引態様1 has "売主".
    ''' </summary>
    Public Shared Sub Set取引態様2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("貸主")
            .Items.Add("代理")
            .Items.Add("専任")
            .Items.Add("一般")
            .Items.Add("仲介")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub
    ''' <summary>
    ''' Shares "分かれ" at index 1 with Set提供会社手数料1. "当方不払" is index 2 here but 3 there.
    ''' </summary>
    Public Shared Sub Set提供会社手数料2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("分かれ")
            .Items.Add("当方不払")
            .Items.Add("当方全額")
            .Items.Add("当方半額")
            .Items.Add("貸主折半")
            .Items.Add("借主折半")
            .Items.Add("相談")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three choices; see Set引渡条件1 for the related list and its different spelling of the
    ''' immediate-handover label.
    ''' </summary>
    Public Shared Sub Set引渡条件2(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("即引渡し可")
            .Items.Add("期日指定")
            .Items.Add("相談")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Three period labels at indexes 1 to 3.
    ''' </summary>
    Public Shared Sub Set旬(ByVal pcmb As System.Windows.Forms.ComboBox)
        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()
            .Items.Add("")
            .Items.Add("上旬")
            .Items.Add("中旬")
            .Items.Add("下旬 ")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Four management types at indexes 1 to 4.
    ''' </summary>
    Public Shared Sub Set管理区分(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("当社一括")
            .Items.Add("一部管理")
            .Items.Add("他社管理")
            .Items.Add("自社物件")

            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

    ''' <summary>
    ''' Six real entries, ending with "空き予定" at index 6. The labels overlap with Set建物現況, but their
    ''' indexes differ.
    ''' </summary>
    Public Shared Sub Set現況(ByVal pcmb As System.Windows.Forms.ComboBox)

        With pcmb
            .Text = ""                          ' -- Text Clear
            .Items.Clear()

            .Items.Add("")
            .Items.Add("空き")
            .Items.Add("建築中")
            .Items.Add("改築中")
            .Items.Add("使用中")
            .Items.Add("賃貸中")
            .Items.Add("空き予定")
            .SelectedIndex = 0              ' -- 照会画面用
        End With
    End Sub

End Class
