Partial Class frmChintaiHeya
    Inherits jp.co.act.form.ComDataAdd

    Friend WithEvents ベランダ面積 As System.Windows.Forms.TextBox
    Friend WithEvents 坪単価 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents テラス面積 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents 引渡時期_旬 As System.Windows.Forms.ComboBox
    Friend WithEvents 契約期間_月 As System.Windows.Forms.TextBox
    Friend WithEvents 契約期間_年 As System.Windows.Forms.TextBox
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents 契約期間 As System.Windows.Forms.TextBox
    Friend WithEvents 現況 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents 手数料負担割合_貸主 As System.Windows.Forms.TextBox
    Friend WithEvents 取引態様 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents 手数料負担割合_借主 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents 手数料分配割合_元付 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents 手数料分配割合_客付 As System.Windows.Forms.TextBox
    Friend WithEvents 借地権種類 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 設備備考 As System.Windows.Forms.TextBox
    Friend WithEvents 担当者 As System.Windows.Forms.TextBox
    Friend WithEvents 設備詳細 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
