Option Strict Off
Option Explicit On 

Partial Class setLicenseId
    Inherits System.Windows.Forms.Form

    'Form は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナのサポートに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents systemId As System.Windows.Forms.TextBox
    Friend WithEvents HpButton As System.Windows.Forms.Button
    Friend WithEvents comment As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents licenseId As System.Windows.Forms.TextBox
    Friend WithEvents commentMode As System.Windows.Forms.Label
    Friend WithEvents Box1 As System.Windows.Forms.GroupBox
    Friend WithEvents Id3 As System.Windows.Forms.TextBox
    Friend WithEvents Id2 As System.Windows.Forms.TextBox
    Friend WithEvents Id1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents 画面説明ラベル As System.Windows.Forms.Label
    Friend WithEvents V3Button As System.Windows.Forms.Button
    Friend WithEvents Id4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents InstDate As System.Windows.Forms.Label
    Friend WithEvents RemoteButton As System.Windows.Forms.Button
    Friend WithEvents LoginId As System.Windows.Forms.TextBox
    Friend WithEvents UserButton As System.Windows.Forms.Button
    Friend WithEvents Pwd As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.OKButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.comment = New System.Windows.Forms.Label
        Me.systemId = New System.Windows.Forms.TextBox
        Me.HpButton = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.licenseId = New System.Windows.Forms.TextBox
        Me.commentMode = New System.Windows.Forms.Label
        Me.Box1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Id4 = New System.Windows.Forms.TextBox
        Me.Id3 = New System.Windows.Forms.TextBox
        Me.Id2 = New System.Windows.Forms.TextBox
        Me.Id1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.画面説明ラベル = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSupport = New System.Windows.Forms.Label
        Me.V3Button = New System.Windows.Forms.Button
        Me.InstDate = New System.Windows.Forms.Label
        Me.RemoteButton = New System.Windows.Forms.Button
        Me.UserButton = New System.Windows.Forms.Button
        Me.LoginId = New System.Windows.Forms.TextBox
        Me.Pwd = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.Box1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "システムＩＤ："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OKButton.Location = New System.Drawing.Point(192, 320)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(88, 24)
        Me.OKButton.TabIndex = 4
        Me.OKButton.Text = "登録する"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(288, 320)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(88, 24)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Text = "登録しない"
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'comment
        '
        Me.comment.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.comment.ForeColor = System.Drawing.Color.Black
        Me.comment.Location = New System.Drawing.Point(16, 40)
        Me.comment.Name = "comment"
        Me.comment.Size = New System.Drawing.Size(360, 48)
        Me.comment.TabIndex = 11
        Me.comment.Text = "ライセンスＩＤを取得し、３つの空欄に入力してください"
        '
        'systemId
        '
        Me.systemId.BackColor = System.Drawing.Color.Silver
        Me.systemId.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.systemId.Location = New System.Drawing.Point(88, 168)
        Me.systemId.MaxLength = 4
        Me.systemId.Name = "systemId"
        Me.systemId.ReadOnly = True
        Me.systemId.Size = New System.Drawing.Size(288, 23)
        Me.systemId.TabIndex = 12
        Me.systemId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HpButton
        '
        Me.HpButton.BackColor = System.Drawing.SystemColors.Control
        Me.HpButton.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HpButton.ForeColor = System.Drawing.Color.Blue
        Me.HpButton.Location = New System.Drawing.Point(88, 132)
        Me.HpButton.Name = "HpButton"
        Me.HpButton.Size = New System.Drawing.Size(288, 32)
        Me.HpButton.TabIndex = 7
        Me.HpButton.Text = "ライセンスＩＤ発行サイトを表示"
        Me.HpButton.UseVisualStyleBackColor = False
        Me.HpButton.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(8, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 24)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "登録済みライセンスＩＤ："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'licenseId
        '
        Me.licenseId.BackColor = System.Drawing.Color.Silver
        Me.licenseId.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.licenseId.Location = New System.Drawing.Point(176, 192)
        Me.licenseId.MaxLength = 4
        Me.licenseId.Name = "licenseId"
        Me.licenseId.ReadOnly = True
        Me.licenseId.Size = New System.Drawing.Size(200, 23)
        Me.licenseId.TabIndex = 15
        '
        'commentMode
        '
        Me.commentMode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.commentMode.ForeColor = System.Drawing.Color.Red
        Me.commentMode.Location = New System.Drawing.Point(8, 8)
        Me.commentMode.Name = "commentMode"
        Me.commentMode.Size = New System.Drawing.Size(376, 23)
        Me.commentMode.TabIndex = 16
        Me.commentMode.Text = "●"
        '
        'Box1
        '
        Me.Box1.Controls.Add(Me.Label2)
        Me.Box1.Controls.Add(Me.Id4)
        Me.Box1.Controls.Add(Me.Id3)
        Me.Box1.Controls.Add(Me.Id2)
        Me.Box1.Controls.Add(Me.Id1)
        Me.Box1.Controls.Add(Me.Label4)
        Me.Box1.Controls.Add(Me.Label3)
        Me.Box1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Box1.ForeColor = System.Drawing.Color.Blue
        Me.Box1.Location = New System.Drawing.Point(8, 232)
        Me.Box1.Name = "Box1"
        Me.Box1.Size = New System.Drawing.Size(368, 56)
        Me.Box1.TabIndex = 17
        Me.Box1.TabStop = False
        Me.Box1.Text = "ライセンスＩＤを入力"
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label2.Location = New System.Drawing.Point(248, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "－"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Id4
        '
        Me.Id4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Id4.Location = New System.Drawing.Point(264, 24)
        Me.Id4.MaxLength = 6
        Me.Id4.Name = "Id4"
        Me.Id4.Size = New System.Drawing.Size(88, 23)
        Me.Id4.TabIndex = 13
        '
        'Id3
        '
        Me.Id3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Id3.Location = New System.Drawing.Point(184, 24)
        Me.Id3.MaxLength = 4
        Me.Id3.Name = "Id3"
        Me.Id3.Size = New System.Drawing.Size(64, 23)
        Me.Id3.TabIndex = 3
        '
        'Id2
        '
        Me.Id2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Id2.Location = New System.Drawing.Point(104, 24)
        Me.Id2.MaxLength = 4
        Me.Id2.Name = "Id2"
        Me.Id2.Size = New System.Drawing.Size(64, 23)
        Me.Id2.TabIndex = 2
        '
        'Id1
        '
        Me.Id1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Id1.Location = New System.Drawing.Point(24, 24)
        Me.Id1.MaxLength = 4
        Me.Id1.Name = "Id1"
        Me.Id1.Size = New System.Drawing.Size(64, 23)
        Me.Id1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label4.Location = New System.Drawing.Point(168, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "－"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(88, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 24)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "－"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '画面説明ラベル
        '
        Me.画面説明ラベル.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.画面説明ラベル.ForeColor = System.Drawing.Color.Blue
        Me.画面説明ラベル.Location = New System.Drawing.Point(16, 352)
        Me.画面説明ラベル.Name = "画面説明ラベル"
        Me.画面説明ラベル.Size = New System.Drawing.Size(360, 16)
        Me.画面説明ラベル.TabIndex = 18
        Me.画面説明ラベル.Text = "※こちらはご購入登録画面です。"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 376)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(352, 24)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "パソコンの故障などにより、登録変更される場合は必ずサポートセンターまで連絡下さい。"
        '
        'lblSupport
        '
        Me.lblSupport.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSupport.Location = New System.Drawing.Point(32, 440)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(336, 16)
        Me.lblSupport.TabIndex = 20
        Me.lblSupport.Text = "サポートセンター TEL 03-0000-0000"
        Me.lblSupport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'V3Button
        '
        Me.V3Button.BackColor = System.Drawing.SystemColors.Control
        Me.V3Button.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.V3Button.ForeColor = System.Drawing.Color.Blue
        Me.V3Button.Location = New System.Drawing.Point(88, 96)
        Me.V3Button.Name = "V3Button"
        Me.V3Button.Size = New System.Drawing.Size(288, 32)
        Me.V3Button.TabIndex = 6
        Me.V3Button.Text = "SUPERLinksVer3 C21製品版（チラシ作成）"
        Me.V3Button.UseVisualStyleBackColor = False
        Me.V3Button.Visible = False
        '
        'InstDate
        '
        Me.InstDate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InstDate.ForeColor = System.Drawing.Color.SlateGray
        Me.InstDate.Location = New System.Drawing.Point(16, 296)
        Me.InstDate.Name = "InstDate"
        Me.InstDate.Size = New System.Drawing.Size(216, 16)
        Me.InstDate.TabIndex = 23
        '
        'RemoteButton
        '
        Me.RemoteButton.BackColor = System.Drawing.SystemColors.Control
        Me.RemoteButton.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RemoteButton.ForeColor = System.Drawing.Color.Blue
        Me.RemoteButton.Location = New System.Drawing.Point(24, 408)
        Me.RemoteButton.Name = "RemoteButton"
        Me.RemoteButton.Size = New System.Drawing.Size(104, 24)
        Me.RemoteButton.TabIndex = 8
        Me.RemoteButton.Text = "遠隔サポート"
        Me.RemoteButton.UseVisualStyleBackColor = False
        '
        'UserButton
        '
        Me.UserButton.BackColor = System.Drawing.SystemColors.Control
        Me.UserButton.ForeColor = System.Drawing.Color.Blue
        Me.UserButton.Location = New System.Drawing.Point(384, 8)
        Me.UserButton.Name = "UserButton"
        Me.UserButton.Size = New System.Drawing.Size(192, 24)
        Me.UserButton.TabIndex = 25
        Me.UserButton.Text = "ユーザー登録・ライセンス取得"
        Me.UserButton.UseVisualStyleBackColor = False
        '
        'LoginId
        '
        Me.LoginId.Location = New System.Drawing.Point(801, 8)
        Me.LoginId.Name = "LoginId"
        Me.LoginId.Size = New System.Drawing.Size(77, 19)
        Me.LoginId.TabIndex = 26
        '
        'Pwd
        '
        Me.Pwd.Location = New System.Drawing.Point(897, 8)
        Me.Pwd.Name = "Pwd"
        Me.Pwd.Size = New System.Drawing.Size(93, 19)
        Me.Pwd.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(881, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "/"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(657, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 24)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "ユーザーＩＤ／パスワード　："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(384, 38)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(606, 526)
        Me.WebBrowser1.TabIndex = 32
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(384, 314)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScrollBarsEnabled = False
        Me.WebBrowser2.Size = New System.Drawing.Size(250, 250)
        Me.WebBrowser2.TabIndex = 33
        '
        'setLicenseId
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Tan
        Me.ClientSize = New System.Drawing.Size(1002, 576)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Pwd)
        Me.Controls.Add(Me.LoginId)
        Me.Controls.Add(Me.licenseId)
        Me.Controls.Add(Me.systemId)
        Me.Controls.Add(Me.UserButton)
        Me.Controls.Add(Me.RemoteButton)
        Me.Controls.Add(Me.InstDate)
        Me.Controls.Add(Me.V3Button)
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.画面説明ラベル)
        Me.Controls.Add(Me.Box1)
        Me.Controls.Add(Me.commentMode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.HpButton)
        Me.Controls.Add(Me.comment)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebBrowser2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setLicenseId"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンスＩＤ登録"
        Me.Box1.ResumeLayout(False)
        Me.Box1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
