' Event handlers for the combo boxes of a two-stage form with high (H) and low (L) stages. They
' cover the refrigerant, series, cylinder and load selections, plus unit selectors for pressures,
' power, heat and temperature differences. A selection handler ignores a value equal to the one
' held in its m-field. Otherwise it calls frmResultFalse, stores the value, refreshes dependent
' combos and, when gflgCalc is -1, reruns cmdCalc_Click. Unless mnuProtect is checked,
' refrigerant, series and cylinder changes first go through gobjRar4.RcRefModelChk. Unit selectors
' only re-format stored values, and every KeyPress handler filters keys through modClickErr.
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region

	''' <summary>
	''' Handles a new high-stage cylinder count. The model check runs with the candidate tmpCyl
	''' before mintCylH is overwritten, so a rejected count leaves the stored cylinder, load list
	''' and rpm check as they were. After acceptance, the load combo is refilled for the new count
	''' and mintLoadH is re-read from it, because RcLoadCboSetting builds the list from refrigerant,
	''' series and cylinders.
	''' </summary>
	Private Sub cboCylH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCylH.SelectedIndexChanged
		Dim flgErr As Short
		' The combo text must be numeric, or CShort raises an exception.
		Dim tmpCyl As Short = CShort(cboCylH.Text)

		' An unchanged value means the event fired without a real change, so results are not
		' cleared and nothing is recalculated.
		If mintCylH = tmpCyl Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		' OLE colour 0 is black, so the rpm text colour is reset before modChkRpm re-evaluates it
		' below.
		txtRpmH.ForeColor = System.Drawing.ColorTranslator.FromOle(0)

		' With mnuProtect checked, the model check is skipped and any cylinder count is accepted.
		If mnuProtect.Checked = False Then
			Call cboCylH_SelectedIndexChanged_sCh_RefModelChk(tmpCyl, flgErr)
			' A zero flag from RcRefModelChk marks a rejected combination, and the handler stops
			' here after the optional message.
			If flgErr = 0 Then
				Exit Sub
			End If
		End If

		mintCylH = tmpCyl
		Call RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
		' mintLoadH takes whatever RcLoadCboSetting left selected. The following modChkRpm call
		' receives the second character of gintInitFile as a Short, e.g. text "12" passes 2.
		mintLoadH = CShort(cboLoadH.Text)
		'rpm
		modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(Mid(gintInitFile, 2, 1)), 0)

		' -1 is the Visual Basic value of True, and a recalculation is triggered only when this
		' flag holds it, by simulating a cmdCalc click.
		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Checks the high stage with the candidate cylinder count and returns flgErr ByRef, so the
	''' caller decides whether to stop. The warning is entry 254 of the main word file, shown only
	''' while gblnFlgRetrieve is set.
	''' </summary>
	Public Sub cboCylH_SelectedIndexChanged_sCh_RefModelChk(ByRef tmpCyl As Short, ByRef flgErr As Short)
		gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriH, tmpCyl, flgErr)
		If flgErr = 0 Then
			If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
			End If
		End If
	End Sub

	''' <summary>
	''' Whatever value KeyAscii holds after modClickErr is written back to KeyChar. A value of 0
	''' marks the key handled, so the combo ignores it.
	''' </summary>
	Private Sub cboCylH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCylH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Low-stage counterpart of the high cylinder handler, with the same order of check, store,
	''' load refill, rpm check and optional recalculation, using mstrSeriL, mintCylL, cboLoadL and
	''' txtRpmL.
	''' </summary>
	Private Sub cboCylL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCylL.SelectedIndexChanged
		Dim flgErr As Short
		Dim tmpCyl As Short = CShort(cboCylL.Text)

		If mintCylL = tmpCyl Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		txtRpmL.ForeColor = System.Drawing.ColorTranslator.FromOle(0)

		If mnuProtect.Checked = False Then
			Call cboCylL_SelectedIndexChanged_sCl_RefModelChk(tmpCyl, flgErr)
			If flgErr = 0 Then
				Exit Sub
			End If
		End If

		mintCylL = tmpCyl
		Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
		mintLoadL = CShort(cboLoadL.Text)
		'rpm
		modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(Mid(gintInitFile, 2, 1)), 0)

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Low-stage counterpart of the high check, testing mstrSeriL with the candidate count and
	''' showing the same entry 254.
	''' </summary>
	Public Sub cboCylL_SelectedIndexChanged_sCl_RefModelChk(ByRef tmpCyl As Short, ByRef flgErr As Short)
		gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriL, tmpCyl, flgErr)
		If flgErr = 0 Then
			If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
			End If
		End If
	End Sub

	Private Sub cboCylL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCylL.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Re-displays both stored power values, msngKwH and msngKwL, in the newly chosen unit. The
	''' stored values are not modified, so the text is always derived afresh from them.
	''' </summary>
	Private Sub cboKW_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKW.SelectedIndexChanged
		Dim strUnit As String

		strUnit = Trim(cboKW.Text)
		'KW_Indication
		lblKwIndiH.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strUnit, msngKwH), Trim("Off"), strUnit)
		lblKwIndiL.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strUnit, msngKwL), Trim("Off"), strUnit)
	End Sub

	Private Sub cboKW_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboKW.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' On a real load change, results are cleared and a recalculation may follow. No model check is
	''' run for loads.
	''' </summary>
	Private Sub cboLoadH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoadH.SelectedIndexChanged
		If mintLoadH = CSng(cboLoadH.Text) Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		' Val reads the leading number of the text and returns 0 when there is none, so an empty
		' combo stores 0.
		mintLoadH = Val(cboLoadH.Text)

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub

	Private Sub cboLoadH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboLoadH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Low-stage counterpart of the high load handler, where both the comparison and the stored
	''' value use Val.
	''' </summary>
	Private Sub cboLoadL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoadL.SelectedIndexChanged
		If mintLoadL = Val(cboLoadL.Text) Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		mintLoadL = Val(cboLoadL.Text)

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub

	Private Sub cboLoadL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboLoadL.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Converts the stored high pressure msngPc to the chosen unit and formats it into txtPc.
	''' msngPc itself is left unchanged.
	''' </summary>
	Private Sub cboPc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPc.SelectedIndexChanged
		Dim strPcUnit As String

		strPcUnit = Trim(cboPc.Text)
		'return Pressure the calculated indication
		txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
	End Sub

	Private Sub cboPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Same conversion for the low pressure msngPe into txtPe.
	''' </summary>
	Private Sub cboPe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPe.SelectedIndexChanged
		Dim strPeUnit As String

		strPeUnit = Trim(cboPe.Text)
		'return Pressure the calculated indication
		txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
	End Sub

	Private Sub cboPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' The melting pressure msngPm is shown in lblPmIndi in the chosen pressure unit.
	''' </summary>
	Private Sub cboPm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPm.SelectedIndexChanged
		Dim strPmUnit As String

		strPmUnit = Trim(cboPm.Text)
		'Melting_Pressure
		lblPmIndi.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPmUnit, msngPm), Trim("Off"), strPmUnit)
	End Sub

	Private Sub cboPm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Handles a refrigerant change, but does nothing while gblnFlgRetrieve is False. On a real
	''' change the fields are reinitialised and both pressures are recomputed from the stored
	''' temperatures. Both load lists are then rebuilt, all before the model check. So even a
	''' rejected refrigerant is already held in mstrRef, the pressures and the loads. The pressure
	''' checks and optional recalculation run only after acceptance or under protection.
	''' </summary>
	Private Sub cboRef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRef.SelectedIndexChanged
		Dim flgErr As Short
		Dim strMsgTcTe As String = String.Empty
		Dim strCRLF As String = String.Empty
		Dim strTmp As String = String.Empty
		Dim strPcUnit As String 'Pressure unit H
		Dim strPeUnit As String 'Pressure unit L

		If CalroLio.Common.basGlobal.gblnFlgRetrieve = False Then
			Exit Sub
		End If

		If mstrRef = Trim(cboRef.Text) Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		Call frmTxtInitialize()

		' mstrRef must be set before Zpres and RcLoadCboSetting, which both read it.
		mstrRef = Trim(cboRef.Text)

		strPcUnit = Trim(cboPc.Text)
		strPeUnit = Trim(cboPe.Text)

		' The temperatures msngTc and msngTe are kept, and the pressures follow from them for the
		' new refrigerant.
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) 'Pressure H (conden.)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe) 'Pressure L (Evap.)
		'return Pressure the calculated indication
		txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), Trim("Off"), strPcUnit)
		'return Pressure the calculated indication
		txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), Trim("Off"), strPeUnit)

		' Cylinder counts are re-read from the combos, then each load list is rebuilt for the new
		' refrigerant and its load re-read, low stage first.
		mintCylL = CShort(cboCylL.Text)
		Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
		mintLoadL = CShort(cboLoadL.Text)

		mintCylH = CShort(cboCylH.Text)
		Call RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)
		mintLoadH = CShort(cboLoadH.Text)

		' The handler stops on a non-empty message rather than on flgErr, because flgErr only
		' holds the result of the second, low-stage check.
		If mnuProtect.Checked = False Then
			Call cboRef_SelectedIndexChanged_sR_RefModelChk(flgErr, strPcUnit, strPeUnit, strTmp, strMsgTcTe, strCRLF)

			If strMsgTcTe <> "" Then
				Exit Sub
			End If
		End If
		'Pc-pressure
		modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(gintInitFile, 2, 1)))
		'Pe-pressure
		modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(gintInitFile, 2, 1)))

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Checks the refrigerant in cboRef against both stages using the stored series and cylinders.
	''' Each rejected stage adds a word-file text: 255 for high and 256 for low. If both are
	''' rejected the message is text 255, a CR LF, then text 256; if only low is rejected it is text
	''' 256 alone. The caller treats any non-empty strMsg as failure.
	''' </summary>
	Public Sub cboRef_SelectedIndexChanged_sR_RefModelChk(ByRef flgErr As Short, ByRef strPcUnit As String, ByRef strPeUnit As String, ByRef strTmp As String, ByRef strMsg As String, ByRef strCRLF As String)
		strTmp = ""
		strMsg = ""
		strCRLF = vbCrLf

		'Refrigerant{Hight | Low} MessageBoxt when Incorrwet
		gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriH, mintCylH, flgErr)
		If flgErr = 0 Then
			strMsg = modWordReading(gstrMainWordFile, 255)
		End If

		gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeriL, mintCylL, flgErr)
		If flgErr = 0 Then
			strTmp = modWordReading(gstrMainWordFile, 256)
			If strMsg <> "" Then
				strMsg = strMsg & strCRLF & strTmp
			Else
				strMsg = strTmp
			End If
		End If

		' The combined message is shown once, and only while gblnFlgRetrieve is set.
		If strMsg <> "" Then
			If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(strMsg, MsgBoxStyle.OkOnly, "RECIPW")
			End If
			Exit Sub
		End If
	End Sub

	Private Sub cboRef_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRef.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' The required refrigeration msngRT is re-shown in lblRTIndi in the chosen heat unit.
	''' </summary>
	Private Sub cboRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRT.SelectedIndexChanged
		Dim strHeatUnit As String
		strHeatUnit = Trim(cboRT.Text)
		'Required_Refrigeration
		lblRTIndi.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Heat(strHeatUnit, msngRT), Trim("Off"), strHeatUnit)
	End Sub

	Private Sub cboRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRT.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' The stored sub-cool msngSc is converted with the temperature-difference routine
	''' IndiUnitCh_dTemp and formatted into txtSc.
	''' </summary>
	Private Sub cboSc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSc.SelectedIndexChanged
		Dim strdTempUnit As String

		strdTempUnit = Trim(cboSc.Text)
		'SubCool
		txtSc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_dTemp(strdTempUnit, msngSc), Trim("Off"), strdTempUnit)
	End Sub

	Private Sub cboSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Same conversion for msngScm into txtScm.
	''' </summary>
	Private Sub cboScm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboScm.SelectedIndexChanged
		Dim strdTempUnit As String

		strdTempUnit = Trim(cboScm.Text)
		'SubCool
		txtScm.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_dTemp(strdTempUnit, msngScm), Trim("Off"), strdTempUnit)
	End Sub

	Private Sub cboScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboScm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	''' <summary>
	''' Handles a high-stage series change. After clearing results and fields, it stores the series
	''' and rebuilds the cylinder combo before the load combo, which is built with mintCylH. Here
	''' the series is stored before the check, so a rejected series stays in mstrSeriH and the
	''' rebuilt lists. Accepted or protected changes rerun the Pc and rpm checks and the optional
	''' recalculation.
	''' </summary>
	Private Sub cboSeriH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSeriH.SelectedIndexChanged
		Dim flgErr As Short
		Dim strTmp As String = String.Empty 'Temporary string
		Dim tmpCyl As Short
		Dim strSeri As String = Trim(cboSeriH.Text)

		If mstrSeriH = strSeri Then
			Exit Sub
		Else
			'for ResultFalse()
			frmResultFalse()
		End If

		Call frmTxtInitialize()

		mstrSeriH = strSeri

		Call ResinCylCboSetting(cboCylH, mstrSeriH, mintCylH)

		Call RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)

		If mnuProtect.Checked = False Then
			Call cboSeriH_SelectedIndexChanged_sSh_RefModelChk(tmpCyl, strTmp, flgErr, strSeri)
			If flgErr = 0 Then
				Exit Sub
			End If
		End If
		'Pc-pressure
		modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(gintInitFile, 2, 1)))
		'rpm
		modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(Mid(gintInitFile, 2, 1)), 0)

		If gflgCalc = -1 Then
			Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If

	End Sub

	''' <summary>
	''' Tests the new series with the cylinder count read by ResinCylEntry at index 1. Val converts
	''' it and gives 0 if the entry has no leading number. tmpCyl and strEntry go back to the caller
	''' ByRef, and a rejection shows entry 254.
	''' </summary>
	Public Sub cboSeriH_SelectedIndexChanged_sSh_RefModelChk(ByRef tmpCyl As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef tmpSeri As String)
		gobjRar4.ResinCylEntry(tmpSeri, 1, strEntry)
		tmpCyl = Val(strEntry)

		gobjRar4.RcRefModelChk(gintInitFile, mstrRef, tmpSeri, tmpCyl, flgErr)
		If flgErr = 0 Then
			If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
			End If
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' KeyData keeps the key code in its low 16 bits and the modifiers above them. Dividing by
	''' &amp;H10000 leaves only the modifier flags, e.g. Shift gives 1, Control 2 and Alt 4.
	''' </summary>
	Private Sub cboSeriH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSeriH.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'Control Key.
		If Mid(CalroLio.Common.basGlobal.gstrEdition, 16, 4) = "Umyk" Then
			If KeyCode = System.Windows.Forms.Keys.F5 And Not mnuOptionC.Visible Then
				Call modOptionSetting(mnuOptionB, mnuOptionC)
			End If
		End If
	End Sub

	''' <summary>
	''' Same key filtering as the other KeyPress handlers.
	''' </summary>
	Private Sub cboSeriH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSeriH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

End Class
End Namespace
