<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgOpen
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

#Region "フィールド使用のプロパティ"
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents selOff As System.Windows.Forms.RadioButton
    Friend WithEvents selOn As System.Windows.Forms.RadioButton
    Friend WithEvents grpTemplate As System.Windows.Forms.GroupBox
    Friend WithEvents lblSum4 As System.Windows.Forms.Label
    Friend WithEvents lblSum3 As System.Windows.Forms.Label
    Friend WithEvents lblSum2 As System.Windows.Forms.Label
    Friend WithEvents lblSum1 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents Tab1 As System.Windows.Forms.Label
    Friend WithEvents KindList As System.Windows.Forms.ComboBox
    Friend WithEvents lblSumName1 As System.Windows.Forms.Label
    Friend WithEvents lblSumName2 As System.Windows.Forms.Label
    Friend WithEvents lblSumName3 As System.Windows.Forms.Label
    Friend WithEvents lblSumName4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Tab3 As System.Windows.Forms.Label
    Friend WithEvents Tab2 As System.Windows.Forms.Label
#End Region

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.selOff = New System.Windows.Forms.RadioButton
        Me.selOn = New System.Windows.Forms.RadioButton
        Me.btnOpen = New System.Windows.Forms.Button
        Me.grpTemplate = New System.Windows.Forms.GroupBox
        Me.Tab3 = New System.Windows.Forms.Label
        Me.Tab2 = New System.Windows.Forms.Label
        Me.lblSumName4 = New System.Windows.Forms.Label
        Me.lblSumName3 = New System.Windows.Forms.Label
        Me.lblSumName2 = New System.Windows.Forms.Label
        Me.lblSumName1 = New System.Windows.Forms.Label
        Me.lblSum4 = New System.Windows.Forms.Label
        Me.lblSum3 = New System.Windows.Forms.Label
        Me.lblSum2 = New System.Windows.Forms.Label
        Me.lblSum1 = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.Line1 = New System.Windows.Forms.Label
        Me.Tab1 = New System.Windows.Forms.Label
        Me.KindList = New System.Windows.Forms.ComboBox
        Me.GroupBox7.SuspendLayout()
        Me.grpTemplate.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(600, 32)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 32)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "キャンセル"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.selOff)
        Me.GroupBox7.Controls.Add(Me.selOn)
        Me.GroupBox7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox7.Location = New System.Drawing.Point(24, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(456, 56)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "選択してください"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Yellow
        Me.Button1.Location = New System.Drawing.Point(352, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "自社情報登録"
        '
        'selOff
        '
        Me.selOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selOff.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selOff.ForeColor = System.Drawing.Color.Black
        Me.selOff.Location = New System.Drawing.Point(24, 24)
        Me.selOff.Name = "selOff"
        Me.selOff.Size = New System.Drawing.Size(144, 24)
        Me.selOff.TabIndex = 2
        Me.selOff.Text = "白紙から作成"
        '
        'selOn
        '
        Me.selOn.Checked = True
        Me.selOn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.selOn.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.selOn.ForeColor = System.Drawing.Color.Black
        Me.selOn.Location = New System.Drawing.Point(184, 24)
        Me.selOn.Name = "selOn"
        Me.selOn.Size = New System.Drawing.Size(168, 24)
        Me.selOn.TabIndex = 3
        Me.selOn.TabStop = True
        Me.selOn.Text = "ひな型を使って作成"
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.SystemColors.Control
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOpen.ForeColor = System.Drawing.Color.Black
        Me.btnOpen.Location = New System.Drawing.Point(496, 32)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(80, 32)
        Me.btnOpen.TabIndex = 5
        Me.btnOpen.Text = "開く"
        '
        'grpTemplate
        '
        Me.grpTemplate.Controls.Add(Me.Tab3)
        Me.grpTemplate.Controls.Add(Me.Tab2)
        Me.grpTemplate.Controls.Add(Me.lblSumName4)
        Me.grpTemplate.Controls.Add(Me.lblSumName3)
        Me.grpTemplate.Controls.Add(Me.lblSumName2)
        Me.grpTemplate.Controls.Add(Me.lblSumName1)
        Me.grpTemplate.Controls.Add(Me.lblSum4)
        Me.grpTemplate.Controls.Add(Me.lblSum3)
        Me.grpTemplate.Controls.Add(Me.lblSum2)
        Me.grpTemplate.Controls.Add(Me.lblSum1)
        Me.grpTemplate.Controls.Add(Me.HScrollBar1)
        Me.grpTemplate.Controls.Add(Me.Line1)
        Me.grpTemplate.Controls.Add(Me.Tab1)
        Me.grpTemplate.Controls.Add(Me.KindList)
        Me.grpTemplate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpTemplate.ForeColor = System.Drawing.Color.Yellow
        Me.grpTemplate.Location = New System.Drawing.Point(24, 88)
        Me.grpTemplate.Name = "grpTemplate"
        Me.grpTemplate.Size = New System.Drawing.Size(648, 536)
        Me.grpTemplate.TabIndex = 7
        Me.grpTemplate.TabStop = False
        Me.grpTemplate.Text = "ひな型選択"
        '
        'Tab3
        '
        Me.Tab3.AllowDrop = True
        Me.Tab3.BackColor = System.Drawing.Color.DarkGray
        Me.Tab3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tab3.ForeColor = System.Drawing.Color.Black
        Me.Tab3.Location = New System.Drawing.Point(184, 32)
        Me.Tab3.Name = "Tab3"
        Me.Tab3.Size = New System.Drawing.Size(80, 24)
        Me.Tab3.TabIndex = 66
        Me.Tab3.Text = "その他"
        Me.Tab3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tab2
        '
        Me.Tab2.AllowDrop = True
        Me.Tab2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Tab2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tab2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tab2.ForeColor = System.Drawing.Color.Black
        Me.Tab2.Location = New System.Drawing.Point(104, 32)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.Size = New System.Drawing.Size(80, 24)
        Me.Tab2.TabIndex = 65
        Me.Tab2.Text = "売買物件"
        Me.Tab2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSumName4
        '
        Me.lblSumName4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSumName4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSumName4.ForeColor = System.Drawing.Color.Black
        Me.lblSumName4.Location = New System.Drawing.Point(336, 304)
        Me.lblSumName4.Name = "lblSumName4"
        Me.lblSumName4.Size = New System.Drawing.Size(272, 16)
        Me.lblSumName4.TabIndex = 64
        Me.lblSumName4.Text = "Labe4"
        '
        'lblSumName3
        '
        Me.lblSumName3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSumName3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSumName3.ForeColor = System.Drawing.Color.Black
        Me.lblSumName3.Location = New System.Drawing.Point(40, 304)
        Me.lblSumName3.Name = "lblSumName3"
        Me.lblSumName3.Size = New System.Drawing.Size(272, 16)
        Me.lblSumName3.TabIndex = 63
        Me.lblSumName3.Text = "Labe3"
        '
        'lblSumName2
        '
        Me.lblSumName2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSumName2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSumName2.ForeColor = System.Drawing.Color.Black
        Me.lblSumName2.Location = New System.Drawing.Point(336, 80)
        Me.lblSumName2.Name = "lblSumName2"
        Me.lblSumName2.Size = New System.Drawing.Size(272, 16)
        Me.lblSumName2.TabIndex = 62
        Me.lblSumName2.Text = "Labe2"
        '
        'lblSumName1
        '
        Me.lblSumName1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSumName1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSumName1.ForeColor = System.Drawing.Color.Black
        Me.lblSumName1.Location = New System.Drawing.Point(40, 80)
        Me.lblSumName1.Name = "lblSumName1"
        Me.lblSumName1.Size = New System.Drawing.Size(272, 16)
        Me.lblSumName1.TabIndex = 61
        Me.lblSumName1.Text = "Label1"
        '
        'lblSum4
        '
        Me.lblSum4.BackColor = System.Drawing.Color.White
        Me.lblSum4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSum4.ForeColor = System.Drawing.Color.Blue
        Me.lblSum4.Location = New System.Drawing.Point(336, 320)
        Me.lblSum4.Name = "lblSum4"
        Me.lblSum4.Size = New System.Drawing.Size(272, 200)
        Me.lblSum4.TabIndex = 60
        '
        'lblSum3
        '
        Me.lblSum3.AllowDrop = True
        Me.lblSum3.BackColor = System.Drawing.Color.White
        Me.lblSum3.CausesValidation = False
        Me.lblSum3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSum3.ForeColor = System.Drawing.Color.Blue
        Me.lblSum3.Location = New System.Drawing.Point(40, 320)
        Me.lblSum3.Name = "lblSum3"
        Me.lblSum3.Size = New System.Drawing.Size(272, 200)
        Me.lblSum3.TabIndex = 59
        '
        'lblSum2
        '
        Me.lblSum2.BackColor = System.Drawing.Color.White
        Me.lblSum2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSum2.ForeColor = System.Drawing.Color.Black
        Me.lblSum2.Location = New System.Drawing.Point(336, 96)
        Me.lblSum2.Name = "lblSum2"
        Me.lblSum2.Size = New System.Drawing.Size(272, 200)
        Me.lblSum2.TabIndex = 57
        '
        'lblSum1
        '
        Me.lblSum1.BackColor = System.Drawing.Color.White
        Me.lblSum1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSum1.ForeColor = System.Drawing.Color.Blue
        Me.lblSum1.Location = New System.Drawing.Point(40, 96)
        Me.lblSum1.Name = "lblSum1"
        Me.lblSum1.Size = New System.Drawing.Size(272, 200)
        Me.lblSum1.TabIndex = 55
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 4
        Me.HScrollBar1.Location = New System.Drawing.Point(576, 56)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(32, 16)
        Me.HScrollBar1.SmallChange = 4
        Me.HScrollBar1.TabIndex = 49
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Line1.Location = New System.Drawing.Point(24, 56)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(600, 472)
        Me.Line1.TabIndex = 52
        Me.Line1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tab1
        '
        Me.Tab1.AllowDrop = True
        Me.Tab1.BackColor = System.Drawing.Color.DarkGray
        Me.Tab1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tab1.ForeColor = System.Drawing.Color.Black
        Me.Tab1.Location = New System.Drawing.Point(24, 32)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(80, 24)
        Me.Tab1.TabIndex = 50
        Me.Tab1.Text = "賃貸物件"
        Me.Tab1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KindList
        '
        Me.KindList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KindList.Location = New System.Drawing.Point(416, 32)
        Me.KindList.Name = "KindList"
        Me.KindList.Size = New System.Drawing.Size(208, 24)
        Me.KindList.TabIndex = 48
        '
        'dlgOpen
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(694, 639)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpTemplate)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dlgOpen"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "図面ひな型選択"
        Me.TopMost = True
        Me.GroupBox7.ResumeLayout(False)
        Me.grpTemplate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
