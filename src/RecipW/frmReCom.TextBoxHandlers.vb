Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Redisplays every stored operating value in the currently selected units. Temperatures,
	''' superheat, subcooling, capacity and power come from the m-prefixed fields, which keep values
	''' independent of display units. Pressures are not converted from their own fields: each is
	''' recomputed with gobjRefrigerant.Zpres from its temperature for refrigerant mstrRef, then
	''' formatted.
	''' </summary>
	Public Sub mnuUnit_Click_sTxtValChng(ByRef tmpStr As String)
		
		txtTc.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTc), "Off", gstrTempUnit)
		' Condensing pressure is refreshed from msngTc, so msngPc always matches the saturation
		' value for the current refrigerant after a unit change.
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
		txtPc.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPc), "Off", gstrPresUnit)
		
		txtTe.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTe), "Off", gstrTempUnit)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
		txtPe.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPe), "Off", gstrPresUnit)
		
		' The intermediate values go to labels rather than text boxes, so they are display-only
		' here.
		lblTmIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTm), "Off", gstrTempUnit)
		msngPm = gobjRefrigerant.Zpres(mstrRef, msngTm)
		lblPmIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPm), "Off", gstrPresUnit)
		
		' Superheat and subcooling are temperature differences, so they pass through
		' IndiUnitCh_dTemp instead of IndiUnitCh_Temp.
		txtSh.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
		txtShm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
		txtSc.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)
		txtScm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
		
		lblRTIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngRT), "Off", gstrCapaUnit)
		' Power uses the form's own modUnitChngPower_Indi rather than a basUnit routine, with the
		' unit held in gstrPowerUnit.
		lblKwIndi.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngKw), "Off", gstrPowerUnit)
		
		' The required-capacity box holds the user's entry. The cboRT change that sets its unit has
		' already converted it, so it is not taken from msngRT here.
	End Sub
	''' <summary>
	''' Switches the edition wording, then refreshes file names and the form and project captions
	''' for the new edition. It then writes the result file. When a model is selected from
	''' cboSelectModel, the model text must parse into a series and a nonzero cylinder count first.
	''' </summary>
	Public Sub mnuUSindi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSIndi.Click
		Dim strTempModel As String
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		modEditionWordChng(mnuUSIndi, gstrEdition)
		modFileNameSetting(mnuUSIndi)
		frmCaptionSetting()
		ctlProject1.ctlProjectControlCaption()
		
		If mnuSelectModel.Checked Then
			strTempModel = cboSelectModel.Text
			' modSelModelString fills mstrSeri, mintCyl and msngRpm from the combo text, and the
			' test below reads them right after.
			modSelModelString(strTempModel, mstrSeri, mintCyl, msngRpm)
			'Select compressor model
			If mstrSeri = "Select" Or mintCyl = 0 Then
				' An unparsed model leaves "Select" or zero cylinders. The handler then stops
				' before writing output and before the title below is rebuilt.
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			frmResultFileOut()
			' After output the series and cylinder fields go back to the placeholder state, so
			' later code sees no model chosen until one is parsed again.
			mstrSeri = "Select"
			mintCyl = 0
		Else
			frmResultFileOut()
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' The title is rebuilt from entry 2 of the main word file plus the project name.
		Me.Text = modWordReading(gstrMainWordFile, 2) + "- Project:" + gstrProjectName
	End Sub
	''' <summary>
	''' Shared handler for the two valve menu items. It works out which one was clicked, clears the
	''' selection and result displays, and leaves only that item checked. It recalculates when
	''' gflgCalc is -1.
	''' </summary>
	Public Sub mnuValve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuValve_0.Click, _mnuValve_1.Click
		Dim intValveOld As Short
		intValveOld = 0
		
		' Identity comparison on the sender picks the item. Any other sender keeps the default of
		' 0 and checks the first item.
		If eventSender Is _mnuValve_0 Then
			intValveOld = 0
		ElseIf eventSender Is _mnuValve_1 Then 
			intValveOld = 1
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Selection and results are cleared before the check marks change, so no result stays on
		' screen for the previous valve choice.
		frmSelectFalse()
		frmResultFalse()
		_mnuValve_0.Checked = False
		_mnuValve_1.Checked = False
		If intValveOld = 0 Then
			_mnuValve_0.Checked = True
		ElseIf intValveOld = 1 Then 
			_mnuValve_1.Checked = True
		End If
		' cmdCalc_Click is called directly, with cmdCalc as sender, so the results reflect the new
		' valve at once.
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	Private Sub txtPc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Enter
		
		' InStr of a string within itself returns 1, and for an empty string also 1. The start is
		' therefore Max(0, 1 - 1) = 0, and with the length below the whole entry is selected for
		' overtyping.
		txtPc.SelectionStart = Math.Max(0, InStr(txtPc.Text, txtPc.Text) - 1)
		txtPc.SelectionLength = Len(txtPc.Text)
		
	End Sub
	''' <summary>
	''' Enter (code 13) commits the value by running the Leave handler directly, without moving
	''' focus. Every other key passes through unchanged.
	''' </summary>
	Private Sub txtPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtPc_Leave(txtPc, New System.EventArgs())
		End If
		' A zeroed key becomes Chr(0) and is marked handled, so the Enter keystroke is not passed
		' on to the box.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	''' <summary>
	''' Applies a typed condensing pressure, read in the unit shown in cboPc. It exits early when
	''' the box still shows msngPc formatted in that unit, so merely tabbing through clears nothing
	''' and triggers no recalculation.
	''' </summary>
	Private Sub txtPc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboPc.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(tmpStr, msngPc), "Off", tmpStr)) = Trim(txtPc.Text) Then Exit Sub
		
		frmSelectFalse()
		' The last argument is the second digit of gintInitFile, e.g. 31 gives "31", Mid yields
		' "1", and CShort gives 1. modChngPc receives the pressure and temperature boxes and both
		' unit names, so it can update the paired temperature too.
		modChngPc(txtPc, txtTc, mnuProtect, tmpStr, Trim(cboTc.Text), msngPc, msngPe, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
		' Every Leave handler in this file ends the same way: the calculation reruns only when
		' gflgCalc is -1.
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtPe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Enter
		
		txtPe.SelectionStart = Math.Max(0, InStr(txtPe.Text, txtPe.Text) - 1)
		txtPe.SelectionLength = Len(txtPe.Text)
		
	End Sub
	Private Sub txtPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtPe_Leave(txtPe, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtPe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboPe.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(tmpStr, msngPe), "Off", tmpStr)) = Trim(txtPe.Text) Then Exit Sub
		
		frmSelectFalse()
		' The evaporating side passes msngPc, msngDrPs and msngSh. The condensing side passes
		' msngPe and msngDrPd instead.
		modChngPe(txtPe, txtTe, mnuProtect, tmpStr, Trim(cboTe.Text), msngPe, msngPc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtRequiredRT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRequiredRT.Enter
		
		txtRequiredRT.SelectionStart = Math.Max(0, InStr(txtRequiredRT.Text, txtRequiredRT.Text) - 1)
		txtRequiredRT.SelectionLength = Len(txtRequiredRT.Text)
		
	End Sub
	''' <summary>
	''' frmSelectFalse runs on every keystroke, not only on Enter, so any edit of the required
	''' capacity clears the current selection.
	''' </summary>
	Private Sub txtRequiredRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRequiredRT.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		frmSelectFalse()
		If KeyAscii = 13 Then
			KeyAscii = 0
			' Enter here starts selection through btnSelect_Click with _btnSelect_0 as sender,
			' instead of committing through a Leave handler.
			btnSelect_Click(_btnSelect_0, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtRpm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpm.Enter
		
		txtRpm.SelectionStart = Math.Max(0, InStr(txtRpm.Text, txtRpm.Text) - 1)
		txtRpm.SelectionLength = Len(txtRpm.Text)
		
	End Sub
	Private Sub txtRpm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtRpm_Leave(txtRpm, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	''' <summary>
	''' Rejects text that cannot convert to Single. The On Error branch shows message 253 when
	''' gblnFlgRetrieve is set, then puts the stored msngRpm back in the box.
	''' </summary>
	Private Sub txtRpm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpm.Leave
		
		On Error GoTo SkipException
		
		' An unchanged speed exits here. Otherwise results are cleared, the text colour is reset
		' to black (OLE 0), and modChkRpm checks the value against the refrigerant, series and
		' cylinder count.
		If msngRpm = CSng(txtRpm.Text) Then Exit Sub
		
		frmResultFalse()
		txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		Exit Sub
		
SkipException: 
		If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 253), MsgBoxStyle.OkOnly, "RECIPW")
		txtRpm.Text = Str(msngRpm)
		' Resume Next continues at the statement after the one that raised the error. If the
		' conversion in the comparison fails, execution goes on into the result clearing and
		' modChkRpm with the restored text.
		Resume Next
		
	End Sub
	Private Sub txtSc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Enter
		
		txtSc.SelectionStart = Math.Max(0, InStr(txtSc.Text, txtSc.Text) - 1)
		txtSc.SelectionLength = Len(txtSc.Text)
		
	End Sub
	Private Sub txtSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtSc_Leave(txtSc, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtSc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboSc.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(tmpStr, msngSc), "Off", tmpStr)) = Trim(txtSc.Text) Then Exit Sub
		
		frmSelectFalse()
		' Subcooling entries go through modChkShSc with 5 as the last argument, as does txtScm.
		' txtShm passes 0.
		modChkShSc(txtSc, tmpStr, msngSc, 5)
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtScm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Enter
		
		txtScm.SelectionStart = Math.Max(0, InStr(txtScm.Text, txtScm.Text) - 1)
		txtScm.SelectionLength = Len(txtScm.Text)
		
	End Sub
	Private Sub txtScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtScm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtScm_Leave(txtScm, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtScm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboScm.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(tmpStr, msngScm), "Off", tmpStr)) = Trim(txtScm.Text) Then Exit Sub
		
		frmSelectFalse()
		modChkShSc(txtScm, tmpStr, msngScm, 5)
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
		
		txtSh.SelectionStart = Math.Max(0, InStr(txtSh.Text, txtSh.Text) - 1)
		txtSh.SelectionLength = Len(txtSh.Text)
		
	End Sub
	Private Sub txtSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSh.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtSh_Leave(txtSh, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	''' <summary>
	''' A superheat change also reruns modChngTe with the current evaporating pressure and
	''' temperature units. The evaporating values are passed together with msngSh, so they are
	''' recomputed with the new superheat.
	''' </summary>
	Private Sub txtSh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboSh.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(tmpStr, msngSh), "Off", tmpStr)) = Trim(txtSh.Text) Then Exit Sub
		
		frmSelectFalse()
		modChkSh(txtSh, mnuSh, tmpStr, msngSh, msngShIn)
		modChngTe(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtShm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Enter
		
		txtShm.SelectionStart = Math.Max(0, InStr(txtShm.Text, txtShm.Text) - 1)
		txtShm.SelectionLength = Len(txtShm.Text)
		' SelectAll already selects the full text, repeating the effect of the two lines above.
		txtShm.SelectAll()
		
	End Sub
	Private Sub txtShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtShm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtShm_Leave(txtShm, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtShm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboShm.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(tmpStr, msngShm), "Off", tmpStr)) = Trim(txtShm.Text) Then Exit Sub
		
		frmSelectFalse()
		modChkShSc(txtShm, tmpStr, msngShm, 0)
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtTc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Enter
		
		txtTc.SelectionStart = Math.Max(0, InStr(txtTc.Text, txtTc.Text) - 1)
		txtTc.SelectionLength = Len(txtTc.Text)
		
	End Sub
	Private Sub txtTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtTc_Leave(txtTc, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtTc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Leave
		Dim tmpStr As String
		tmpStr = Trim(cboTc.Text)
		If Trim(gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(tmpStr, msngTc), "Off", tmpStr)) = Trim(txtTc.Text) Then Exit Sub
		
		frmSelectFalse()
		' The argument order matches modChngPc, but the slot after msngPc carries msngTe instead
		' of msngPe.
		modChngTc(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), tmpStr, msngPc, msngTe, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Private Sub txtTe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Enter
		
		txtTe.SelectionStart = Math.Max(0, InStr(txtTe.Text, txtTe.Text) - 1)
		txtTe.SelectionLength = Len(txtTe.Text)
		
	End Sub
	''' <summary>
	''' Same Enter handling as the other boxes: it commits the evaporating temperature through
	''' txtTe_Leave and suppresses the keystroke.
	''' </summary>
	Private Sub txtTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			txtTe_Leave(txtTe, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
End Class
End Namespace
