' Toolbar, menu and keyboard handlers for the MDI parent form, each acting on the canvas returned
' by chkOpenCanbus and stopping when none is open. Clicking a button turns it red and stores its
' name in btnNamePush1 (group tabs) or btnNamePush2 (item buttons); setHoverColor reads those two
' names and leaves the pressed buttons alone. Drawing tools are armed by setting DrawSW and
' DrawParts, or by passing a two-letter part code to addDrawParts. Text settings are kept in
' textHpos, textVpos, fontColor and fontSize and written into the selected parts' Def entries.
' KeyDown stores a Ctrl flag in kModify, and KeyUp then reads it to choose between undo, move and
' delete.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
#If CONFIG = "Debug" Then
Imports System.Diagnostics
#End If
Imports System.Drawing.Drawing2D

Partial Public Class MDIForm1
	Inherits SuperLinks
	
	''' <summary>
	''' Toolbar buttons go yellow under the pointer and back to MidnightBlue on leave; setHoverColor
	''' skips whichever buttons are currently recorded as pressed.
	''' </summary>
	Private Sub toolBarMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		
		setHoverColor(sender, True)
		
	End Sub
	
	Private Sub toolBarMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
		
		setHoverColor(sender, False)
		
	End Sub
	
	''' <summary>
	''' The order matters: the clicked button is recoloured and its name recorded first, then its
	''' image list is loaded and focus moves into the base group, and only then is the button's
	''' action run by name.
	''' </summary>
	Private Sub btnBases_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		setClickColorBase(sender)
		
		setSelImageList(sender.Name)
		
		GrpBase.Focus()
		
		clickGrpBase(sender.Name)
		
		
	End Sub
	
	''' <summary>
	''' Runs a base-group button's action, chosen by its name. Alignment and colour buttons change
	''' the stored text settings, write them into the selected parts and fall through to the single
	''' Refresh at the end. Drawing buttons and unknown names exit early, so the canvas is not
	''' repainted for them.
	''' </summary>
	Private Sub clickGrpBase(ByVal pKey As String)
		Dim sel(0) As String
		Dim vCDlg As ColorDialog
		
		' With no canvas open nothing runs, not even the cases that only arm a drawing mode.
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub
		
		' sel is a one-element list handed to every setDefAny call below; it always holds "TX"
		' here.
		sel(0) = "TX" 
		
		Select Case pKey
			Case "selBase0_1"
				' Arms text placement for the next canvas click; nothing is written into Def, so
				' no refresh is needed.
				DrawSW = True
				DrawParts = "TX" 
				Exit Sub
			Case "selBase0_2"
				' Each alignment button stores its value, repaints the yellow highlight, then
				' writes the value as a string with code 33; horizontal choices pass 2 as the last
				' argument and vertical ones 3.
				textHpos = CS_SETHPOS_KBN.HPOS_LEFT
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textHpos), 2)
			Case "selBase0_3" 'center
				textHpos = CS_SETHPOS_KBN.HPOS_CENTER
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textHpos), 2)
			Case "selBase0_4" 'right
				textHpos = CS_SETHPOS_KBN.HPOS_RIGHT
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textHpos), 2)
			Case "selBase0_5" 'top
				textVpos = CS_SETVPOS_KBN.VPOS_TOP
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textVpos), 3)
			Case "selBase0_6" 'middle
				textVpos = CS_SETVPOS_KBN.VPOS_CENTER
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textVpos), 3)
			Case "selBase0_7" 'bottom
				textVpos = CS_SETVPOS_KBN.VPOS_BOTTOM
				setBaseBtnColor()
				setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 33, CStr(textVpos), 3)
			Case "selBase0_8"
				' The dialog starts from fontColor, converted from its Win32 integer, and from the
				' custom colours kept in myColor. On OK both are saved back and R, G and B go out
				' as three calls with codes 30, 31 and 32. Cancel changes nothing, but the dialog
				' is still disposed and the canvas still refreshed.
				vCDlg = New ColorDialog
				vCDlg.Color = System.Drawing.ColorTranslator.FromWin32(fontColor)
				vCDlg.AllowFullOpen = True
				vCDlg.SolidColorOnly = False
				vCDlg.CustomColors = myColor    '前回のカスタムカラーを復元する
				If vCDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
					fontColor = System.Drawing.ColorTranslator.ToWin32(vCDlg.Color)
					myColor = vCDlg.CustomColors()  'カスタムカラーを記憶しておく
					setBaseBtnColor()
					setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 30, vCDlg.Color.R, 0)
					setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 31, vCDlg.Color.G, 0)
					setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 32, vCDlg.Color.B, 0)
				End If
				vCDlg.Dispose()
				
			' Shape buttons hand a two-letter part code to addDrawParts and return without
			' touching the current selection.
			Case "selBase1_1"
				addDrawParts("RC")
				Exit Sub
			Case "selBase1_2"
				addDrawParts("LI")
				Exit Sub
				
			Case "selBase1_3"
				addDrawParts("ZG")
				Exit Sub
			Case "selBase1_4"
				addDrawParts("CI")
				Exit Sub
			Case "selBase1_5"
				addDrawParts("CR")
				Exit Sub
			Case "selBase1_6"
				addDrawParts("WD")
				Exit Sub
			Case Else
				Exit Sub
		End Select
		ttObj.Refresh()
	End Sub
	
	Private Sub btnBases_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
	End Sub
	
	Private Sub btnBases_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub
	
	''' <summary>
	''' Unlike the base and map buttons, room tabs do not check for an open canvas; they only
	''' recolour, load images and move focus.
	''' </summary>
	Private Sub btnRooms_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		setClickColor(sender)
		
		setSelImageList(sender.Name)
		
		GrpInsRoom.Focus()
	End Sub
	
	Private Sub btnRooms_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		
		setHoverColor(sender, True)
		
		
	End Sub
	
	Private Sub btnRooms_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
		
		setHoverColor(sender, False)
		
		
	End Sub
	
	''' <summary>
	''' The canvas is checked before recolouring, so with no canvas open the click leaves the
	''' buttons unchanged. Names outside selMap_1 to selMap_12 are only highlighted.
	''' </summary>
	Private Sub btnMaps_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		Dim ttObj As Object: ttObj = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub 
		
		setClickColor(sender)
		
		Select Case sender.Name
			Case "selMap_1" 'アール壁
				addDrawParts("RD")
			Case "selMap_2" 'フラット壁
				addDrawParts("RH")
			Case "selMap_3" '仮想柱
				addDrawParts("RS")
			Case "selMap_4" '通り芯
				addDrawParts("JR")
			Case "selMap_5" '建具
				addDrawParts("DN")
			Case "selMap_6" '間口スパン
				addDrawParts("MN")
			Case "selMap_7" '階段
				addDrawParts("ST")
			Case "selMap_8" 'トンボ
				addDrawParts("TN")
			Case "selMap_9" '引出し
				addDrawParts("BR")
			Case "selMap_10" '通り芯土台
				addDrawParts("RV")
			Case "selMap_11" 'エレベータシャフト土台
				addDrawParts("RT")
			Case "selMap_12" 'パイプスペース土台
				addDrawParts("RZ")
		End Select
		
	End Sub
	
	Private Sub btnMaps_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		
		setHoverColor(sender, True)
	End Sub
	
	Private Sub btnMaps_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
		
		setHoverColor(sender, False)
	End Sub
	
	
	''' <summary>
	''' A button whose name matches either pressed name keeps its red colour; every other control
	''' gets yellow when pSW is True and MidnightBlue when it is False.
	''' </summary>
	Private Sub setHoverColor(ByVal pObj As System.Windows.Forms.Control, ByVal pSW As Boolean)
		
		
		If btnNamePush1 = pObj.Name Or btnNamePush2 = pObj.Name Then
			Exit Sub
		End If
		
		If pSW Then
			pObj.ForeColor = System.Drawing.Color.Yellow
		Else
			pObj.ForeColor = System.Drawing.Color.MidnightBlue
		End If
		
	End Sub
	
	''' <summary>
	''' The Tag holds a file name followed by exactly 11 characters: one skipped separator and two
	''' 5-digit sizes. For example, "room.bmp_00120_00080" has length 19, so l = 8, the name is
	''' "room.bmp", X = "00120" → 120 and Y = "00080" → 80. A Tag shorter than 11 characters makes
	''' Substring throw.
	''' </summary>
	Private Sub pbSum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		Dim l As Integer: l = CStr(sender.Tag).Length - 11
		
		sFilename = CStr(sender.Tag).Substring(0, l)
		
		sFileWidthX = CSng(CStr(sender.Tag).Substring(l + 1, 5))
		sFileWidthY = CSng(CStr(sender.Tag).Substring(l + 6, 5))
		
		fSrant = 0
		
		pbSum_core(chkOpenCanbus)
		
	End Sub
	
	''' <summary>
	''' Select Case True takes the first flag that is set, in the order bRoom1, bRoom2, bRoom3, and
	''' falls back to "MK". setCursorAll is reached only when a mode has been armed.
	''' </summary>
	Private Sub pbSum_core(ByVal pObj As MainCanbus)
		
		Select Case True
			Case bRoom1
				DrawSW = True
				DrawParts = "XY" 
			Case bRoom2
				
				' Any earlier selTg window is closed and released before TGNo is reset, so at most
				' one is open.
				If Not IsNothing(FormSub) Then
					FormSub.Close()
					FormSub.Dispose()
					FormSub = Nothing
				End If
				
				TGNo = 0
				' On canvas type 4 the "TG" mode is armed at once. Otherwise a new selTg window is
				' shown and the method returns before the cursor changes.
				If pObj.G_CurCbus = 4 Then
					DrawSW = True
					DrawParts = "TG" 
				Else
					FormSub = New selTg(Me)
					FormSub.ShowInTaskbar = False
					FormSub.Show()
					Exit Sub
				End If
				
			Case bRoom3
				DrawSW = True
				DrawParts = "JS" 
			Case Else
				DrawSW = True
				DrawParts = "MK" 
		End Select
		
		setCursorAll(drawCursor)
		
	End Sub
	
	Private Sub pbSum_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
	End Sub
	
	''' <summary>
	''' &amp;H20000 is the value of Keys.Control. The result becomes kModify, so it records whether
	''' Ctrl was held at the most recent key press. Focus also moves to selBase0 whenever Ctrl is
	''' down.
	''' </summary>
	Public Function setKeyDown(ByVal pKeyCode As Integer) As Integer
		
		setKeyDown = 0
		
		If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
			setKeyDown = &H20000
			selBase0.Focus()
		End If
		
	End Function
	
	''' <summary>
	''' Pressing Ctrl, then Z, then releasing Z leaves kModify at &amp;H20000 from the Z KeyDown, so
	''' undo runs through PrcAndo. Codes 37 to 40 are the arrow keys, and their code is passed on to
	''' editMove. Without Ctrl, only Delete does anything.
	''' </summary>
	Public Function setKeyUp(ByVal pModKey As Integer, ByVal pKeyCode As Integer) As Integer
		
		If pModKey = &H20000 Then
			Select Case pKeyCode
				Case Keys.Z
					Dim ttObj As Object: ttObj = chkOpenCanbus() : If IsNothing(ttObj) Then GoTo ExitOUT
					
					PrcAndo(Me, ttObj, "UNDO")
				Case 37, 39, 38, 40 'LEFT　RIGHT　UP DOWN
					editMove(CInt(pKeyCode))
				Case Else
			End Select
		Else
			If pKeyCode = Keys.Delete Then
				editDelete()
			End If
		End If
		
		' Returns 0, so kModify is cleared after every release. The ExitOUT path skips this line
		' but still returns 0, the default for an Integer function.
		setKeyUp = 0
		
		ExitOUT: 
	End Function
	
	''' <summary>
	''' With Nothing, every base button turns blue and both pressed names become "none". selBase0 to
	''' selBase2 are group tabs recorded in btnNamePush1, and any other button goes to btnNamePush2.
	''' The loops cover indices 0 to UBound - 1.
	''' </summary>
	Private Sub setClickColorBase(ByVal pObj As System.Windows.Forms.Control)
		
		Dim i As Integer
		If IsNothing(pObj) Then
			For i = 0 To UBound(btnBases) - 1
				btnBases(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			
			btnNamePush1 = "none"
			btnNamePush2 = "none"
			Exit Sub
		End If
		
		' All buttons are reset to blue before the clicked one turns red, so only one base button
		' shows red at a time.
		If pObj.Name = "selBase0" Or pObj.Name = "selBase1" Or pObj.Name = "selBase2" Then
			For i = 0 To UBound(btnBases) - 1
				btnBases(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			btnNamePush1 = pObj.Name
		Else
			For i = 0 To UBound(btnBases) - 1
				btnBases(i).ForeColor = System.Drawing.Color.MidnightBlue
				If Not btnBases(i).Name = "selBase0" And Not btnBases(i).Name = "selBase1" And Not btnBases(i).Name = "selBase2" Then
				End If
			Next 
			btnNamePush2 = pObj.Name
		End If
		
		pObj.ForeColor = System.Drawing.Color.Red 'クリック
	End Sub
	
	''' <summary>
	''' The same scheme as setClickColorBase, for the room tabs selTop0 to selTop4 and the room and
	''' map buttons. Only an item click, or a Nothing reset, also clears the map buttons' colour.
	''' </summary>
	Private Sub setClickColor(ByVal pObj As System.Windows.Forms.Control)
		
		Dim i As Integer
		
		If IsNothing(pObj) Then
			For i = 0 To UBound(btnRooms) - 1
				btnRooms(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			For i = 0 To UBound(btnMaps) - 1
				btnMaps(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			btnNamePush1 = "none"
			btnNamePush2 = "none"
			Exit Sub
		End If
		
		If pObj.Name = "selTop0" Or pObj.Name = "selTop1" Or pObj.Name = "selTop2" Or pObj.Name = "selTop3" Or pObj.Name = "selTop4" Then
			For i = 0 To UBound(btnRooms) - 1
				btnRooms(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			btnNamePush1 = pObj.Name
		Else
			For i = 0 To UBound(btnRooms) - 1
				btnRooms(i).ForeColor = System.Drawing.Color.MidnightBlue
				If Not btnRooms(i).Name = "selTop0" And Not btnRooms(i).Name = "selTop1" And Not btnRooms(i).Name = "selTop2" And Not btnRooms(i).Name = "selTop3" And Not btnRooms(i).Name = "selTop4" Then
				End If
			Next 
			
			For i = 0 To UBound(btnMaps) - 1
				btnMaps(i).ForeColor = System.Drawing.Color.MidnightBlue
			Next 
			btnNamePush2 = pObj.Name
		End If
		
		pObj.ForeColor = System.Drawing.Color.Red 'クリック
	End Sub
	
	
	''' <summary>
	''' Turns all six alignment buttons Thistle, then marks the current horizontal and vertical
	''' choice in yellow. Any value other than centre or right/bottom highlights left/top. The
	''' colour swatch shows fontColor.
	''' </summary>
	Private Sub setBaseBtnColor()
		
		selBase0_2.BackColor = System.Drawing.Color.Thistle
		selBase0_3.BackColor = System.Drawing.Color.Thistle
		selBase0_4.BackColor = System.Drawing.Color.Thistle
		
		Select Case textHpos
			Case CS_SETHPOS_KBN.HPOS_CENTER
				selBase0_3.BackColor = System.Drawing.Color.Yellow
			Case CS_SETHPOS_KBN.HPOS_RIGHT
				selBase0_4.BackColor = System.Drawing.Color.Yellow
			Case Else
				selBase0_2.BackColor = System.Drawing.Color.Yellow
		End Select
		
		selBase0_5.BackColor = System.Drawing.Color.Thistle
		selBase0_6.BackColor = System.Drawing.Color.Thistle
		selBase0_7.BackColor = System.Drawing.Color.Thistle
		
		Select Case textVpos
			Case CS_SETVPOS_KBN.VPOS_CENTER
				selBase0_6.BackColor = System.Drawing.Color.Yellow
			Case CS_SETVPOS_KBN.VPOS_BOTTOM
				selBase0_7.BackColor = System.Drawing.Color.Yellow
			Case Else
				selBase0_5.BackColor = System.Drawing.Color.Yellow
		End Select
		
		selForeColor.BackColor = System.Drawing.ColorTranslator.FromWin32(fontColor)
	End Sub
	
	''' <summary>
	''' Rebuilds the room group with argument 1, then reloads the image list for the item button
	''' last pressed (btnNamePush2).
	''' </summary>
	Private Sub chkImgMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImgMode.CheckedChanged
		setDspGrpRoom(1)
		setSelImageList(btnNamePush2)
	End Sub
	
	Private Sub selFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selFont.SelectedIndexChanged
		Dim sel(0) As String
		' The font is stored globally before the canvas check, so the choice is kept even when no
		' canvas is open. It is written to the selected parts with code 35.
		[global].font = CStr(selFont.Text)
		
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 
		
		sel(0) = "TX" 
		setDefAny(sel,  ttObj.G_CurParts, ttObj.Def, 35, [global].font, 0)
		selBase0.Focus()
		ttObj.Refresh()
	End Sub
	
	Private Sub selFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selFontSize.SelectedIndexChanged
		Dim i As Integer
		Dim ii As Integer
		Dim idxNo As Short
		Dim MCmode As String
		Dim sel_FLG As Boolean
		Dim sel(0) As String
		
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 
		
		sel(0) = "TX" 
		
		' On Error Resume Next stays in force for the rest of the method. Text that does not
		' convert leaves fontSize unchanged and puts its old value back in the box.
		On Error Resume Next
		fontSize = CShort(selFontSize.Text)
		If Err.Number <> 0 Then
			selFontSize.Text = CStr(fontSize)
		End If
		
		' G_CurParts is read only up to UBound - 1 here and in setPos. Each entry is an index into
		' the second dimension of Def.
		For i = 0 To UBound(ttObj.G_CurParts) - 1
			
			idxNo = CShort(ttObj.G_CurParts(i))
			MCmode = getDefType("R", ttObj.Def, idxNo)
			sel_FLG = False
			
			Select Case MCmode
				Case "XY"
					
					' For an "XY" part, the entries after it whose code starts with "XY" belong to
					' it. The scan stops at the first entry with another prefix, or at the first
					' one whose characters 3 and 4 are "TX"; that entry gets the new size in row
					' 34 and its text is re-laid out. Empty entries are skipped without ending the
					' scan.
					For ii = idxNo + 1 To UBound(ttObj.Def, 2) - 1
						
						If Not IsNothing(ttObj.Def(0, ii)) Then
							
							If Not MCmode = CStr(ttObj.Def(0, ii)).Substring(0, 2) Then
								Exit For
							End If
							
							If CStr(ttObj.Def(0, ii)).Substring(2, 2) = "TX" Then
								ttObj.Def(34, ii) = fontSize
								editTextInfo(ttObj, idxNo, setTextInfo(ttObj, ii))
								Exit For
							End If
						End If
						
					Next 
					
				' Text and "ST" parts carry the size themselves. Any other part type is ignored.
				Case "TX", "ST"
					
					ttObj.Def(34, idxNo) = fontSize
					editTextInfo(ttObj, idxNo, setTextInfo(ttObj, idxNo))
			End Select
		Next 
		
		selBase0.Focus()
		ttObj.Refresh()
	End Sub
	
	Private Sub mnuInsSitae_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsSitae.Click
		
		setUnderPic()
		
	End Sub
	
	Private Sub mnuEdtSitae_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdtSitae.Click
		Dim ttObj As Object: ttObj = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub 
		
		setUnderPic(ttObj, False)
	End Sub
	
	Private Sub mnuFront_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFront.Click
		setPos(1)
	End Sub
	
	Private Sub mnuBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBack.Click
		setPos(-1)
	End Sub
	
	''' <summary>
	''' pKbn is 1 for bring-to-front and -1 for send-to-back. UBound of 0 or less means nothing is
	''' selected. Row 1 of each selected part's Def entry is collected, and the DefNo order returned
	''' by setDefPos replaces the canvas's own before repainting.
	''' </summary>
	Public Sub setPos(ByVal pKbn As Short)
		Dim i As Integer
		Dim wkDefNo() As Integer
		
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 
		
		If UBound(ttObj.G_CurParts) <= 0 Then Exit Sub
		
		ReDim wkDefNo(UBound(ttObj.G_CurParts))
		
		For i = 0 To UBound(ttObj.G_CurParts) - 1
			wkDefNo(i) = ttObj.Def(1, CInt(ttObj.G_CurParts(i))) 'Ok Defno
		Next 
		
		ttObj.DefNo = setDefPos(pKbn, ttObj.DefNo, ttObj.Def, wkDefNo, ttObj.G_CurCbus)
		
		ttObj.Refresh()
		
	End Sub
	
	Private Sub MDIForm1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
	End Sub
	
	''' <summary>
	''' The rotate and flip handlers share one pattern. The canvas is held as Object, so refresh is
	''' resolved at run time under Option Strict Off.
	''' </summary>
	Private Sub ROT_90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_90.Click
		Dim ttObj As Object = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub
		setRotatePoints(ttObj, "ROT_90")
		ttObj.refresh()
	End Sub
	
	Private Sub ROT_270_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_270.Click
		Dim ttObj As Object = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub
		setRotatePoints(ttObj, "ROT_270")
		ttObj.refresh()
	End Sub
	
	Private Sub ROT_180_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_180.Click
		Dim ttObj As Object = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub
		setRotatePoints(ttObj, "ROT_180")
		ttObj.refresh()
	End Sub
	
	Private Sub REV_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles REV_V.Click
		Dim ttObj As Object = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub
		setReversePoints(ttObj, "REV_V")
		ttObj.refresh()
	End Sub
	
	Private Sub REV_H_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles REV_H.Click
		Dim ttObj As Object = chkOpenCanbus() : If IsNothing(ttObj) Then Exit Sub
		setReversePoints(ttObj, "REV_H")
		ttObj.refresh()
	End Sub
	
	Private Sub ROT_FREE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ROT_FREE.Click
		
		' Both the form and the canvas go to setRotateFreePoints, and this handler does not
		' repaint.
		setRotateFreePoints(Me, chkOpenCanbus)
		
	End Sub
	
	''' <summary>
	''' There is no canvas check here, so setFix receives Nothing when no canvas is open.
	''' </summary>
	Private Sub mnuFixOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFixOn.Click
		Dim ttObj As Object = chkOpenCanbus()
		setFix(ttObj, True)
	End Sub
	
	Private Sub mnuFixOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFixOff.Click
		Dim ttObj As Object = chkOpenCanbus()
		setFix(ttObj, False)
	End Sub
	
	''' <summary>
	''' The menu items on the canvas and on this form are kept in step so only one width is checked.
	''' W0, W1, W2 and W3 pass 0, 10, 15 and 20 to setDefWallWidth.
	''' </summary>
	Private Sub mnuWallW1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW1.Click
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 'Mod
		
		ttObj.mnuWallW0.Checked = False
		ttObj.mnuWallW1.Checked = True
		ttObj.mnuWallW2.Checked = False
		ttObj.mnuWallW3.Checked = False
		
		mnuWallW0.Checked = False
		mnuWallW1.Checked = True
		mnuWallW2.Checked = False
		mnuWallW3.Checked = False
		
		setDefWallWidth(chkOpenCanbus, 10)
	End Sub
	
	Private Sub mnuWallW2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW2.Click
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 'Mod
		
		ttObj.mnuWallW0.Checked = False
		ttObj.mnuWallW1.Checked = False
		ttObj.mnuWallW2.Checked = True
		ttObj.mnuWallW3.Checked = False
		
		mnuWallW0.Checked = False
		mnuWallW1.Checked = False
		mnuWallW2.Checked = True
		mnuWallW3.Checked = False
		
		setDefWallWidth(chkOpenCanbus, 15)
	End Sub
	
	Private Sub mnuWallW3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW3.Click
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 'Mod
		
		ttObj.mnuWallW0.Checked = False
		ttObj.mnuWallW1.Checked = False
		ttObj.mnuWallW2.Checked = False
		ttObj.mnuWallW3.Checked = True
		
		mnuWallW0.Checked = False
		mnuWallW1.Checked = False
		mnuWallW2.Checked = False
		mnuWallW3.Checked = True
		
		setDefWallWidth(chkOpenCanbus, 20)
	End Sub
	
	Private Sub mnuWallW0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWallW0.Click
		Dim ttObj As MainCanbus = CType(chkOpenCanbus(), MainCanbus) : If IsNothing(ttObj) Then Exit Sub 'Mod
		
		ttObj.mnuWallW0.Checked = True
		ttObj.mnuWallW1.Checked = False
		ttObj.mnuWallW2.Checked = False
		ttObj.mnuWallW3.Checked = False
		
		mnuWallW0.Checked = True
		mnuWallW1.Checked = False
		mnuWallW2.Checked = False
		mnuWallW3.Checked = False
		
		setDefWallWidth(chkOpenCanbus, 0)
	End Sub
	
	Private Sub MDIForm1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
		' The value KeyDown stored is handed back to setKeyUp, whose result of 0 clears the flag
		' for the next key.
		kModify = setKeyUp(CInt(kModify), CInt(e.KeyCode))
	End Sub
	
	Private Sub MDIForm1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		kModify = setKeyDown(CInt(e.KeyCode))
	End Sub
	
	Private Sub MDIForm1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
	End Sub
	
	Private Sub mnuHeyaMarge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHeyaMarge.Click
		' The cast result is passed on unchecked, so Nothing reaches setHeyaMarge when no canvas
		' is open.
		setHeyaMarge(CType(chkOpenCanbus(), MainCanbus)) 'Mod
	End Sub
	
	Private Sub colorBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorBack.Click
		' Both handlers only pass a fixed key, "B" or "Hatch", to a shared dialog routine.
		DialogColor("B")
	End Sub
	
	Private Sub Draw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Draw.Click
		openDialog("Hatch")
	End Sub
End Class
