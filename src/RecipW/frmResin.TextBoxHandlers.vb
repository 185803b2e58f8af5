' Handles the form's menu picks and the edit boxes for its operating values, and packs the form's
' state into the shared Inouts array. Each numeric box follows one path. On Enter its whole text
' is selected. In KeyPress the Enter key is swallowed and turned into a direct call to the Leave
' handler. Leave compares the stored value, formatted in the unit chosen in its combo box, with
' the typed text, and only when they differ does it clear the current selection, pass the fields
' to a module routine, and rerun cmdCalc_Click if gflgCalc is -1. Form fields such as msngPc,
' msngTe and mstrSeri, and globals such as gflgCalc and gstrEdition, are shared by all these
' handlers, so a change in one box can update another box and the next calculation.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ATLRar1071
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form
	
	
	
	'''''''''''''''''''''''''''''''''''''''
	' Reference from Pprecip.frm as of the Condensing Point frmResin
	
	
	
	
	Public Sub mnuUSindi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSIndi.Click
		
		' Applies the edition word change and file name setting for this menu, refreshes the form
		' and project control captions, then writes the result file. When mnuSelectModel is
		' checked, the model comes from cboSelectModel.Text through modSelModelString, which fills
		' mstrSeri, mintCyl and msngRpm. Nothing is written while that text still yields "Select"
		' or zero cylinders. The wait cursor set here is restored on both exits.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		modEditionWordChng(mnuUSIndi, gstrEdition)
		modFileNameSetting(mnuUSIndi)
		
		frmCaptionSetting()
		ctlProject1.ctlProjectControlCaption()
		
		If mnuSelectModel.Checked = True Then
			
			Dim strTmp As String = cboSelectModel.Text
			modSelModelString(strTmp, mstrSeri, mintCyl, msngRpm)
			
			' Exiting here also skips the title update at the end, though frmCaptionSetting has
			' already run.
			If (mstrSeri = "Select" Or mintCyl = 0) Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			
			frmResultFileOut()
			' Puts the series and cylinder fields back to "Select" and 0 after writing, so a later
			' pass needs a model again; msngRpm keeps the parsed value.
			mstrSeri = "Select"
			mintCyl = 0
		Else
			frmResultFileOut()
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' The title is word entry 1 of gstrMainWordFile followed by the project name.
		Text = modWordReading(gstrMainWordFile, 1) + "- Project:" + gstrProjectName
	End Sub
	
	''' <summary>
	''' One handler serves all three valve items: the sender decides which item ends up checked, and
	''' the existing selection and results are cleared before an optional recalculation.
	''' </summary>
	Public Sub mnuValve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuValve_0.Click, _mnuValve_1.Click, _mnuValve_2.Click
		Dim intIndex As Short = 0
		Dim objMenu As New System.Windows.Forms.ToolStripMenuItem
		
		
		If eventSender Is _mnuValve_0 Then
			intIndex = 0
			objMenu = _mnuValve_0
		ElseIf eventSender Is _mnuValve_1 Then 
			intIndex = 1
			objMenu = _mnuValve_1
		ElseIf eventSender Is _mnuValve_2 Then 
			intIndex = 2
			objMenu = _mnuValve_2
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Clears the selection and the result display first, so nothing shown belongs to the
		' previous valve choice.
		fraSelectFalse()
		frmResultFalse()
		
		' Unchecks all three and then checks only the clicked one, so exactly one of the three
		' stays checked.
		_mnuValve_0.Checked = False
		_mnuValve_1.Checked = False
		_mnuValve_2.Checked = False
		objMenu.Checked = True
		
		' gflgCalc holds -1, the numeric value of True in VB, when results should follow each
		' input change automatically.
		If gflgCalc = -1 Then
			
			cmdCalc_Click(cmdCalc, New System.EventArgs())
			
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Selects the whole text so typing replaces the value. InStr of a string in itself gives 1 for
	''' non-empty text, so the start works out to 0, and Math.Max keeps it at 0 for empty text.
	''' Every _Enter handler below uses this same pattern.
	''' </summary>
	Private Sub txtPc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		txtPc.SelectionStart = Math.Max(0, InStr(txtPc.Text, txtPc.Text) - 1)
		txtPc.SelectionLength = VB.Len(txtPc.Text)
		
	End Sub
	
	''' <summary>
	''' Turns the Enter key (code 13) into a commit. The Leave handler runs at once, and the key is
	''' replaced by Chr(0) and marked handled so the box never receives it. Focus stays in the box,
	''' so Leave runs again when focus really moves. Its early-exit check stops that second run if
	''' the stored value by then formats to the same text. The other _KeyPress handlers follow this
	''' pattern.
	''' </summary>
	Private Sub txtPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtPc_Leave(txtPc, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Commits an edited value. The stored msngPc is converted into the unit shown in cboPc by
	''' IndiUnitCh_Pres, rounded by gobjRar3.RoundFormat, and compared with the trimmed text. If
	''' they are equal, nothing changed and the handler returns without clearing anything.
	''' </summary>
	Private Sub txtPc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Leave
		
		Dim strUnit As String
		
		strUnit = Trim(cboPc.Text)
		
		'Form Field -> txtPc
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Pres(strUnit, msngPc), "Off", strUnit)) = Trim(txtPc.Text) Then Exit Sub
		
		Call fraSelectFalse()
		
		' modChngPc receives both the Pc and Tc boxes with their units, so one change can touch
		' txtTc too. The last argument is the second character of gintInitFile converted by
		' CShort, which raises an error unless that character is numeric.
		modChngPc(txtPc, txtTc, mnuProtect, strUnit, Trim(cboTc.Text), msngPc, msngPe, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

		' Called after both Pc and Tc changes, once modChngPc has finished.
		frmCo2GusCoolerSetting()    'added 2011A
		
		'Add new screen operation 20070228
		If gflgCalc = -1 Then
			
			' Calling the click handler directly recalculates with the new value without the user
			' pressing the button.
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
			
		End If
	End Sub
	
	Private Sub txtPe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		txtPe.SelectionStart = Math.Max(0, InStr(txtPe.Text, txtPe.Text) - 1)
		txtPe.SelectionLength = VB.Len(txtPe.Text)
		
		
	End Sub
	
	Private Sub txtPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtPe_Leave(txtPe, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Follows the same flow as txtPc_Leave, using cboPe units. modChngPe also gets txtTe, msngDrPs
	''' and msngSh. Unlike the Pc and Tc paths, no frmCo2GusCoolerSetting call follows.
	''' </summary>
	Private Sub txtPe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Leave
		Dim strUnit As String
		strUnit = Trim(cboPe.Text)
		
		'Form Field -> txtPe
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Pres(strUnit, msngPe), "Off", strUnit)) = Trim(txtPe.Text) Then Exit Sub
		
		Call fraSelectFalse()
		
		modChngPe(txtPe, txtTe, mnuProtect, strUnit, Trim(cboTe.Text), msngPe, msngPc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

		'Add new screen operation 20070228
		If gflgCalc = -1 Then
			
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
			
		End If
		
	End Sub
	
	Private Sub txtRequiredRT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRequiredRT.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtRequiredRT.SelectionStart = Math.Max(0, InStr(txtRequiredRT.Text, txtRequiredRT.Text) - 1)
		 txtRequiredRT.SelectionLength = VB.Len(txtRequiredRT.Text)
		
		
	End Sub
	
	''' <summary>
	''' Every keystroke clears the current selection through fraSelectFalse, before the key is even
	''' checked. Enter is swallowed and runs btnSelect_Click with _btnSelect_0 as sender, so Enter
	''' acts like pressing that button. No Leave handler for this box is wired here.
	''' </summary>
	Private Sub txtRequiredRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRequiredRT.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call fraSelectFalse()
		
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call btnSelect_Click(_btnSelect_0, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRpm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpm.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtRpm.SelectionStart = Math.Max(0, InStr(txtRpm.Text, txtRpm.Text) - 1)
		 txtRpm.SelectionLength = VB.Len(txtRpm.Text)
		
	End Sub
	
	Private Sub txtRpm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtRpm_Leave(txtRpm, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' This box has no unit combo, so msngRpm is compared directly with CSng of the text.
	''' </summary>
	Private Sub txtRpm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpm.Leave
		' Text that CSng cannot convert, or an error raised inside a called routine, jumps to
		' labelErr.
		On Error GoTo labelErr
		
		'Form Field -> txtRpm
		If msngRpm = CSng(txtRpm.Text) Then Exit Sub
		
		' Only the results are cleared here, not the selection frame that the other boxes clear.
		Call frmResultFalse()
		
		'Add new screen operation 20070228
		txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
		
		' The text colour was just reset to black (OLE colour 0). modChkRpm then receives the box,
		' the model fields and msngPe.
		Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(gintInitFile, 2, 1)), msngPe)

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
		Exit Sub
		
' A message appears only when gblnFlgRetrieve is True; either way the box text is restored from
' msngRpm. Str puts a leading space before a non-negative number, so 1450 gives " 1450".
labelErr: 
		If gblnFlgRetrieve = True Then
			MsgBox(modWordReading(gstrMainWordFile, 253), MsgBoxStyle.OKOnly, "RECIPW")
		End If
		txtRpm.Text = Str(msngRpm)
		' Resume Next continues at the statement after the one that failed. A failed comparison
		' therefore still goes on to frmResultFalse and modChkRpm, now with the restored text.
		Resume Next
	End Sub
	
	Private Sub txtSc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtSc.SelectionStart = Math.Max(0, InStr(txtSc.Text, txtSc.Text) - 1)
		 txtSc.SelectionLength = VB.Len(txtSc.Text)
		
	End Sub
	
	Private Sub txtSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtSc_Leave(txtSc, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Uses the same compare-and-exit flow, converting msngSc with IndiUnitCh_dTemp for the unit in
	''' cboSc.
	''' </summary>
	Private Sub txtSc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Leave
		Dim strUnit As String
		Dim sngMin As Single
		
		strUnit = Trim(cboSc.Text)
		
		'Form Field -> txtSc
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strUnit, msngSc), "Off", strUnit)) = Trim(txtSc.Text) Then Exit Sub
		
		Call fraSelectFalse()
		
		' 5 is passed as sngMin to modChkShSc along with the box, the unit and msngSc. No modChng
		' routine follows, unlike the Sh path.
		sngMin = 5#
		Call modChkShSc(txtSc, strUnit, msngSc, sngMin)
		
		'Add new screen operation 20070228
		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub
	
	Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtSh.SelectionStart = Math.Max(0, InStr(txtSh.Text, txtSh.Text) - 1)
		 txtSh.SelectionLength = VB.Len(txtSh.Text)
		
	End Sub
	
	Private Sub txtSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSh.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtSh_Leave(txtSh, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtSh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Leave
		Dim strUnit As String
		strUnit = Trim(cboSh.Text)
		
		'Form Field -> txtSh
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strUnit, msngSh), "Off", strUnit)) = Trim(txtSh.Text) Then Exit Sub
		
		Call fraSelectFalse()
		
		' Besides the value, modChkSh also receives mnuSh and msngShIn.
		Call modChkSh(txtSh, mnuSh, strUnit, msngSh, msngShIn)

		' This is the same modChngTe call that txtTe_Leave makes, fed from the current Pe and Te
		' boxes and units. Because msngSh is one of its inputs, a new Sh value is applied as if Te
		' had been re-entered.
		Call modChngTe(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

		'Add new screen operation 20070228
		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub
	
	Private Sub txtTc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtTc.SelectionStart = Math.Max(0, InStr(txtTc.Text, txtTc.Text) - 1)
		 txtTc.SelectionLength = VB.Len(txtTc.Text)
		
	End Sub
	
	Private Sub txtTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtTc_Leave(txtTc, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Leave
		
		Dim strUnit As String
		strUnit = Trim(cboTc.Text)
		
		'Form Field -> txtTc
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(strUnit, msngTc), "Off", strUnit)) = Trim(txtTc.Text) Then Exit Sub
		
		Call fraSelectFalse()

		' The argument order mirrors modChngPc, with the pressure box and unit first and then
		' temperature. msngTe is passed where the Pc path passes msngPe.
		modChngTc(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), strUnit, msngPc, msngTe, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

		' The same setting call as in the Pc path, made after modChngTc.
		frmCo2GusCoolerSetting()    'added 2011A

		'Add new screen operation 20070228
		If gflgCalc = -1 Then

			Call cmdCalc_Click(cmdCalc, New System.EventArgs())

		End If
	End Sub
	
	Private Sub txtTe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Enter
		
		'=== Added on Jul.1.2000 for Japanese Verson ===
		 txtTe.SelectionStart = Math.Max(0, InStr(txtTe.Text, txtTe.Text) - 1)
		 txtTe.SelectionLength = VB.Len(txtTe.Text)
		
	End Sub
	
	Private Sub txtTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtTe_Leave(txtTe, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Leave
		Dim strUnit As String
		strUnit = Trim(cboTe.Text)
		
		'Form Field -> txtTe
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(strUnit, msngTe), "Off", strUnit)) = Trim(txtTe.Text) Then Exit Sub
		
		Call fraSelectFalse()
		
		' Passes msngTc where the Pe path passes msngPc, and passes msngSh just as txtSh_Leave
		' does.
		modChngTe(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), strUnit, msngPe, msngTc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

		'Add new screen operation 20070228
		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Shows or hides mnuUSIndi based on the first four characters of gstrEdition. Any unlisted
	''' code leaves the current visibility unchanged.
	''' </summary>
	Private Sub frmUsIndiSetting()
		Select Case Mid(gstrEdition, 1, 4)
			Case "Ejpn"
				mnuUSIndi.Visible = True
			Case "Eusa"
				mnuUSIndi.Visible = False
				
			Case "Erus"
				mnuUSIndi.Visible = True
				
			Case Else
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Reads characters 21 to 24 of gstrEdition. Mid returns an empty string when the edition is
	''' shorter than 21 characters, so such editions fall into Case Else and the menu is hidden.
	''' </summary>
	Private Sub frmOilConIndiSetting()
		Select Case Mid(gstrEdition, 21, 4)
			Case "Leur"
				mnuOilcon.Visible = True
			Case Else
				mnuOilcon.Visible = False
		End Select
		
	End Sub
	
	''' <summary>
	''' Works like frmUsIndiSetting but for mnuScroll: unlisted codes leave its visibility as it is.
	''' </summary>
	Private Sub frmMnuScrollSetting()
		Select Case Mid(gstrEdition, 1, 4)
			Case "Ejpn"
				mnuScroll.Visible = True
			Case "Eusa"
				mnuScroll.Visible = False
			Case Else
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Reads the same characters as frmOilConIndiSetting, but here unlisted codes, including the
	''' empty result for a short edition, leave mnuScrew unchanged.
	''' </summary>
	Private Sub frmScrewIndiSetting()
		Select Case Mid(gstrEdition, 21, 4)
			Case "Lfac"
				mnuScrew.Visible = True
			Case "Ltai"
				mnuScrew.Visible = False
			Case Else
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Packs form fields and globals into fixed slots of Inouts. Array.Clear resets every slot
	''' first, so unassigned slots such as 0, 2 and 4 hold their default rather than values from an
	''' earlier call. The highest slot written is 105, so Inouts needs at least 106 elements, or an
	''' IndexOutOfRangeException is thrown.
	''' </summary>
	Private Sub frmReplaceArray()
		
		Array.Clear(Inouts, 0, Inouts.Length)
		
		Inouts(1) = mstrRef
		Inouts(3) = mstrSeri
		Inouts(5) = mintCyl
		Inouts(7) = mintLoad
		Inouts(9) = msngRpm
		Inouts(11) = mstrModel
		Inouts(13) = msngEvCoeff
		Inouts(14) = msngKwCoeff
		' Slot 15 holds msngGcOut when gflgSuperCritical is True and msngTc otherwise. Slot 93
		' receives msngGcOut in both cases.
		If gflgSuperCritical = True Then
			Inouts(15) = msngGcOut
		Else
			Inouts(15) = msngTc
		End If
		Inouts(16) = msngTe
		Inouts(17) = msngSh
		Inouts(18) = msngShIn
		Inouts(21) = msngSc
		Inouts(23) = msngToil
		Inouts(25) = msngPc
		Inouts(26) = msngPe
		Inouts(27) = msngDrPs
		Inouts(28) = msngDrPd
		Inouts(31) = msngTd
		Inouts(32) = msngTs
		Inouts(34) = msngPs
		Inouts(36) = msngPd
		Inouts(37) = msngVTH
		Inouts(39) = msngRT
		Inouts(40) = msngKw
		Inouts(42) = msngEv
		Inouts(44) = mflgWithOC
		Inouts(46) = mflgDXOC
		Inouts(49) = mflgWOC
		Inouts(51) = mflgBooster
		Inouts(58) = msngOHR
		Inouts(60) = msngGL
		Inouts(68) = msngQvs
		Inouts(70) = msngQvd
		Inouts(76) = msngCOP
		Inouts(77) = gsngTo
		Inouts(78) = gsngTb
		Inouts(79) = gsngToL
		Inouts(80) = gsngTbL
		Inouts(81) = gsngTu
		Inouts(82) = gsngTf
		Inouts(84) = mflgTotalErr
		Inouts(85) = mstrLimitMsg
		Inouts(86) = gblnFlgFatalErr
		Inouts(87) = gintInitFile
		Inouts(88) = gstrEdition
		Inouts(89) = msngQmd
		Inouts(90) = msngJHR
		Inouts(91) = msngOilconsumption
		Inouts(92) = msngGD2
		' Each slot is independent, so writing 103 and 104 before 93 to 102 does not change the
		' result.
		Inouts(103) = gflgFlyWheel
		Inouts(104) = gstrFlyWheel
		Inouts(93) = msngGcOut
		Inouts(94) = msngdTPinch
		Inouts(95) = msngTwIn
		Inouts(96) = msngTwOut
		Inouts(97) = msngdTapro
		Inouts(98) = msngRTh
		Inouts(99) = msngCOPh
		Inouts(100) = msngCOPt
		Inouts(101) = gflgSuperCritical
		Inouts(102) = gflgGCPinchTempInput
		Inouts(105) = msngOilaftersepa
	End Sub
End Class
End Namespace
