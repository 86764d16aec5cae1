Partial Class setTextInfo
#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupCosei As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents selFontStyle As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents selList As System.Windows.Forms.ComboBox
    Friend WithEvents btnSelList As System.Windows.Forms.Button
    Friend WithEvents btnDelList As System.Windows.Forms.Button
    Friend WithEvents chkEntList As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents selFont As System.Windows.Forms.ComboBox
    Friend WithEvents selFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents SelAlign2 As System.Windows.Forms.RadioButton
    Friend WithEvents SelAlign1 As System.Windows.Forms.RadioButton
    Friend WithEvents SelAlign4 As System.Windows.Forms.RadioButton
    Friend WithEvents SelAlign3 As System.Windows.Forms.RadioButton
    Friend WithEvents selPos3 As System.Windows.Forms.RadioButton
    Friend WithEvents selPos2 As System.Windows.Forms.RadioButton
    Friend WithEvents selPos1 As System.Windows.Forms.RadioButton
    Friend WithEvents TargetText As System.Windows.Forms.TextBox
    Friend WithEvents FontTate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SelValign3 As System.Windows.Forms.RadioButton
    Friend WithEvents SelValign2 As System.Windows.Forms.RadioButton
    Friend WithEvents SelValign1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents selDbColumn As System.Windows.Forms.ComboBox
    Friend WithEvents DspFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents selDbColChk As System.Windows.Forms.ComboBox
    Friend WithEvents butStation As System.Windows.Forms.Button

    ' メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    ' Windows フォーム デザイナを使用して変更できます。  
    ' コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TargetText = New System.Windows.Forms.TextBox
        Me.GroupCosei = New System.Windows.Forms.GroupBox
        Me.selPos3 = New System.Windows.Forms.RadioButton
        Me.selPos2 = New System.Windows.Forms.RadioButton
        Me.selPos1 = New System.Windows.Forms.RadioButton
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SelAlign4 = New System.Windows.Forms.RadioButton
        Me.SelAlign3 = New System.Windows.Forms.RadioButton
        Me.SelAlign2 = New System.Windows.Forms.RadioButton
        Me.SelAlign1 = New System.Windows.Forms.RadioButton
        Me.FontTate = New System.Windows.Forms.CheckBox
        Me.selFont = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.selFontStyle = New System.Windows.Forms.ListBox
        Me.selFontSize = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.selList = New System.Windows.Forms.ComboBox
        Me.btnSelList = New System.Windows.Forms.Button
        Me.btnDelList = New System.Windows.Forms.Button
        Me.chkEntList = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SelValign3 = New System.Windows.Forms.RadioButton
        Me.SelValign2 = New System.Windows.Forms.RadioButton
        Me.SelValign1 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.selDbColChk = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.DspFormat = New System.Windows.Forms.ComboBox
        Me.selDbColumn = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butStation = New System.Windows.Forms.Button
        Me.GroupCosei.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TargetText
        '
        Me.TargetText.AcceptsReturn = True
        Me.TargetText.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TargetText.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TargetText.Location = New System.Drawing.Point(8, 8)
        Me.TargetText.Multiline = True
        Me.TargetText.Name = "TargetText"
        Me.TargetText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TargetText.Size = New System.Drawing.Size(424, 80)
        Me.TargetText.TabIndex = 0
        Me.TargetText.Text = ""
        '
        'GroupCosei
        '
        Me.GroupCosei.Controls.Add(Me.selPos3)
        Me.GroupCosei.Controls.Add(Me.selPos2)
        Me.GroupCosei.Controls.Add(Me.selPos1)
        Me.GroupCosei.Location = New System.Drawing.Point(264, 176)
        Me.GroupCosei.Name = "GroupCosei"
        Me.GroupCosei.Size = New System.Drawing.Size(160, 88)
        Me.GroupCosei.TabIndex = 7
        Me.GroupCosei.TabStop = False
        Me.GroupCosei.Text = "文字大きさの調整"
        '
        'selPos3
        '
        Me.selPos3.Location = New System.Drawing.Point(16, 64)
        Me.selPos3.Name = "selPos3"
        Me.selPos3.Size = New System.Drawing.Size(128, 16)
        Me.selPos3.TabIndex = 2
        Me.selPos3.Text = "範囲内で折り返す"
        Me.selPos3.Visible = False
        '
        'selPos2
        '
        Me.selPos2.Location = New System.Drawing.Point(16, 40)
        Me.selPos2.Name = "selPos2"
        Me.selPos2.Size = New System.Drawing.Size(128, 16)
        Me.selPos2.TabIndex = 1
        Me.selPos2.Text = "範囲に合わせる"
        '
        'selPos1
        '
        Me.selPos1.Location = New System.Drawing.Point(16, 16)
        Me.selPos1.Name = "selPos1"
        Me.selPos1.Size = New System.Drawing.Size(128, 16)
        Me.selPos1.TabIndex = 0
        Me.selPos1.Text = "調整なし"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSave.Location = New System.Drawing.Point(272, 376)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 40)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "保存"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SelAlign4)
        Me.GroupBox1.Controls.Add(Me.SelAlign3)
        Me.GroupBox1.Controls.Add(Me.SelAlign2)
        Me.GroupBox1.Controls.Add(Me.SelAlign1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(112, 88)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "文字のヨコ配置"
        '
        'SelAlign4
        '
        Me.SelAlign4.Location = New System.Drawing.Point(16, 64)
        Me.SelAlign4.Name = "SelAlign4"
        Me.SelAlign4.Size = New System.Drawing.Size(80, 16)
        Me.SelAlign4.TabIndex = 3
        Me.SelAlign4.Text = "均等割付"
        Me.SelAlign4.Visible = False
        '
        'SelAlign3
        '
        Me.SelAlign3.Location = New System.Drawing.Point(16, 48)
        Me.SelAlign3.Name = "SelAlign3"
        Me.SelAlign3.Size = New System.Drawing.Size(80, 16)
        Me.SelAlign3.TabIndex = 2
        Me.SelAlign3.Text = "右揃え"
        '
        'SelAlign2
        '
        Me.SelAlign2.Location = New System.Drawing.Point(16, 32)
        Me.SelAlign2.Name = "SelAlign2"
        Me.SelAlign2.Size = New System.Drawing.Size(80, 16)
        Me.SelAlign2.TabIndex = 1
        Me.SelAlign2.Text = "中央揃え"
        '
        'SelAlign1
        '
        Me.SelAlign1.Location = New System.Drawing.Point(16, 16)
        Me.SelAlign1.Name = "SelAlign1"
        Me.SelAlign1.Size = New System.Drawing.Size(80, 16)
        Me.SelAlign1.TabIndex = 0
        Me.SelAlign1.Text = "左揃え"
        '
        'FontTate
        '
        Me.FontTate.Location = New System.Drawing.Point(56, 152)
        Me.FontTate.Name = "FontTate"
        Me.FontTate.Size = New System.Drawing.Size(104, 16)
        Me.FontTate.TabIndex = 6
        Me.FontTate.Text = "縦書きにする"
        '
        'selFont
        '
        Me.selFont.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFont.Location = New System.Drawing.Point(56, 120)
        Me.selFont.Name = "selFont"
        Me.selFont.Size = New System.Drawing.Size(160, 21)
        Me.selFont.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "フォント"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(216, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "スタイル"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(336, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "サイズ"
        '
        'selFontStyle
        '
        Me.selFontStyle.ItemHeight = 12
        Me.selFontStyle.Location = New System.Drawing.Point(264, 120)
        Me.selFontStyle.Name = "selFontStyle"
        Me.selFontStyle.Size = New System.Drawing.Size(64, 52)
        Me.selFontStyle.TabIndex = 3
        '
        'selFontSize
        '
        Me.selFontSize.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selFontSize.Location = New System.Drawing.Point(376, 120)
        Me.selFontSize.Name = "selFontSize"
        Me.selFontSize.Size = New System.Drawing.Size(52, 20)
        Me.selFontSize.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "再利用できるテキスト"
        '
        'selList
        '
        Me.selList.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selList.Location = New System.Drawing.Point(8, 296)
        Me.selList.Name = "selList"
        Me.selList.Size = New System.Drawing.Size(256, 21)
        Me.selList.TabIndex = 8
        '
        'btnSelList
        '
        Me.btnSelList.BackColor = System.Drawing.Color.Silver
        Me.btnSelList.Location = New System.Drawing.Point(264, 296)
        Me.btnSelList.Name = "btnSelList"
        Me.btnSelList.Size = New System.Drawing.Size(56, 24)
        Me.btnSelList.TabIndex = 9
        Me.btnSelList.Text = "再利用"
        '
        'btnDelList
        '
        Me.btnDelList.BackColor = System.Drawing.Color.Silver
        Me.btnDelList.Location = New System.Drawing.Point(328, 296)
        Me.btnDelList.Name = "btnDelList"
        Me.btnDelList.Size = New System.Drawing.Size(48, 24)
        Me.btnDelList.TabIndex = 10
        Me.btnDelList.Text = "削除"
        '
        'chkEntList
        '
        Me.chkEntList.Location = New System.Drawing.Point(312, 96)
        Me.chkEntList.Name = "chkEntList"
        Me.chkEntList.Size = New System.Drawing.Size(120, 16)
        Me.chkEntList.TabIndex = 1
        Me.chkEntList.Text = "再利用リストに登録"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(360, 376)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 40)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "キャンセル"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SelValign3)
        Me.GroupBox2.Controls.Add(Me.SelValign2)
        Me.GroupBox2.Controls.Add(Me.SelValign1)
        Me.GroupBox2.Location = New System.Drawing.Point(136, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(112, 88)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "文字のタテ配置"
        '
        'SelValign3
        '
        Me.SelValign3.Location = New System.Drawing.Point(16, 64)
        Me.SelValign3.Name = "SelValign3"
        Me.SelValign3.Size = New System.Drawing.Size(88, 16)
        Me.SelValign3.TabIndex = 2
        Me.SelValign3.Text = "下側"
        '
        'SelValign2
        '
        Me.SelValign2.Location = New System.Drawing.Point(16, 40)
        Me.SelValign2.Name = "SelValign2"
        Me.SelValign2.Size = New System.Drawing.Size(88, 16)
        Me.SelValign2.TabIndex = 1
        Me.SelValign2.Text = "中央"
        '
        'SelValign1
        '
        Me.SelValign1.Location = New System.Drawing.Point(16, 16)
        Me.SelValign1.Name = "SelValign1"
        Me.SelValign1.Size = New System.Drawing.Size(88, 16)
        Me.SelValign1.TabIndex = 0
        Me.SelValign1.Text = "上側"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.selDbColChk)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.DspFormat)
        Me.GroupBox3.Controls.Add(Me.selDbColumn)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(8, 328)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(256, 96)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ＤＢ"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 24)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "選択項目"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'selDbColChk
        '
        Me.selDbColChk.Enabled = False
        Me.selDbColChk.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selDbColChk.Location = New System.Drawing.Point(64, 64)
        Me.selDbColChk.Name = "selDbColChk"
        Me.selDbColChk.Size = New System.Drawing.Size(184, 21)
        Me.selDbColChk.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 24)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "表示形式"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DspFormat
        '
        Me.DspFormat.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DspFormat.Location = New System.Drawing.Point(64, 32)
        Me.DspFormat.Name = "DspFormat"
        Me.DspFormat.Size = New System.Drawing.Size(184, 21)
        Me.DspFormat.TabIndex = 1
        '
        'selDbColumn
        '
        Me.selDbColumn.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selDbColumn.Location = New System.Drawing.Point(64, 8)
        Me.selDbColumn.Name = "selDbColumn"
        Me.selDbColumn.Size = New System.Drawing.Size(184, 21)
        Me.selDbColumn.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ＤＢ項目"
        '
        'butStation
        '
        Me.butStation.BackColor = System.Drawing.Color.Silver
        Me.butStation.Enabled = False
        Me.butStation.Location = New System.Drawing.Point(272, 336)
        Me.butStation.Name = "butStation"
        Me.butStation.Size = New System.Drawing.Size(80, 24)
        Me.butStation.TabIndex = 12
        Me.butStation.Text = "駅名"
        '
        'setTextInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(442, 427)
        Me.Controls.Add(Me.butStation)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkEntList)
        Me.Controls.Add(Me.btnDelList)
        Me.Controls.Add(Me.btnSelList)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.selList)
        Me.Controls.Add(Me.selFontSize)
        Me.Controls.Add(Me.selFontStyle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TargetText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.selFont)
        Me.Controls.Add(Me.FontTate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupCosei)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setTextInfo"
        Me.Text = "文字の設定"
        Me.TopMost = True
        Me.GroupCosei.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
