Partial Class openMentForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ:  以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更してください。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents selBaibai As System.Windows.Forms.RadioButton
    Friend WithEvents selChintai As System.Windows.Forms.RadioButton
    Friend WithEvents selCompany As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents selCancel As System.Windows.Forms.Button
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents chkDB As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.selCompany = New System.Windows.Forms.RadioButton
        Me.selChintai = New System.Windows.Forms.RadioButton
        Me.selBaibai = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.selCancel = New System.Windows.Forms.Button
        Me.lblComment = New System.Windows.Forms.Label
        Me.chkDB = New System.Windows.Forms.CheckBox
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.selCompany)
        Me.GroupBox2.Controls.Add(Me.selChintai)
        Me.GroupBox2.Controls.Add(Me.selBaibai)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 64)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "物件種類を変更する場合、選択してください"
        '
        'selCompany
        '
        Me.selCompany.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selCompany.Location = New System.Drawing.Point(240, 24)
        Me.selCompany.Name = "selCompany"
        Me.selCompany.Size = New System.Drawing.Size(88, 24)
        Me.selCompany.TabIndex = 3
        Me.selCompany.Text = "自社情報"
        '
        'selChintai
        '
        Me.selChintai.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selChintai.Location = New System.Drawing.Point(128, 24)
        Me.selChintai.Name = "selChintai"
        Me.selChintai.Size = New System.Drawing.Size(88, 24)
        Me.selChintai.TabIndex = 2
        Me.selChintai.Text = "賃貸物件"
        '
        'selBaibai
        '
        Me.selBaibai.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selBaibai.Location = New System.Drawing.Point(16, 24)
        Me.selBaibai.Name = "selBaibai"
        Me.selBaibai.Size = New System.Drawing.Size(88, 24)
        Me.selBaibai.TabIndex = 1
        Me.selBaibai.Text = "売買物件"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(16, 40)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(200, 48)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "物件選択"
        '
        'selCancel
        '
        Me.selCancel.BackColor = System.Drawing.SystemColors.Control
        Me.selCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selCancel.Location = New System.Drawing.Point(248, 40)
        Me.selCancel.Name = "selCancel"
        Me.selCancel.Size = New System.Drawing.Size(96, 48)
        Me.selCancel.TabIndex = 3
        Me.selCancel.Text = "図面を表示"
        '
        'lblComment
        '
        Me.lblComment.ForeColor = System.Drawing.Color.Blue
        Me.lblComment.Location = New System.Drawing.Point(16, 8)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(328, 24)
        Me.lblComment.TabIndex = 4
        '
        'chkDB
        '
        Me.chkDB.Location = New System.Drawing.Point(16, 96)
        Me.chkDB.Name = "chkDB"
        Me.chkDB.Size = New System.Drawing.Size(176, 24)
        Me.chkDB.TabIndex = 0
        Me.chkDB.Text = "物件種類の設定を行う"
        '
        'openMentForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(362, 203)
        Me.Controls.Add(Me.chkDB)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.selCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "openMentForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "物件の選択"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
