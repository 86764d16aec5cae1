Partial Class frmMentStation
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtStation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents butUpd As System.Windows.Forms.Button
    Friend WithEvents butDel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないで下さい。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtStation = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butAdd = New System.Windows.Forms.Button
        Me.butUpd = New System.Windows.Forms.Button
        Me.butDel = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblLine = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtStation
        '
        Me.txtStation.Location = New System.Drawing.Point(80, 40)
        Me.txtStation.MaxLength = 20
        Me.txtStation.Name = "txtStation"
        Me.txtStation.Size = New System.Drawing.Size(128, 19)
        Me.txtStation.TabIndex = 0
        Me.txtStation.Text = "StationName"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "駅名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butAdd
        '
        Me.butAdd.Location = New System.Drawing.Point(224, 40)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(48, 24)
        Me.butAdd.TabIndex = 2
        Me.butAdd.Text = "追加"
        '
        'butUpd
        '
        Me.butUpd.Location = New System.Drawing.Point(288, 40)
        Me.butUpd.Name = "butUpd"
        Me.butUpd.Size = New System.Drawing.Size(48, 24)
        Me.butUpd.TabIndex = 3
        Me.butUpd.Text = "修正"
        '
        'butDel
        '
        Me.butDel.Location = New System.Drawing.Point(352, 40)
        Me.butDel.Name = "butDel"
        Me.butDel.Size = New System.Drawing.Size(48, 24)
        Me.butDel.TabIndex = 4
        Me.butDel.Text = "削除"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(416, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "戻る"
        '
        'lblLine
        '
        Me.lblLine.Location = New System.Drawing.Point(8, 8)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(208, 16)
        Me.lblLine.TabIndex = 6
        Me.lblLine.Text = "沿線"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMentStation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(514, 72)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butDel)
        Me.Controls.Add(Me.butUpd)
        Me.Controls.Add(Me.butAdd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMentStation"
        Me.Text = "最寄駅メンテナンス"
        Me.ResumeLayout(False)

    End Sub

End Class
