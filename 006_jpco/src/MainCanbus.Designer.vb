Partial Class MainCanbus
    Inherits SuperLinks

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents MenuEdit As System.Windows.Forms.ContextMenu
    Friend WithEvents Mark As System.Windows.Forms.Label
    Friend WithEvents inText As System.Windows.Forms.TextBox
    Friend WithEvents btnEntText As System.Windows.Forms.Button
    Friend WithEvents lX As System.Windows.Forms.Label
    Friend WithEvents lY As System.Windows.Forms.Label
    Friend WithEvents mnuDel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMapW As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallfree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallfreeX As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW0 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW1 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW3 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMapW4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDivName As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsPoll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsWall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsWallS As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsWallW As System.Windows.Forms.MenuItem
    Friend WithEvents mnuScale As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHeyaMarge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuM2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWallW3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnDraw As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnDrawOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPaint As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorFore As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorBack As System.Windows.Forms.MenuItem
    Friend WithEvents mnuColorLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRound As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReverse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRotate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFix As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupOff As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFront As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_90 As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_270 As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_180 As System.Windows.Forms.MenuItem
    Friend WithEvents REV_V As System.Windows.Forms.MenuItem
    Friend WithEvents REV_H As System.Windows.Forms.MenuItem
    Friend WithEvents ROT_FREE As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFixOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFixOff As System.Windows.Forms.MenuItem
    Friend WithEvents Partition1 As System.Windows.Forms.MenuItem
    Friend WithEvents Partition2 As System.Windows.Forms.MenuItem
    Friend WithEvents Partition3 As System.Windows.Forms.MenuItem
    Friend WithEvents Partition4 As System.Windows.Forms.MenuItem
    Friend WithEvents PartitionMap As System.Windows.Forms.MenuItem
    Friend WithEvents PartitionRoom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPosWall As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPosWallOn As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetPosWallOff As System.Windows.Forms.MenuItem

    'メモ:  以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainCanbus))
        Me.MenuEdit = New System.Windows.Forms.ContextMenu
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.mnuDel = New System.Windows.Forms.MenuItem
        Me.Partition1 = New System.Windows.Forms.MenuItem
        Me.mnuEditText = New System.Windows.Forms.MenuItem
        Me.mnuEditColor = New System.Windows.Forms.MenuItem
        Me.mnuColorFore = New System.Windows.Forms.MenuItem
        Me.mnuColorBack = New System.Windows.Forms.MenuItem
        Me.mnuColorLine = New System.Windows.Forms.MenuItem
        Me.mnuEditPaint = New System.Windows.Forms.MenuItem
        Me.Partition2 = New System.Windows.Forms.MenuItem
        Me.mnuEditLine = New System.Windows.Forms.MenuItem
        Me.mnuRound = New System.Windows.Forms.MenuItem
        Me.Partition3 = New System.Windows.Forms.MenuItem
        Me.mnuGroup = New System.Windows.Forms.MenuItem
        Me.mnuGroupOn = New System.Windows.Forms.MenuItem
        Me.mnuGroupOff = New System.Windows.Forms.MenuItem
        Me.mnuReverse = New System.Windows.Forms.MenuItem
        Me.mnuFront = New System.Windows.Forms.MenuItem
        Me.mnuBack = New System.Windows.Forms.MenuItem
        Me.Partition4 = New System.Windows.Forms.MenuItem
        Me.mnuRotate = New System.Windows.Forms.MenuItem
        Me.ROT_90 = New System.Windows.Forms.MenuItem
        Me.ROT_270 = New System.Windows.Forms.MenuItem
        Me.ROT_180 = New System.Windows.Forms.MenuItem
        Me.REV_V = New System.Windows.Forms.MenuItem
        Me.REV_H = New System.Windows.Forms.MenuItem
        Me.ROT_FREE = New System.Windows.Forms.MenuItem
        Me.mnuFix = New System.Windows.Forms.MenuItem
        Me.mnuFixOn = New System.Windows.Forms.MenuItem
        Me.mnuFixOff = New System.Windows.Forms.MenuItem
        Me.PartitionMap = New System.Windows.Forms.MenuItem
        Me.mnuMapW = New System.Windows.Forms.MenuItem
        Me.mnuMapW0 = New System.Windows.Forms.MenuItem
        Me.mnuMapW1 = New System.Windows.Forms.MenuItem
        Me.mnuMapW2 = New System.Windows.Forms.MenuItem
        Me.mnuMapW3 = New System.Windows.Forms.MenuItem
        Me.mnuMapW4 = New System.Windows.Forms.MenuItem
        Me.PartitionRoom = New System.Windows.Forms.MenuItem
        Me.mnuInsPoll = New System.Windows.Forms.MenuItem
        Me.mnuInsWall = New System.Windows.Forms.MenuItem
        Me.mnuInsWallS = New System.Windows.Forms.MenuItem
        Me.mnuInsWallW = New System.Windows.Forms.MenuItem
        Me.mnuWallW = New System.Windows.Forms.MenuItem
        Me.mnuWallW0 = New System.Windows.Forms.MenuItem
        Me.mnuWallW1 = New System.Windows.Forms.MenuItem
        Me.mnuWallW2 = New System.Windows.Forms.MenuItem
        Me.mnuWallW3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuWallfree = New System.Windows.Forms.MenuItem
        Me.mnuWallfreeX = New System.Windows.Forms.MenuItem
        Me.mnuWallOff = New System.Windows.Forms.MenuItem
        Me.mnuScale = New System.Windows.Forms.MenuItem
        Me.mnuSetPosWall = New System.Windows.Forms.MenuItem
        Me.mnuHeyaMarge = New System.Windows.Forms.MenuItem
        Me.mnuDivName = New System.Windows.Forms.MenuItem
        Me.mnuConnDraw = New System.Windows.Forms.MenuItem
        Me.mnuConnDrawOff = New System.Windows.Forms.MenuItem
        Me.mnuM2 = New System.Windows.Forms.MenuItem
        Me.Mark = New System.Windows.Forms.Label
        Me.inText = New System.Windows.Forms.TextBox
        Me.btnEntText = New System.Windows.Forms.Button
        Me.lX = New System.Windows.Forms.Label
        Me.lY = New System.Windows.Forms.Label
        Me.mnuSetPosWallOn = New System.Windows.Forms.MenuItem
        Me.mnuSetPosWallOff = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'MenuEdit
        '
        Me.MenuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuDel, Me.Partition1, Me.mnuEditText, Me.mnuEditColor, Me.mnuEditPaint, Me.Partition2, Me.mnuEditLine, Me.mnuRound, Me.Partition3, Me.mnuGroup, Me.mnuReverse, Me.Partition4, Me.mnuRotate, Me.mnuFix, Me.PartitionMap, Me.mnuMapW, Me.PartitionRoom, Me.mnuInsPoll, Me.mnuInsWall, Me.mnuWallW, Me.mnuWallOff, Me.mnuScale, Me.mnuSetPosWall, Me.mnuHeyaMarge, Me.mnuDivName, Me.mnuConnDraw, Me.mnuConnDrawOff, Me.mnuM2})
        '
        'mnuCut
        '
        Me.mnuCut.Index = 0
        Me.mnuCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuCut.Text = "切り取り(&T)"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 1
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "コピー(&C)"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 2
        Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuPaste.Text = "貼り付け(&P)"
        '
        'mnuDel
        '
        Me.mnuDel.Index = 3
        Me.mnuDel.Text = "削除(&D)"
        '
        'Partition1
        '
        Me.Partition1.Index = 4
        Me.Partition1.Text = "-"
        '
        'mnuEditText
        '
        Me.mnuEditText.Index = 5
        Me.mnuEditText.Text = "テキスト編集(&T)"
        '
        'mnuEditColor
        '
        Me.mnuEditColor.Index = 6
        Me.mnuEditColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuColorFore, Me.mnuColorBack, Me.mnuColorLine})
        Me.mnuEditColor.Text = "色(&C)"
        '
        'mnuColorFore
        '
        Me.mnuColorFore.Index = 0
        Me.mnuColorFore.Text = "文字の色(&F)"
        '
        'mnuColorBack
        '
        Me.mnuColorBack.Index = 1
        Me.mnuColorBack.Text = "背景の色(&B)"
        '
        'mnuColorLine
        '
        Me.mnuColorLine.Index = 2
        Me.mnuColorLine.Text = "線の色(&L)"
        '
        'mnuEditPaint
        '
        Me.mnuEditPaint.Index = 7
        Me.mnuEditPaint.Text = "塗りつぶし(&P)"
        '
        'Partition2
        '
        Me.Partition2.Index = 8
        Me.Partition2.Text = "-"
        '
        'mnuEditLine
        '
        Me.mnuEditLine.Index = 9
        Me.mnuEditLine.Text = "線の種類(&L)"
        '
        'mnuRound
        '
        Me.mnuRound.Index = 10
        Me.mnuRound.Text = "かどの丸め(&S)"
        '
        'Partition3
        '
        Me.Partition3.Index = 11
        Me.Partition3.Text = "-"
        '
        'mnuGroup
        '
        Me.mnuGroup.Index = 12
        Me.mnuGroup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGroupOn, Me.mnuGroupOff})
        Me.mnuGroup.Text = "グループ化(&G)"
        '
        'mnuGroupOn
        '
        Me.mnuGroupOn.Index = 0
        Me.mnuGroupOn.Text = "グループ化(&G)"
        '
        'mnuGroupOff
        '
        Me.mnuGroupOff.Index = 1
        Me.mnuGroupOff.Text = "グループ解除(&U)"
        '
        'mnuReverse
        '
        Me.mnuReverse.Index = 13
        Me.mnuReverse.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFront, Me.mnuBack})
        Me.mnuReverse.Text = "順序(&R)"
        '
        'mnuFront
        '
        Me.mnuFront.Index = 0
        Me.mnuFront.Text = "最前面へ移動(&T)"
        '
        'mnuBack
        '
        Me.mnuBack.Index = 1
        Me.mnuBack.Text = "最背面へ移動(&K)"
        '
        'Partition4
        '
        Me.Partition4.Index = 14
        Me.Partition4.Text = "-"
        '
        'mnuRotate
        '
        Me.mnuRotate.Index = 15
        Me.mnuRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ROT_90, Me.ROT_270, Me.ROT_180, Me.REV_V, Me.REV_H, Me.ROT_FREE})
        Me.mnuRotate.Text = "回転(&V)"
        '
        'ROT_90
        '
        Me.ROT_90.Index = 0
        Me.ROT_90.Text = "右に９０度(&R)"
        '
        'ROT_270
        '
        Me.ROT_270.Index = 1
        Me.ROT_270.Text = "左に９０度(&L)"
        '
        'ROT_180
        '
        Me.ROT_180.Index = 2
        Me.ROT_180.Text = "１８０度(&T)"
        '
        'REV_V
        '
        Me.REV_V.Index = 3
        Me.REV_V.Text = "左右反転(&V)"
        '
        'REV_H
        '
        Me.REV_H.Index = 4
        Me.REV_H.Text = "上下反転(&H)"
        '
        'ROT_FREE
        '
        Me.ROT_FREE.Index = 5
        Me.ROT_FREE.Text = "自由回転(&F)"
        '
        'mnuFix
        '
        Me.mnuFix.Index = 16
        Me.mnuFix.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFixOn, Me.mnuFixOff})
        Me.mnuFix.Text = "部品の固定(&F)"
        '
        'mnuFixOn
        '
        Me.mnuFixOn.Index = 0
        Me.mnuFixOn.Text = "固定する(&Y)"
        '
        'mnuFixOff
        '
        Me.mnuFixOff.Index = 1
        Me.mnuFixOff.Text = "固定しない(&N)"
        '
        'PartitionMap
        '
        Me.PartitionMap.Index = 17
        Me.PartitionMap.Text = "-"
        '
        'mnuMapW
        '
        Me.mnuMapW.Index = 18
        Me.mnuMapW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMapW0, Me.mnuMapW1, Me.mnuMapW2, Me.mnuMapW3, Me.mnuMapW4})
        Me.mnuMapW.Text = "道路の幅(&R)"
        '
        'mnuMapW0
        '
        Me.mnuMapW0.Index = 0
        Me.mnuMapW0.Text = "太さ－細(&1)"
        '
        'mnuMapW1
        '
        Me.mnuMapW1.Index = 1
        Me.mnuMapW1.Text = "太さ－中(&2)"
        '
        'mnuMapW2
        '
        Me.mnuMapW2.Index = 2
        Me.mnuMapW2.Text = "太さ－太１(&3)"
        '
        'mnuMapW3
        '
        Me.mnuMapW3.Index = 3
        Me.mnuMapW3.Text = "太さ－太２(&4)"
        '
        'mnuMapW4
        '
        Me.mnuMapW4.Index = 4
        Me.mnuMapW4.Text = "太さ－太３(&5)"
        '
        'PartitionRoom
        '
        Me.PartitionRoom.Index = 19
        Me.PartitionRoom.Text = "-"
        '
        'mnuInsPoll
        '
        Me.mnuInsPoll.Index = 20
        Me.mnuInsPoll.Text = "柱の入力(&P)"
        '
        'mnuInsWall
        '
        Me.mnuInsWall.Index = 21
        Me.mnuInsWall.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsWallS, Me.mnuInsWallW})
        Me.mnuInsWall.Text = "壁の入力(&W)"
        '
        'mnuInsWallS
        '
        Me.mnuInsWallS.Index = 0
        Me.mnuInsWallS.Text = "直線の壁(&S)"
        '
        'mnuInsWallW
        '
        Me.mnuInsWallW.Index = 1
        Me.mnuInsWallW.Text = "曲線の壁(&W)"
        '
        'mnuWallW
        '
        Me.mnuWallW.Index = 22
        Me.mnuWallW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWallW0, Me.mnuWallW1, Me.mnuWallW2, Me.mnuWallW3, Me.MenuItem2, Me.mnuWallfree, Me.mnuWallfreeX})
        Me.mnuWallW.Text = "柱・壁の厚さ(&S)"
        '
        'mnuWallW0
        '
        Me.mnuWallW0.Index = 0
        Me.mnuWallW0.Text = "なし(&0)"
        '
        'mnuWallW1
        '
        Me.mnuWallW1.Index = 1
        Me.mnuWallW1.Text = "100mm(&1)"
        '
        'mnuWallW2
        '
        Me.mnuWallW2.Index = 2
        Me.mnuWallW2.Text = "150mm(&2)"
        '
        'mnuWallW3
        '
        Me.mnuWallW3.Index = 3
        Me.mnuWallW3.Text = "200mm(&3)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'mnuWallfree
        '
        Me.mnuWallfree.Index = 5
        Me.mnuWallfree.Text = "自由厚さ(&F)"
        '
        'mnuWallfreeX
        '
        Me.mnuWallfreeX.Index = 6
        Me.mnuWallfreeX.Text = "自由厚さ解除(&X)"
        '
        'mnuWallOff
        '
        Me.mnuWallOff.Index = 23
        Me.mnuWallOff.Text = "壁の抜き取り(&E)"
        '
        'mnuScale
        '
        Me.mnuScale.Index = 24
        Me.mnuScale.Text = "寸法線(&L)"
        '
        'mnuSetPosWall
        '
        Me.mnuSetPosWall.Index = 25
        Me.mnuSetPosWall.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetPosWallOn, Me.mnuSetPosWallOff})
        Me.mnuSetPosWall.Text = "壁に合わせる(&A)"
        '
        'mnuHeyaMarge
        '
        Me.mnuHeyaMarge.Index = 26
        Me.mnuHeyaMarge.Text = "部屋の結合(&M)"
        '
        'mnuDivName
        '
        Me.mnuDivName.Index = 27
        Me.mnuDivName.Text = "部屋と名称をはなす(&N)"
        '
        'mnuConnDraw
        '
        Me.mnuConnDraw.Index = 28
        Me.mnuConnDraw.Text = "部屋に貼る（&C）"
        '
        'mnuConnDrawOff
        '
        Me.mnuConnDrawOff.Index = 29
        Me.mnuConnDrawOff.Text = "部屋からはがす（&X）"
        '
        'mnuM2
        '
        Me.mnuM2.Index = 30
        Me.mnuM2.Text = "面積を表示(&H)"
        '
        'Mark
        '
        Me.Mark.BackColor = System.Drawing.Color.White
        Me.Mark.Location = New System.Drawing.Point(8, 8)
        Me.Mark.Name = "Mark"
        Me.Mark.Size = New System.Drawing.Size(4, 4)
        Me.Mark.TabIndex = 1
        '
        'inText
        '
        Me.inText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inText.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.inText.Location = New System.Drawing.Point(24, 32)
        Me.inText.Multiline = True
        Me.inText.Name = "inText"
        Me.inText.Size = New System.Drawing.Size(176, 24)
        Me.inText.TabIndex = 2
        Me.inText.Text = ""
        Me.inText.Visible = False
        '
        'btnEntText
        '
        Me.btnEntText.BackColor = System.Drawing.SystemColors.Control
        Me.btnEntText.Location = New System.Drawing.Point(200, 32)
        Me.btnEntText.Name = "btnEntText"
        Me.btnEntText.Size = New System.Drawing.Size(40, 24)
        Me.btnEntText.TabIndex = 3
        Me.btnEntText.Text = "登録"
        Me.btnEntText.Visible = False
        '
        'lX
        '
        Me.lX.Location = New System.Drawing.Point(24, 64)
        Me.lX.Name = "lX"
        Me.lX.Size = New System.Drawing.Size(32, 16)
        Me.lX.TabIndex = 4
        Me.lX.Text = "0"
        Me.lX.Visible = False
        '
        'lY
        '
        Me.lY.Location = New System.Drawing.Point(24, 80)
        Me.lY.Name = "lY"
        Me.lY.Size = New System.Drawing.Size(32, 16)
        Me.lY.TabIndex = 5
        Me.lY.Text = "0"
        Me.lY.Visible = False
        '
        'mnuSetPosWallOn
        '
        Me.mnuSetPosWallOn.Index = 0
        Me.mnuSetPosWallOn.Text = "合わせる（&J）"
        '
        'mnuSetPosWallOff
        '
        Me.mnuSetPosWallOff.Index = 1
        Me.mnuSetPosWallOff.Text = "図形にもどす(&Z)"
        '
        'MainCanbus
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(616, 437)
        Me.ContextMenu = Me.MenuEdit
        Me.Controls.Add(Me.lY)
        Me.Controls.Add(Me.lX)
        Me.Controls.Add(Me.btnEntText)
        Me.Controls.Add(Me.inText)
        Me.Controls.Add(Me.Mark)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(0, 100)
        Me.Name = "MainCanbus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "新規作成"
        Me.ResumeLayout(False)

    End Sub

End Class
