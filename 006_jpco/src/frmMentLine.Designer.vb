Partial Class frmMentLine
    Inherits System.Windows.Forms.Form

    'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtLine As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents butUpd As System.Windows.Forms.Button
    Friend WithEvents butDel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents combKen1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combKen2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents combKen3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents combKen4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents combKen5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents combKen6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents combKen7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents combKen8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents combKen9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents combKen10 As System.Windows.Forms.ComboBox
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して、 
    'このプロシージャを変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtLine = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butAdd = New System.Windows.Forms.Button
        Me.butUpd = New System.Windows.Forms.Button
        Me.butDel = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.combKen1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.combKen2 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.combKen3 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.combKen4 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.combKen5 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.combKen6 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.combKen7 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.combKen8 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.combKen9 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.combKen10 = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'txtLine
        '
        Me.txtLine.Location = New System.Drawing.Point(80, 16)
        Me.txtLine.MaxLength = 50
        Me.txtLine.Name = "txtLine"
        Me.txtLine.Size = New System.Drawing.Size(128, 19)
        Me.txtLine.TabIndex = 0
        Me.txtLine.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "沿線名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butAdd
        '
        Me.butAdd.Location = New System.Drawing.Point(224, 16)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(48, 24)
        Me.butAdd.TabIndex = 2
        Me.butAdd.Text = "追加"
        '
        'butUpd
        '
        Me.butUpd.Location = New System.Drawing.Point(288, 16)
        Me.butUpd.Name = "butUpd"
        Me.butUpd.Size = New System.Drawing.Size(48, 24)
        Me.butUpd.TabIndex = 3
        Me.butUpd.Text = "修正"
        '
        'butDel
        '
        Me.butDel.Location = New System.Drawing.Point(352, 16)
        Me.butDel.Name = "butDel"
        Me.butDel.Size = New System.Drawing.Size(48, 24)
        Me.butDel.TabIndex = 4
        Me.butDel.Text = "削除"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(416, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "戻る"
        '
        'combKen1
        '
        Me.combKen1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen1.Location = New System.Drawing.Point(184, 64)
        Me.combKen1.MaxDropDownItems = 45
        Me.combKen1.Name = "combKen1"
        Me.combKen1.Size = New System.Drawing.Size(112, 20)
        Me.combKen1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(80, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "通る都道府県１"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "２"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen2
        '
        Me.combKen2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen2.Location = New System.Drawing.Point(184, 88)
        Me.combKen2.MaxDropDownItems = 45
        Me.combKen2.Name = "combKen2"
        Me.combKen2.Size = New System.Drawing.Size(112, 20)
        Me.combKen2.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(80, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "３"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen3
        '
        Me.combKen3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen3.Location = New System.Drawing.Point(184, 112)
        Me.combKen3.MaxDropDownItems = 45
        Me.combKen3.Name = "combKen3"
        Me.combKen3.Size = New System.Drawing.Size(112, 20)
        Me.combKen3.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(80, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "４"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen4
        '
        Me.combKen4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen4.Location = New System.Drawing.Point(184, 136)
        Me.combKen4.MaxDropDownItems = 45
        Me.combKen4.Name = "combKen4"
        Me.combKen4.Size = New System.Drawing.Size(112, 20)
        Me.combKen4.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(80, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "５"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen5
        '
        Me.combKen5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen5.Location = New System.Drawing.Point(184, 160)
        Me.combKen5.MaxDropDownItems = 45
        Me.combKen5.Name = "combKen5"
        Me.combKen5.Size = New System.Drawing.Size(112, 20)
        Me.combKen5.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(80, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "６"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen6
        '
        Me.combKen6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen6.Location = New System.Drawing.Point(184, 184)
        Me.combKen6.MaxDropDownItems = 45
        Me.combKen6.Name = "combKen6"
        Me.combKen6.Size = New System.Drawing.Size(112, 20)
        Me.combKen6.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(80, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "７"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen7
        '
        Me.combKen7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen7.Location = New System.Drawing.Point(184, 208)
        Me.combKen7.MaxDropDownItems = 45
        Me.combKen7.Name = "combKen7"
        Me.combKen7.Size = New System.Drawing.Size(112, 20)
        Me.combKen7.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(80, 232)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "８"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen8
        '
        Me.combKen8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen8.Location = New System.Drawing.Point(184, 232)
        Me.combKen8.MaxDropDownItems = 45
        Me.combKen8.Name = "combKen8"
        Me.combKen8.Size = New System.Drawing.Size(112, 20)
        Me.combKen8.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(80, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "９"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen9
        '
        Me.combKen9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen9.Location = New System.Drawing.Point(184, 256)
        Me.combKen9.MaxDropDownItems = 45
        Me.combKen9.Name = "combKen9"
        Me.combKen9.Size = New System.Drawing.Size(112, 20)
        Me.combKen9.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(80, 280)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "１０"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combKen10
        '
        Me.combKen10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combKen10.Location = New System.Drawing.Point(184, 280)
        Me.combKen10.MaxDropDownItems = 45
        Me.combKen10.Name = "combKen10"
        Me.combKen10.Size = New System.Drawing.Size(112, 20)
        Me.combKen10.TabIndex = 24
        '
        'frmMentLine
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(482, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.combKen10)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.combKen9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.combKen8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.combKen7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.combKen6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.combKen5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.combKen4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.combKen3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.combKen2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.combKen1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butDel)
        Me.Controls.Add(Me.butUpd)
        Me.Controls.Add(Me.butAdd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLine)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMentLine"
        Me.Text = "沿線メンテナンス"
        Me.ResumeLayout(False)

    End Sub

End Class
