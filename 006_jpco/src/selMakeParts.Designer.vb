Partial Class selMakeParts
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナによって生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnTG As System.Windows.Forms.Button
    Friend WithEvents BtnJs As System.Windows.Forms.Button
    Friend WithEvents BtnMake As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnRoom1 As System.Windows.Forms.Button
    Friend WithEvents BtnRoom2 As System.Windows.Forms.Button
    Friend WithEvents BtnRoom3 As System.Windows.Forms.Button
    Friend WithEvents BtnRoom4 As System.Windows.Forms.Button
    Friend WithEvents BtnRoom5 As System.Windows.Forms.Button
    Friend WithEvents BtnRoom6 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label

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

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BtnRoom1 = New System.Windows.Forms.Button
        Me.BtnTG = New System.Windows.Forms.Button
        Me.BtnJs = New System.Windows.Forms.Button
        Me.BtnMake = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnUpdate = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnRoom2 = New System.Windows.Forms.Button
        Me.BtnRoom3 = New System.Windows.Forms.Button
        Me.BtnRoom4 = New System.Windows.Forms.Button
        Me.BtnRoom5 = New System.Windows.Forms.Button
        Me.BtnRoom6 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'BtnRoom1
        '
        Me.BtnRoom1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom1.Location = New System.Drawing.Point(344, 40)
        Me.BtnRoom1.Name = "BtnRoom1"
        Me.BtnRoom1.Size = New System.Drawing.Size(80, 24)
        Me.BtnRoom1.TabIndex = 5
        Me.BtnRoom1.Text = "部屋【和室】"
        Me.BtnRoom1.Visible = False
        '
        'BtnTG
        '
        Me.BtnTG.BackColor = System.Drawing.Color.Khaki
        Me.BtnTG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnTG.Location = New System.Drawing.Point(56, 104)
        Me.BtnTG.Name = "BtnTG"
        Me.BtnTG.Size = New System.Drawing.Size(80, 24)
        Me.BtnTG.TabIndex = 8
        Me.BtnTG.Text = "建具"
        '
        'BtnJs
        '
        Me.BtnJs.BackColor = System.Drawing.Color.Thistle
        Me.BtnJs.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnJs.Location = New System.Drawing.Point(136, 104)
        Me.BtnJs.Name = "BtnJs"
        Me.BtnJs.Size = New System.Drawing.Size(88, 24)
        Me.BtnJs.TabIndex = 9
        Me.BtnJs.Text = "住宅設備"
        '
        'BtnMake
        '
        Me.BtnMake.BackColor = System.Drawing.Color.LightSalmon
        Me.BtnMake.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMake.Location = New System.Drawing.Point(312, 104)
        Me.BtnMake.Name = "BtnMake"
        Me.BtnMake.Size = New System.Drawing.Size(88, 24)
        Me.BtnMake.TabIndex = 10
        Me.BtnMake.Text = "共通部品"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "■　新規に自作部品を作成する場合、作成する部品種類のボタンを押してください"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "■　登録済み部品を使用して自作部品を作成する場合、｢修正｣ボタンを"
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.Silver
        Me.BtnUpdate.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnUpdate.Location = New System.Drawing.Point(56, 184)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(56, 24)
        Me.BtnUpdate.TabIndex = 11
        Me.BtnUpdate.Text = "修正"
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(384, 200)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(56, 24)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "戻る"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 40)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "キャンバスが開いたら修正する部品を選択挿入してください"
        '
        'BtnRoom2
        '
        Me.BtnRoom2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom2.Location = New System.Drawing.Point(56, 40)
        Me.BtnRoom2.Name = "BtnRoom2"
        Me.BtnRoom2.Size = New System.Drawing.Size(80, 24)
        Me.BtnRoom2.TabIndex = 2
        Me.BtnRoom2.Text = "部屋【洋室】"
        '
        'BtnRoom3
        '
        Me.BtnRoom3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom3.Location = New System.Drawing.Point(224, 40)
        Me.BtnRoom3.Name = "BtnRoom3"
        Me.BtnRoom3.Size = New System.Drawing.Size(88, 24)
        Me.BtnRoom3.TabIndex = 4
        Me.BtnRoom3.Text = "部屋【水廻り】"
        '
        'BtnRoom4
        '
        Me.BtnRoom4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom4.Location = New System.Drawing.Point(136, 40)
        Me.BtnRoom4.Name = "BtnRoom4"
        Me.BtnRoom4.Size = New System.Drawing.Size(88, 24)
        Me.BtnRoom4.TabIndex = 3
        Me.BtnRoom4.Text = "部屋【ＬＤＫ】"
        '
        'BtnRoom5
        '
        Me.BtnRoom5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom5.Location = New System.Drawing.Point(56, 64)
        Me.BtnRoom5.Name = "BtnRoom5"
        Me.BtnRoom5.Size = New System.Drawing.Size(80, 24)
        Me.BtnRoom5.TabIndex = 6
        Me.BtnRoom5.Text = "部屋【収納】"
        '
        'BtnRoom6
        '
        Me.BtnRoom6.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.BtnRoom6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRoom6.Location = New System.Drawing.Point(136, 64)
        Me.BtnRoom6.Name = "BtnRoom6"
        Me.BtnRoom6.Size = New System.Drawing.Size(88, 24)
        Me.BtnRoom6.TabIndex = 7
        Me.BtnRoom6.Text = "部屋【その他】"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(32, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(376, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "押してください"
        '
        'selMakeParts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(458, 243)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnRoom6)
        Me.Controls.Add(Me.BtnRoom5)
        Me.Controls.Add(Me.BtnRoom4)
        Me.Controls.Add(Me.BtnRoom3)
        Me.Controls.Add(Me.BtnRoom2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnMake)
        Me.Controls.Add(Me.BtnJs)
        Me.Controls.Add(Me.BtnTG)
        Me.Controls.Add(Me.BtnRoom1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "selMakeParts"
        Me.Text = "部品の作成"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
