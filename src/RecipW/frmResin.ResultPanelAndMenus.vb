' Handles the menu commands and result panel of the calculation form, sharing module fields
' (mstrRef, mstrSeri, mintCyl, the temperatures and pressures) and global flags with the rest of
' the program. Most option handlers first clear the model selection and result panel, then either
' rerun cmdCalc when gflgCalc is -1 or rewrite the output through frmResultFileOut. In
' select-model mode the chosen model is parsed into mstrSeri, mintCyl and msngRpm just before
' output, then reset to "Select" and 0. mnuCalc sweeps rpm, condensing temperature, evaporating
' temperature and load, storing one result row per case before writing the output. The Refprop
' flag and version are copied from gobjRefrigerant to gobjRar1 through gobjRar5 each time they
' change, so that all six objects hold the same setting.
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Enables the result labels, the two unit combos and the print and detail buttons together.
	''' The menu handlers below disable the same panel through frmResultFalse whenever an input
	''' changes.
	''' </summary>
	Private Sub frmResultTrue()
		lblModel.Enabled = True
		lblModelIndi.Enabled = True
		lblOc.Enabled = True
		lblOcIndi.Enabled = True
		lblKW.Enabled = True
		lblKwIndi.Enabled = True
		cboKW.Enabled = True
		lblRT.Enabled = True
		lblRTIndi.Enabled = True
		cboRT.Enabled = True
		cmdPrint.Enabled = True
		cmdIndi.Enabled = True
	End Sub

	''' <summary>
	''' Disables the model selector and empties its list. Callers that need the selected model text
	''' must read cboSelectModel.Text before calling this, as mnuGD2_Click does.
	''' </summary>
	Private Sub fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é
		lblSelectModel.Enabled = False
		cboSelectModel.Enabled = False

		cboSelectModel.Items.Clear()
	End Sub

	Private Sub frmTxtInitialize()
		' FromOle(0) is black, so this returns all five input boxes to the default text color.
		txtTc.ForeColor = ColorTranslator.FromOle(0)
		txtPc.ForeColor = ColorTranslator.FromOle(0)
		txtTe.ForeColor = ColorTranslator.FromOle(0)
		txtPe.ForeColor = ColorTranslator.FromOle(0)
		txtRpm.ForeColor = ColorTranslator.FromOle(0)
	End Sub

	''' <summary>
	''' Reads Cancel and writes the same value back, so closing goes ahead unless another handler
	''' cancels it.
	''' </summary>
	Private Sub frmResin_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim CloseReason As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub frmResin_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Turns Refprop off on the refrigerant object and copies that value to all five gobjRar
		' objects, leaving them agreeing with gflgRefprop after the form closes.
		With gobjRefrigerant
			.FlgRefprop = False
			gobjRar1.FlgRefprop = .FlgRefprop
			gobjRar2.FlgRefprop = .FlgRefprop
			gobjRar3.FlgRefprop = .FlgRefprop
			gobjRar4.FlgRefprop = .FlgRefprop
			gobjRar5.FlgRefprop = .FlgRefprop
		End With
		gflgRefprop = False

		' The other two forms are closed only while this form is still visible.
		If Me.Visible Then
			My.Forms.frmRecipW.Close()
			My.Forms.CalroLio_SCREWW_frmStart.Close()
		End If
	End Sub

	Private Sub lblRpm_DoubleClick(eventSender As Object, eventArgs As System.EventArgs) Handles lblRpm.DoubleClick
		' Places the input calculator against the right edge of the rpm box; for example, form
		' Left 100, frame Left 10, box Left 50 and Width 60 give 220.
		gintInpCalRight = CInt(Me.Left + fraComp.Left + txtRpm.Left + txtRpm.Width)
		gintInpCalTop = CInt(Me.Top + fraComp.Top + txtRpm.Top)
		modInpCalclator(txtRpm)
		' Runs the same handling as leaving the rpm box, so the value typed in the calculator is
		' processed as if entered by hand.
		txtRpm_Leave(txtRpm, New System.EventArgs())
	End Sub

	Private Sub lblRquiredRT_DoubleClick(eventSender As Object, eventArgs As System.EventArgs) Handles lblRquiredRT.DoubleClick
		gintInpCalRight = CInt(Me.Left + fraComp.Left + txtRequiredRT.Left + txtRequiredRT.Width)
		gintInpCalTop = CInt(Me.Top + fraComp.Top + txtRequiredRT.Top)
		modInpCalclator(txtRequiredRT)
		' After the value is entered, the selection is rerun as if the first select button had
		' been pressed.
		btnSelect_Click(_btnSelect_0, New System.EventArgs())
	End Sub

	Public Sub mnuGCSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGCSet.Click
		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é
		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()
		'TXT box‚ÌÂF‚ðÁF‚·‚é
		frmTxtInitialize()

		frmCo2GusCoolerSetting() 'CO2 gus cooler‚ÌÝ’è
		' gflgCalc is -1 only while mnuCbtn is checked; in that mode a settings change
		' recalculates at once.
		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub

	Public Sub mnuGD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGD2.Click
		Dim strRetu As String
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'CURSOR‚ðARROW‚©‚çHOURGLASS‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
		' Captured before fraSelectFalse empties the selector list, since the model string is
		' needed further down.
		strRetu = cboSelectModel.Text
		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é
		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()
		gstrSeri = mstrSeri
		gintCyl = mintCyl

		'M’PˆÊ~ŒvZŒ‹‰Ê‚É‚ÄC/W‚ÌEv‚ÆjW‚ÍMH‚Å‚Ífixed‚Á‚Ä‚¢‚éB
		If mstrSeri = "K" Then
			If gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 217), , "RECIPW")
			Else
				'do nothing
			End If
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		' Unchecking turns the flag off directly; checking opens frmGD2 only when gblnFlgRetrieve
		' is set, and otherwise gblnFlgGD2 keeps its previous value.
		If mnuGD2.Checked Then
			gblnFlgGD2 = False
		Else
			If gblnFlgRetrieve Then
				frmGD2.Close()
				frmGD2.ShowDialog()
			End If
		End If
		' The check mark follows gblnFlgGD2 rather than the click, so a dialog that leaves the
		' flag off leaves the item unchecked.
		If gblnFlgGD2 Then
			mnuGD2.Checked = True
		Else
			mnuGD2.Checked = False
		End If

		If mnuSelectModel.Checked Then
			' In select-model mode the saved model text is parsed into series, cylinder count and
			' rpm; "Select" or a zero cylinder count means no model was chosen, and the handler
			' stops without output.
			modSelModelString(strRetu, mstrSeri, mintCyl, msngRpm)
			If mstrSeri = "Select" Or mintCyl = 0 Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			' Resets the selection to its "no model" values after output, so the next pass must
			' parse a model again.
			mstrSeri = "Select"
			mintCyl = 0
		Else
			Call frmResultFileOut()
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'CURSOR‚ðHOURGLASS‚©‚çARROW‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
	End Sub

	Public Sub mnuJHRf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJHRf.Click
		Dim strRetu As String
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' Toggles between "on" and "off" in mstrJHR, which the output step then uses.
		With mnuJHRf
			If .Checked = False Then
				.Checked = True
				mstrJHR = "on"
			Else
				.Checked = False
				mstrJHR = "off"
			End If
		End With

		If mnuSelectModel.Checked Then
			' Unlike mnuGD2_Click, the selector is not cleared here, so its current text is read
			' directly.
			strRetu = cboSelectModel.Text
			modSelModelString(strRetu, mstrSeri, mintCyl, msngRpm)
			If mstrSeri = "Select" Or mintCyl = 0 Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
		Else
			Call frmResultFileOut()
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub

	Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click
		Dim intRpmNo As Short
		Dim intTcNo As Short
		Dim intTeNo As Short
		Dim intLoadNo As Short
		Dim flgUnload As Short
		Dim intHorL As Short
		Dim intRefChk As Short
		Dim intLoadN As Short
		Dim sngRpmS As Single
		Dim sngRpmD As Single
		Dim intRpmN As Short
		Dim sngTcS As Single
		Dim sngTcD As Single
		Dim intTcN As Short
		Dim sngTeS As Single
		Dim sngTeD As Single
		Dim intTeN As Short
		Dim strLoadEntry As String = String.Empty
		Dim intCalcTotal As Short
		Dim strKwUnit As String
		Dim strPcUnit As String
		Dim strTcUnit As String
		Dim strPeUnit As String
		Dim strRtUnit As String
		Dim strTeUnit As String


		frmResultFalse()

		intHorL = 0
		' The start, step and count values for rpm, Tc and Te, and the unload flag, all come from
		' this call; gflgCancel 0 afterwards aborts the run.
		Call modRepeatSetting(cboTc, cboTe, msngTc, msngTe, msngRpm, intHorL, flgUnload, sngRpmS, sngRpmD, intRpmN, sngTcS, sngTcD, intTcN, sngTeS, sngTeD, intTeN)
		If gflgCancel = 0 Then Exit Sub

		If mnuProtect.Checked = False Then
			' The refrigerant and model check runs only while protect mode is off; a result of 0
			' stops the calculation.
			Call mnuCalc_Click_sS_RefModelChk(intRefChk)
			If intRefChk = 0 Then
				Exit Sub
			End If
		End If
		' Unit names are read once, so every case in the sweep is displayed in the same units.
		strRtUnit = Trim(cboRT.Text)
		strKwUnit = Trim(cboKW.Text)
		strTeUnit = Trim(cboTe.Text)
		strPeUnit = Trim(cboPe.Text)
		strTcUnit = Trim(cboTc.Text)
		strPcUnit = Trim(cboPc.Text)

		Call frmflgOilCoolerSetting()

		' Gives the last evaporating temperature in the sweep; for example, start -10, step 5 and
		' count 3 give -10 + 5 * 2 = 0.
		msngTe = sngTeS + sngTeD * (intTeN - 1) 'modele “™‚Íjeffit‚µ‚Ä—^‚¦‚é@@Pe=Zpres(ref,Te),Pc=Zsatt(ref,TC)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

		' With unloading enabled, index 0 of the load entries gives the number of load steps;
		' otherwise a single load step is run.
		If flgUnload = -1 Then
			gobjRar4.RcLoadEntry(mstrRef, mstrSeri, mintCyl, 0, strLoadEntry)
			intLoadN = Val(strLoadEntry)
		Else
			intLoadN = 1 'modResultArraySetting()‚ÌˆÈ‰º‚ÌprogramÌ§´²Ù‚Ì–{”ˆ—‚éB 
		End If

		' Number of cases; for example, 2 rpm values, 3 Tc values, 4 Te values and 1 load give 24.
		' The product is Short, so more than 32767 cases overflow.
		intCalcTotal = (intRpmN * intTcN * intTeN * intLoadN)
		' The bounds include index 0, but mintCalcCount is raised before each store, so rows 1 to
		' intCalcTotal are filled.
		ReDim msngResult(intCalcTotal, 33) 'intCalcTotal‚Í0‚©‚èŽn‚Ü‚é
		ReDim msngResultmsg(intCalcTotal, 2) 'intCalcTotal‚Í0‚©‚èŽn‚Ü‚é

		'OC‚Ì”»’èŒ‹‰Ê‚ÉŒü‚¯
		mintCalcCount = 0

		For intRpmNo = 0 To intRpmN - 1
			' For example, start 1450 and step 50 give 1450, 1500, 1550 for intRpmNo 0, 1, 2; the
			' box shows each value as it is used.
			msngRpm = sngRpmS + sngRpmD * intRpmNo
			txtRpm.Text = Str(msngRpm) '“ü—Í

			For intTcNo = 0 To intTcN - 1
				' Condensing temperature runs from sngTcS in steps of sngTcD, and Pc
				' is then derived from it for the current refrigerant.
				msngTc = sngTcS + sngTcD * intTcNo
				msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)

				' Values are kept internally in the calculation units and converted to the
				' selected display unit only for the text boxes.
				txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcUnit, msngTc), "Off", strTcUnit)
				txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)

				For intTeNo = 0 To intTeN - 1

					msngTe = sngTeS + sngTeD * intTeNo
					' Pe is recomputed from each Te for the current refrigerant, matching how Pc
					' follows Tc above.
					msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

					txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeUnit, msngTe), "Off", strTeUnit)
					txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)


					'-------------------------------------
					' ‰·“x‚É‰ž‚¶‚½pressure ratio‚ð’T‚·
					'-------------------------------------
					For intLoadNo = 1 To intLoadN
						' Loads are fetched by index 1 to intLoadN. cboLoad is set before
						' the booster and replace steps run for this case.
						gobjRar4.RcLoadEntry(mstrRef, mstrSeri, mintCyl, intLoadNo, strLoadEntry)
						' Val reads the leading number from the entry text, and the combo is given
						' the full text so later steps read the same load.
						mintLoad = Val(strLoadEntry)
						cboLoad.Text = strLoadEntry

						'---------------------------------------------------------------
						' 2nd=Call Processing “ü—Í’l‚ðŽc‚µ‚Ä‰Â•Ï¬•ª‚É‘ã“ü‚·‚é,
						'---------------------------------------------------------------
						Call frmflgBoosterSetting()
						' The order matters: booster flags are set before the arrays are replaced,
						' and both happen before tandan runs on Inouts for this case.
						Call frmReplaceArray()
						gobjRar1.tandan(Inouts)


						'---------------------------------------------------------------
						'Ž©“®“ü—Í‚²‚Æ‚Ì“üoŒÉ‚É“ü—Í’l‚ð‘ã“ü‚·‚éB("AC"‚Í{Opti}Œë“¯‚µ‚Ä‚¢‚é‚Ì‚Å“üŒÉ)
						'---------------------------------------------------------------
						Call frmReplaceValue()

						'---------------------------------------------------------------
						' 4th=Call calculate
						'   Output:
						'---------------------------------------------------------------
						mintCalcCount = mintCalcCount + 1
						' Stores this case in row mintCalcCount of msngResult.
						frmResultArraySetting(mintCalcCount)

						'---------------------------------------------------------------
						' 5th=All output(“ü—Í‰Â•Ï¬•ª‚É‘ã“ül‰ÁŽZ‚·‚éB)
						'---------------------------------------------------------------
						lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
						' The indicator labels show the most recent case only; the full set is in
						' msngResult.
						lblKwIndi.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(strKwUnit, msngKw), "Off", strKwUnit)
						lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
					Next
				Next
			Next
		Next

		' Output is written once, after all cases, and the detail view is then loaded from this
		' form.
		frmResultFileOut()

		DetailResultLoad(Me)
	End Sub

	Public Sub mnuCbtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCbtn.Click
		' Toggles automatic recalculation; gflgCalc is -1 when checked and 0 when not, the values
		' the other handlers test.
		If mnuCbtn.Checked Then
			mnuCbtn.Checked = False
			gflgCalc = 0
		Else
			mnuCbtn.Checked = True
			gflgCalc = -1
		End If
	End Sub

	Public Sub mnuCoeff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCoeff.Click


		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é

		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()

		'calculate coeff on menu and Set value on Menu
		Call modCoeffSetting(mnuCoeff, msngEvCoeff, msngKwCoeff)

		If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	Public Sub mnucustmize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnucustmize.Click

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'CURSOR‚ðARROW‚©‚çHOURGLASS‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
		' A new dialog is created on each use, and the three flags are set from the current menu
		' state before it is shown.
		dialogfrmCustomize = New frmCustomize
		If mnuOptionB.Visible Then
			dialogfrmCustomize.mblnFlgChkItemB = True
		Else
			dialogfrmCustomize.mblnFlgChkItemB = False
		End If
		If mnuOptionC.Visible Then
			dialogfrmCustomize.mblnFlgChkItemC = True
		Else
			dialogfrmCustomize.mblnFlgChkItemC = False
		End If
		' The unit flag is the inverse of the third unit item's check mark.
		If _mnuUnit_2.Checked Then
			dialogfrmCustomize.mblnFlgChkMnuUnit = False
		Else
			dialogfrmCustomize.mblnFlgChkMnuUnit = True
		End If
		dialogfrmCustomize.SetRecipWStyle()
		dialogfrmCustomize.ShowDialog()
		Me.Refresh()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'CURSOR‚ðHOURGLASS‚©‚çARROW‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
	End Sub
	Public Sub mnuDropPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDropPress.Click
		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é

		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()

		'TXT box‚ÌÂF‚ðÁF‚·‚é
		frmTxtInitialize()

		'Ä“dŒvao‚Ì”äŠÈŒ^‚ÌvœŒvZ(Pc,Pe)
		Call modDrPresSetting(mnuDropPress, txtPc, txtPe, cboPc, cboPe, msngPe, msngPc, msngDrPs, msngDrPd)

		If mnuSelectModel.Checked = False Then
			' Pressure checks run only when select-model mode is off. The last argument is the
			' second digit of gintInitFile; for example, 315 gives "1" and then 1, while a
			' one-digit value gives an empty string that CShort cannot convert.
			Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))              '²Ù·Ì×²¸îÃÉ’l¥Ù¦ÔÛ¸ÞÅ¼Ý¸ØA¸²°Ù‚ÌÝ’è‚Ü‚Ü
			Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
			' Recalculation here is also limited to non-select mode.
			If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If


	End Sub
	Public Sub mnuEdition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdition.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor  'CURSOR‚ðARROW‚©‚çHOURGLASS‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é

		' Shows or hides the edition label to match the check mark.
		If mnuEdition.Checked Then
			mnuEdition.Checked = False
			lblEdition.Visible = False
		Else
			mnuEdition.Checked = True
			lblEdition.Visible = True
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'CURSOR‚ðHOURGLASS‚©‚çARROW‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
	End Sub

	Public Sub mnuEv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEv.Click
		Dim strRetu As String
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'CURSOR‚ðARROW‚©‚çHOURGLASS‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é

		' The check mark changes first, so the output written below already reflects the new
		' state.
		If mnuEv.Checked Then
			mnuEv.Checked = False
		Else
			mnuEv.Checked = True
		End If

		If mnuSelectModel.Checked Then
			strRetu = cboSelectModel.Text
			modSelModelString(strRetu, mstrSeri, mintCyl, msngRpm)
			If mstrSeri = "Select" Or mintCyl = 0 Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
		Else
			Call frmResultFileOut()
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'CURSOR‚ðHOURGLASS‚©‚çARROW‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
	End Sub

	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		' End stops the whole application right after the close handlers run, including FormClosed
		' above.
		Me.Close()
		End
	End Sub
	Public Sub mnuOilCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOilcon.Click
		Dim strRetu As String
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'CURSOR‚ðARROW‚©‚çHOURGLASS‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é

		' Toggles the check mark, then rewrites the output the same way as mnuEv_Click.
		If mnuOilcon.Checked Then
			mnuOilcon.Checked = False
		Else
			mnuOilcon.Checked = True
		End If

		If mnuSelectModel.Checked Then
			strRetu = cboSelectModel.Text
			modSelModelString(strRetu, mstrSeri, mintCyl, msngRpm)
			If mstrSeri = "Select" Or mintCyl = 0 Then
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
		Else
			Call frmResultFileOut()
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'CURSOR‚ðHOURGLASS‚©‚çARROW‚ÉƒAƒCƒRƒ“‚Ì•ÏŠ·‚·‚é
	End Sub

	Public Sub mnuRefprop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefprop.Click
		Const conTrue As Boolean = True 'ÌªÂÜ’l‚ð—^‚¦‚é
		Const conFalse As Boolean = False 'ÌªÂÜ’l‚ð—^‚¦‚é
		Dim intId As Integer = -1 'ÌªÂÜ’l‚ð—^‚¦‚é
		Dim strDevCd As String 'K600•ÏŠ·–Ú“I

		Dim Dev_List() As String

		Dim i As Integer
		Dim strPc As String 'k600•ÏŠ·‚Ì‚à‚Ì
		Dim strPd As String

		'--------------------------
		' choose OK on msgbox
		'--------------------------

		If mnuRefprop.Checked = False Then
			' The Refprop dialog is shown only when turning Refprop on.
			frmRefprop.ShowDialog()
		End If


		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		If mnuRefprop.Checked = False Then
			' Form_Load()‚©‚çÝ’è‚³‚ê‚é‚©‚çCRefprop‚Ìˆ—‚ªŠÜ‚Ü‚ê‚éB
			With gobjRefrigerant
				' Sets Refprop on in the refrigerant object and copies it to all five gobjRar
				' objects, so every calculation uses the same property source.
				.FlgRefprop = True
				gobjRar1.FlgRefprop = .FlgRefprop
				gobjRar2.FlgRefprop = .FlgRefprop
				gobjRar3.FlgRefprop = .FlgRefprop
				gobjRar4.FlgRefprop = .FlgRefprop
				gobjRar5.FlgRefprop = .FlgRefprop
			End With

			With gobjRefrigerant
				' The chosen version is published globally and copied to all six objects in the
				' same way.
				gintRefpropVer = gintRefpVer
				.intRefpropVer = gintRefpropVer
				gobjRar1.intRefpropVer = .intRefpropVer
				gobjRar2.intRefpropVer = .intRefpropVer
				gobjRar3.intRefpropVer = .intRefpropVer
				gobjRar4.intRefpropVer = .intRefpropVer
				gobjRar5.intRefpropVer = .intRefpropVer
			End With

			gflgRefprop = True


			'K600 ØÄÞÌß½
			'rma060406TKÖÊÄÞ¸¼Ýª²Ù²½²¹°¼®ÝI‚ý‚é‚ÆK600M•tŽ™ÜÝ½¼®Ý‚ð‹ÔƒZƒŒƒNƒgiÃÞÌÙj
			mnuRef.Enabled = False
			mnuRefpropB.Enabled = True

			mnuRefprop.Checked = True

			With gobjRefrigerant
				'K600‚É±ÊßÛ(REFPROP)”ä’èáÒ
				cboRef.Items.Clear()

				' The refrigerant list comes as one tab-separated string; empty pieces, such as
				' one after a trailing tab, are skipped.
				strDevCd = gobjRefrigerant.ZList 'INITIAL FILE‚©‚çRxModel‚ð“Ç‚Ýž‚Þ

				Dev_List = strDevCd.Split(ControlChars.Tab)

				For i = 0 To Dev_List.Length - 1
					If Dev_List(i) = String.Empty Then
						'do nothing
					Else
						cboRef.Items.Add(Dev_List(i))
					End If
				Next

				' Selects the first entry, which requires the list to be non-empty.
				cboRef.SelectedIndex = 0

			End With

			' Removes the fifth entry of the list just built, so the list needs at least five
			' non-empty names.
			cboRef.Items.RemoveAt(4)

			'z‚ªÝ’è‚³‚ê‚éˆÊ’u‚Í•Ï‚í‚ç‚È‚¢‚Æ‚¢‚¤‰¼’è‚Å‚Ì“o˜^

			cboRef.BackColor = Color.Cyan 'RECIPW‚Ì•\ŽŒ‚ÆŹ‚í‚¹‚é

			If gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 208), , "RECIPW")
			Else
				'do nothing
			End If


		ElseIf mnuRefprop.Checked = True Then

			With gobjRefrigerant
				.FlgRefprop = False
				gobjRar1.FlgRefprop = .FlgRefprop
				gobjRar2.FlgRefprop = .FlgRefprop
				gobjRar3.FlgRefprop = .FlgRefprop
				gobjRar4.FlgRefprop = .FlgRefprop
				gobjRar5.FlgRefprop = .FlgRefprop
			End With

			gflgRefprop = False

			'K600 ØÄÞÌß½
			'rma060406TKÖÊÄÞ¸¼Ýª²Ù²½²¹°¼®ÝI‚ý‚é‚ÆK600M•tŽ™ÜÝ½¼®Ý‚ð‹ÔƒZƒŒƒNƒgiÃÞÌÙj
			mnuRef.Enabled = True
			mnuRefpropB.Enabled = False

			mnuRefprop.Checked = False
			mnuRefpropB.Checked = False

			'<Add 2012/10/02
			If gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 209), , "RECIPW")
			Else
				'do nothing
			End If

			' Turning Refprop off rebuilds the combo through RefCboSetting and restores the white
			' background.
			RefCboSetting(cboRef, mnuRef.Checked)
			cboRef.BackColor = Color.White

			'</Add end 2012/10/02
		End If

		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é
		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()

		'TXT box‚ÌÂF‚ðÁF‚·‚é
		Call frmTxtInitialize()

		'mstrRefÝ’è
		mstrRef = Trim(cboRef.Text)
		' Unit names for the condensing and evaporating pressures, used to redisplay both after
		' the refrigerant change.
		strPc = Trim(cboPc.Text)
		strPd = Trim(cboPe.Text)

		' Pressures are recomputed from the existing temperatures, because the same temperature
		' gives a different saturation pressure for the new refrigerant.
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) 'modefit Pc=Zpres(Ref,Tc)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

		txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPc, msngPc), "Off", strPc)
		txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPd, msngPe), "Off", strPd)
		' CShort needs numeric combo text here and below; the load list is refilled for the new
		' refrigerant before the load is read back.
		mintCyl = CShort(cboCyl.Text)
		RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
		mintLoad = CShort(cboLoad.Text)

		Call frmRefCompErrcheck
		Me.Refresh()

		'InitFile‚Éºêß°Ä»À²Ù‚Ì±ÊßÛ‚ð‘‚­
		If mnuRefprop.Checked Then
			gintRefpropFlg = conTrue
		ElseIf mnuRefprop.Checked = False Then
			gintRefpropFlg = conFalse
		End If
		Cursor.Current = Windows.Forms.Cursors.Default
	End Sub

	Public Sub mnuHelpVersionInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpVersionInfo.Click
		Cursor.Current = Windows.Forms.Cursors.WaitCursor

		My.Forms.CalroLio_Common_frmVersion.ShowDialog()
		Cursor.Current = Windows.Forms.Cursors.Default
	End Sub
	Public Sub mnuInitFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInitFile.Click

		fraSelectFalse() 'modSelectModel‚Ì‹N“®‚ð‰ðœ‚·‚é
		'MNuRef, MnuRefprop, mnucustmize, mnuUnit, mnuLimit, MNuVersion, mnuHelpVersionInfoˆÈŠO‚ÌMenu item‚ð‰ðœ‚·‚é
		frmResultFalse()

		' The version value is set before the dialog opens, and the init file is read after the
		' dialog is disposed.
		gintInitFile = gintINITRecipWversion
		Dim intLevel As Short
		Dim frmIniFiledlg As New frmIniFile
		frmIniFiledlg.ShowDialog()
		frmIniFiledlg.Dispose()
		Call modInitFileReading(lblEdition, intLevel)
		' Levels 0 to 4 select the matching performance menu item; any other level leaves the
		' performance setting unchanged.
		If intLevel = 0 Then
			mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
		ElseIf intLevel = 1 Then
			mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
		ElseIf intLevel = 2 Then
			mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
		ElseIf intLevel = 3 Then
			mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs())
		ElseIf intLevel = 4 Then
			mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())
		End If

	End Sub
	Public Sub mnuManu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManu.Click

		' Same dialog with a different file value, but nothing is read back afterwards.
		gintInitFile = ManuFile
		Dim frmIniFiledlg As New frmIniFile
		frmIniFiledlg.ShowDialog()
		frmIniFiledlg.Dispose()

	End Sub
End Class
End Namespace
