Partial Class selTg
    Inherits SuperLinks

#Region " Windows フォーム デザイナで生成されたコード "

    'ﾌｫｰﾑ ｵｰﾊﾞｰﾗｲﾄﾞは、ｺﾝﾎﾟｰﾈﾝﾄ一覧を ﾀｲﾌﾟには破棄しないようにします。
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

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblSum1 As System.Windows.Forms.Label
    Friend WithEvents lblSum2 As System.Windows.Forms.Label
    Friend WithEvents lblSum3 As System.Windows.Forms.Label
    Friend WithEvents lblSum4 As System.Windows.Forms.Label
    Friend WithEvents lblSum5 As System.Windows.Forms.Label
    Friend WithEvents lblSum6 As System.Windows.Forms.Label
    Friend WithEvents lblSum7 As System.Windows.Forms.Label
    Friend WithEvents lblSum8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Line1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblSum1 = New System.Windows.Forms.Label
        Me.lblSum2 = New System.Windows.Forms.Label
        Me.lblSum3 = New System.Windows.Forms.Label
        Me.lblSum4 = New System.Windows.Forms.Label
        Me.lblSum5 = New System.Windows.Forms.Label
        Me.lblSum6 = New System.Windows.Forms.Label
        Me.lblSum7 = New System.Windows.Forms.Label
        Me.lblSum8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Line1.Location = New System.Drawing.Point(0, -4)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(408, 208)
        Me.Line1.TabIndex = 9
        Me.Line1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(464, 168)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 28)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        '
        'lblSum1
        '
        Me.lblSum1.Location = New System.Drawing.Point(108, 8)
        Me.lblSum1.Name = "lblSum1"
        Me.lblSum1.Size = New System.Drawing.Size(88, 88)
        Me.lblSum1.TabIndex = 15
        '
        'lblSum2
        '
        Me.lblSum2.Location = New System.Drawing.Point(208, 8)
        Me.lblSum2.Name = "lblSum2"
        Me.lblSum2.Size = New System.Drawing.Size(88, 88)
        Me.lblSum2.TabIndex = 16
        '
        'lblSum3
        '
        Me.lblSum3.AllowDrop = True
        Me.lblSum3.CausesValidation = False
        Me.lblSum3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSum3.Location = New System.Drawing.Point(308, 8)
        Me.lblSum3.Name = "lblSum3"
        Me.lblSum3.Size = New System.Drawing.Size(88, 88)
        Me.lblSum3.TabIndex = 17
        '
        'lblSum4
        '
        Me.lblSum4.Location = New System.Drawing.Point(308, 108)
        Me.lblSum4.Name = "lblSum4"
        Me.lblSum4.Size = New System.Drawing.Size(88, 88)
        Me.lblSum4.TabIndex = 18
        '
        'lblSum5
        '
        Me.lblSum5.Location = New System.Drawing.Point(208, 108)
        Me.lblSum5.Name = "lblSum5"
        Me.lblSum5.Size = New System.Drawing.Size(88, 88)
        Me.lblSum5.TabIndex = 19
        '
        'lblSum6
        '
        Me.lblSum6.Location = New System.Drawing.Point(108, 108)
        Me.lblSum6.Name = "lblSum6"
        Me.lblSum6.Size = New System.Drawing.Size(88, 88)
        Me.lblSum6.TabIndex = 20
        '
        'lblSum7
        '
        Me.lblSum7.Location = New System.Drawing.Point(8, 108)
        Me.lblSum7.Name = "lblSum7"
        Me.lblSum7.Size = New System.Drawing.Size(88, 88)
        Me.lblSum7.TabIndex = 21
        '
        'lblSum8
        '
        Me.lblSum8.Location = New System.Drawing.Point(8, 8)
        Me.lblSum8.Name = "lblSum8"
        Me.lblSum8.Size = New System.Drawing.Size(88, 88)
        Me.lblSum8.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(188, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 12)
        Me.Label1.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(288, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(104, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(204, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 12)
        Me.Label4.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(408, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 84)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "赤のマークの位置を基準としてクリックしてください"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(88, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(88, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(304, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 12)
        Me.Label8.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(304, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 12)
        Me.Label9.TabIndex = 31
        '
        'selTg
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(546, 203)
        Me.Controls.Add(Me.lblSum7)
        Me.Controls.Add(Me.lblSum8)
        Me.Controls.Add(Me.lblSum4)
        Me.Controls.Add(Me.lblSum3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSum2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSum1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSum5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSum6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Line1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "selTg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "建具の選択"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
