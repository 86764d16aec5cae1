''' <summary>
''' Dialog that lets the user pick an image format and either a pixel size or, for JPG/JPEG, a file
''' capacity, then saves an image through the object passed to its constructor. Load copies the
''' remembered outer settings (ImageType, ImageSizeN, ImageSizeX and the like) into the radio
''' buttons and number boxes. setScreen keeps the enabled state of the size and capacity controls in
''' step with the chosen mode and format. The OK handler reads the controls, asks for a file path
''' and calls saveImage late-bound on the stored object. Only when that call succeeds does it write
''' the choices back to those settings, so the next opening starts from them.
''' </summary>
Public Class setImageInfo
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Object given to the constructor; btnOk_Click calls saveImage on it late-bound and passes the
  ''' object itself as the first argument, so it must expose that method or the call fails at run
  ''' time.
  ''' </summary>
  Private _ObjChild As Object

  Public Sub New(ByVal pObj As Object)
    MyBase.New()

    'Windows フォーム デザイナでは、この呼び出しが必要です。
    InitializeComponent()

    'InitializeComponent() 呼び出しの後で初期化処理を追加してください。
    _ObjChild = pObj
  End Sub

#Region " 画面クラス内で使うメソッド "
  Private Sub setImageInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.BackColor = baseScreenColor

    ' A stored "jpg" has no case of its own and lands in Case Else, which checks typeJpg; any
    ' unknown value does the same.
    Select Case ImageType
      Case "jpeg" : typeJpeg.Checked = True
      Case "gif" : typeGif.Checked = True
      Case "bmp" : typeBmp.Checked = True
      Case "png" : typePng.Checked = True
      Case "tiff" : typeTiff.Checked = True
      Case "emf" : typeEmf.Checked = True
      Case Else : typeJpg.Checked = True
    End Select
    chkTrim.Checked = ImageTrim

    ' Checking a size button raises its CheckedChanged handler, which overwrites sizeX and sizeY
    ' with that preset; an unknown ImageSizeN falls back to sel600.
    Select Case ImageSizeN
      Case "120" : sel120.Checked = True
      Case "240" : sel240.Checked = True
      Case "280" : sel280.Checked = True
      Case "300" : sel300.Checked = True
      Case "500" : sel500.Checked = True
      Case "600" : sel600.Checked = True
      Case "640" : sel640.Checked = True
      Case "A4p" : selA4p.Checked = True
      Case "A4r" : selA4r.Checked = True
      Case "B4p" : selB4p.Checked = True
      Case "B4r" : selB4r.Checked = True
      Case Else : sel600.Checked = True
    End Select

    ' The dialog always opens in dimension mode. The stored ImageSizeX and ImageSizeY are applied
    ' after the size buttons, so the preset values written by their handlers are replaced by the
    ' last saved numbers.
    selSize1.Checked = True
    sizeX.Value = ImageSizeX
    sizeY.Value = ImageSizeY
    sizeCapasity.Value = ImageSizeC

    ' Called directly as well, because selSize1 raises CheckedChanged only if its state actually
    ' changed, and the enabled states would otherwise stay as designed.
    Call setScreen()
  End Sub

  ''' <summary>
  ''' 画面の初期状態設定を行う
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub setScreen()
    ' Dimension mode (selSize1) enables width and height and disables capacity; otherwise only the
    ' capacity box is enabled, before the format check below may disable it again.
    If selSize1.Checked = True Then
      sizeX.Enabled = True
      sizeY.Enabled = True
      sizeCapasity.Enabled = False
    Else
      sizeX.Enabled = False
      sizeY.Enabled = False
      sizeCapasity.Enabled = True
    End If

    ' This block runs after the mode block. For JPG/JPEG sizeCapasity is enabled only in
    ' capacity mode; for other formats it is always disabled.
    If typeJpg.Checked = True Or typeJpeg.Checked = True Then
      selSize2.Enabled = True
      sizeCapasity.Enabled = selSize2.Checked
    Else
      selSize2.Enabled = False
      sizeCapasity.Enabled = False
    End If
  End Sub

  Private Sub sizeY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sizeY.LostFocus
    Call editlimitValue(sizeY)
  End Sub

  Private Sub sizeX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sizeX.LostFocus
    Call editlimitValue(sizeX)
  End Sub

  Private Sub sizeCapasity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sizeCapasity.LostFocus
    Call editlimitValue(sizeCapasity)
  End Sub
  ''' <summary>
  ''' Clamps a NumericUpDown into its Minimum to Maximum range when it loses focus; for example,
  ''' with Maximum 1000 a Value of 1200 becomes 1000, and a value already in range is left alone.
  ''' </summary>
  Private Sub editlimitValue(ByVal pObj As NumericUpDown)

    If pObj.Minimum > pObj.Value Then
      pObj.Value = pObj.Minimum
    End If
    If pObj.Maximum < pObj.Value Then
      pObj.Value = pObj.Maximum
    End If
  End Sub

  ''' <summary>
  ''' イメージファイルの保存
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
    Dim sImageType As String
    Dim sImageSize As System.Drawing.Size
    Dim iCapasity As Integer


    ' Select Case True takes the first checked format button; if none is checked, sImageType stays
    ' Nothing.
    Select Case True
      Case typeJpg.Checked : sImageType = "jpg"
      Case typeJpeg.Checked : sImageType = "jpeg"
      Case typeGif.Checked : sImageType = "gif"
      Case typeBmp.Checked : sImageType = "bmp"
      Case typePng.Checked : sImageType = "png"
      Case typeTiff.Checked : sImageType = "tiff"
      Case typeEmf.Checked : sImageType = "emf"
    End Select
    sImageSize = New System.Drawing.Size
    iCapasity = 0

    ' The pixel size is always taken from sizeX and sizeY, even in capacity mode; a capacity of 0
    ' is what tells saveImage that no file-size target applies.
    sImageSize = New System.Drawing.Size(Convert.ToInt32(sizeX.Value), Convert.ToInt32(sizeY.Value))
    If selSize1.Checked = True Then
      iCapasity = 0
    Else
      iCapasity = Convert.ToInt32(sizeCapasity.Value)
    End If

    Dim dlgSaveFile As New System.Windows.Forms.SaveFileDialog()

    ' Each format gets a single filter entry, so FilterIndex 1 always selects it, and the default
    ' file name ends in the chosen extension.
    dlgSaveFile.FileName = "新しいファイル." & sImageType
    dlgSaveFile.InitialDirectory = ImagePath

    Select Case sImageType
      Case "jpg" : dlgSaveFile.Filter = _
        "JPEGファイル(*.jpg)|*.jpg"
      Case "jpeg" : dlgSaveFile.Filter = _
        "JPEGファイル(*.jpeg)|*.jpeg"
      Case "gif" : dlgSaveFile.Filter = _
        "GIFファイル(*.gif)|*.gif"
      Case "bmp" : dlgSaveFile.Filter = _
        "ビットマップファイル(*.bmp)|*.bmp"
      Case "png" : dlgSaveFile.Filter = _
        "PNGファイル(*.png)|*.png"
      Case "tiff" : dlgSaveFile.Filter = _
        "TIFFファイル(*.tiff;*.tif)|*.tiff;*.tif"
      Case "emf" : dlgSaveFile.Filter = _
        "EMFファイル(*.emf)|*.emf"
    End Select

    dlgSaveFile.FilterIndex = 1
    dlgSaveFile.Title = "保存先とファイル名を指定してください"
    ' RestoreDirectory puts the process's current directory back after the dialog closes.
    dlgSaveFile.RestoreDirectory = True
    dlgSaveFile.OverwritePrompt = True
    dlgSaveFile.CheckPathExists = True

    If dlgSaveFile.ShowDialog() = DialogResult.OK Then

      ' The chosen folder is remembered before saving, so the next dialog opens there even if
      ' saveImage fails.
      ImagePath = System.IO.Path.GetDirectoryName(dlgSaveFile.FileName)

      ' saveImage is resolved at run time on the stored object, and its result alone decides
      ' whether the settings below are kept or an error message is shown.
      If _ObjChild.saveImage(_ObjChild, dlgSaveFile.FileName, _
                              sImageType, sImageSize, iCapasity, chkTrim.Checked) Then

        ' Settings are written back only after a successful save, for Load to restore next time.
        ' ImageSizeN keeps its old value if no size button is checked, and the capacity value is
        ' stored even in dimension mode.
        ImageType = sImageType
        ImageTrim = chkTrim.Checked
        If sel120.Checked = True Then ImageSizeN = "120"
        If sel240.Checked = True Then ImageSizeN = "240"
        If sel280.Checked = True Then ImageSizeN = "280"
        If sel300.Checked = True Then ImageSizeN = "300"
        If sel500.Checked = True Then ImageSizeN = "500"
        If sel600.Checked = True Then ImageSizeN = "600"
        If sel640.Checked = True Then ImageSizeN = "640"
        If selA4p.Checked = True Then ImageSizeN = "A4p"
        If selA4r.Checked = True Then ImageSizeN = "A4r"
        If selB4p.Checked = True Then ImageSizeN = "B4p"
        '### 2010/08/12 (ADD) START
        If selB4r.Checked = True Then ImageSizeN = "B4r"
        '### 2010/08/12 (ADD) E N D
        ImageSelCapa = selSize2.Checked
        ImageSizeX = Convert.ToInt32(sizeX.Value)
        ImageSizeY = Convert.ToInt32(sizeY.Value)
        ImageSizeC = Convert.ToInt32(sizeCapasity.Value)

        MsgBox("保存しました。", MsgBoxStyle.Information, "SUPERLinks Ver3.52")

      Else
        ' The hint about changing size or capacity is shown only for the JPG and JPEG buttons in
        ' capacity mode.
        If (typeJpg.Checked = True Or typeJpeg.Checked = True) And selSize2.Checked = True Then
          MsgBox("指定したサイズで保存できませんでした。タテヨコのサイズまたはファイル容量を変更してください。", _
            MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
        Else
          MsgBox("保存できませんでした。", MsgBoxStyle.Exclamation, "SUPERLinks Ver3.52")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Closes the dialog without saving or changing any stored setting.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Each mode and format change reruns setScreen so the enabled controls follow the selection.
  ''' </summary>
  Private Sub selSize1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selSize1.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub selSize2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selSize2.CheckedChanged
    Call setScreen()
  End Sub

  ''' <summary>
  ''' typeJpg has no handler here; if the format buttons share a group, clearing the previously
  ''' checked button still raises its CheckedChanged and reruns setScreen.
  ''' </summary>
  Private Sub typeJpeg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typeJpeg.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub typeBmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typeBmp.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub typeGif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typeGif.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub typePng_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typePng.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub typeTiff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typeTiff.CheckedChanged
    Call setScreen()
  End Sub

  Private Sub typeEmf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles typeEmf.CheckedChanged
    Call setScreen()
  End Sub

  ''' <summary>
  ''' Each preset writes its own width and height, for example 240 by 180 for sel240 and 640 by 480
  ''' for sel640. A handler does not test Checked, so it also runs when its button is cleared.
  ''' </summary>
  Private Sub sel120_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel120.CheckedChanged
    sizeX.Value = 120
    sizeY.Value = 120
  End Sub

  Private Sub sel240_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel240.CheckedChanged
    sizeX.Value = 240
    sizeY.Value = 180
  End Sub

  Private Sub sel280_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel280.CheckedChanged
    sizeX.Value = 280
    sizeY.Value = 280
  End Sub

  Private Sub sel300_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel300.CheckedChanged
    sizeX.Value = 300
    sizeY.Value = 300
  End Sub

  Private Sub sel500_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel500.CheckedChanged
    sizeX.Value = 500
    sizeY.Value = 500
  End Sub
  Private Sub sel600_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel600.CheckedChanged
    sizeX.Value = 600
    sizeY.Value = 600
  End Sub
  Private Sub sel640_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel640.CheckedChanged
    sizeX.Value = 640
    sizeY.Value = 480
  End Sub
  ''' <summary>
  ''' The portrait and landscape A4 and B4 presets swap the same two numbers: 597 by 844 versus 844
  ''' by 597, and 731 by 1033 versus 1033 by 731. Assigning a NumericUpDown a value outside its
  ''' Minimum to Maximum range throws, so both boxes' ranges must cover every preset.
  ''' </summary>
  Private Sub selA4p_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selA4p.CheckedChanged
    sizeX.Value = 597
    sizeY.Value = 844
  End Sub
  Private Sub selA4r_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selA4r.CheckedChanged
    sizeX.Value = 844
    sizeY.Value = 597
  End Sub
  Private Sub selB4p_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selB4p.CheckedChanged
    sizeX.Value = 731
    sizeY.Value = 1033
  End Sub
  Private Sub selB4r_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selB4r.CheckedChanged
    sizeX.Value = 1033
    sizeY.Value = 731
  End Sub
#End Region

#Region " メニュークリック時の処理 "
  Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

  End Sub
#End Region
End Class
