' Event handlers and startup code for the single-stage screw form. The detail, print and model
' buttons run their action on a click or on Enter, and show a numbered help topic on F1 or a right
' click. Form load styles the controls, sets menu visibility from fixed character positions of
' gstrEdition, and shows the model indicator text. When gstrProjectId is set, load goes on to
' restore a saved project. The refrigerant list and model tree are rebuilt, values come back
' through ProjectToScreww and are written into text boxes and menus, the retrieve flags are
' derived, and a calculation runs. mblnFlgSChange and mblnFlgSLoad are set or cleared around these
' steps and restored afterwards.
Imports CalroLio.Common

Namespace SCREWW
Partial Friend Class frmSing
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' F1 shows help topic 8, the same topic that a right click on this button shows.
	''' </summary>
	Private Sub cmdAModels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdAModels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			MsgHelp(8)
		End If
	End Sub
	
	Private Sub cmdAModels_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdAModels.MouseDown
		' MouseButtons values are large bit flags, so both sides are divided by &H100000. For
		' example, Right is &H200000 and gives 2, so the comparison below matches a right-button
		' press.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
			MsgHelp(8)
		End If
	End Sub
	
	''' <summary>
	''' Forwards to frmSingboxCompKeyPress without arguments.
	''' </summary>
	Private Sub cmdCalc_1_Click()
		frmSingboxCompKeyPress()
	End Sub
	
	Private Sub cmdDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDetail.Click
		' Shows the wait cursor while LoadDetailResult runs, then resets it.
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		LoadDetailResult()
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdDetail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdDetail.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			MsgHelp(15)
		End If
	End Sub
	
	Private Sub cmdDetail_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdDetail.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Enter (ASCII 13) acts like a click. KeyAscii is zeroed first, so after the write-back
		' below KeyChar becomes Chr(0) and Handled is set, which stops further processing of the
		' key. Any other key is written back unchanged.
		If KeyAscii = 13 Then
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			KeyAscii = 0
			cmdDetail_Click(cmdDetail, New System.EventArgs())
			Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cmdDetail_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdDetail.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
			MsgHelp(15)
		End If
	End Sub
	
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' PrintOut gets 0 and this form as arguments, and the wait cursor stays up until it
		' returns.
		PrintOut(0, Me)
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdPrint_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdPrint.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			MsgHelp(16)
		End If
	End Sub
	
	Private Sub cmdPrint_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdPrint.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Uses the same Enter-as-click pattern as cmdDetail_KeyPress.
		If KeyAscii = 13 Then
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			KeyAscii = 0
			cmdPrint_Click(cmdPrint, New System.EventArgs())
			Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cmdPrint_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdPrint.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		' A right click gives help topic 16, matching F1 on the print button.
		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
			MsgHelp(16)
		End If
	End Sub
	
	Private Sub frmSing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' The rpm combo is list-only while load runs and is switched to editable before the
		' project restore.
		cboRpm.DropDownStyle = ComboBoxStyle.DropDownList
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' mblnFlgSLoad stays True and mblnFlgSChange stays False until the common setup is done.
		mblnFlgSChange = False
		mblnFlgSLoad = True
		mblnFlgSInputPress = False
		
		gstrFrmArea = "スクリュー単段"
		
		' ReadFileCustomize runs before InitializePublicValue, and mstrRefMemo takes gstrRef only
		' after both have run.
		Call ReadFileCustomize()
		
		' The gauge gets 0 at the start, 1 between each stage and 2 once the common setup ends.
		GaugePercent(0)
		Call InitializePublicValue()
		
		mstrRefMemo = gstrRef
		
		GaugePercent(1)
		frmSingInitialPicture()
		
		GaugePercent(1)
		frmSingControlCaption()
		
		GaugePercent(1)
		FormFontStyle(Me)
		ControlFontStyle(cmdDetail)
		ControlFontStyle(cmdPrint)
		ControlFontStyle(cmdAModels)
		ControlFontStyle(Panel1)
		ControlFontStyle(fraComp)
		ControlFontStyle(tvwModel)
		ControlFontStyle(chkElectromizer)
		ControlFontStyle(chkShortcutRotor)
		ControlFontStyle(cboShortcutRotor)
		ControlFontStyle(lblShortCutRotor)
		
		GaugePercent(1)
		ControlFontStyle(lblModelIndi)
		ControlFontStyle(lblURpm)
		ControlFontStyle(lblUIndiLo)
		
		GaugePercent(1)
		ControlFontStyle(_lblResult_0)
		ControlFontStyle(_lblResult_1)
		ControlFontStyle(lblSModel)
		ControlFontStyle(lblRT)
		
		GaugePercent(1)
		ControlFontStyle(lblBKW)
		ControlFontStyle(lblPrs)
		ControlFontStyle(lblEnt)
		ControlFontStyle(lblSpecial)
		ControlFontStyle(txtWarning)
		ControlFontStyle(lblShortCutRotor)
		ChangeFontStyle(Me)
		' Mid is 1-based, so this checks characters 1 to 4 of gstrEdition. For other editions the
		' edition label gets the data font, and the second assignment builds on the first so that
		' both the name and size and the underline apply.
		If Mid(gstrEdition, 1, 4) = "Eusa" Then
		Else
			lblEdition.Font = New System.Drawing.Font(gstrFontDataName, CSng(gsngFontDataSize), System.Drawing.FontStyle.Regular)
			lblEdition.Font = New System.Drawing.Font(lblEdition.Font, System.Drawing.FontStyle.Underline)
		End If
		GaugePercent(1)
		' frmSingMenuFalse, frmSingPrintFalse and frmSingResultFalse run before any project is
		' restored, and cmdAModels starts disabled.
		frmSingMenuFalse()
		frmSingPrintFalse()
		frmSingResultFalse()
		cmdAModels.Enabled = False
		
		' Characters 16 to 19 decide whether the edition label stays visible and, further down,
		' whether the Refprop menu is offered at all.
		If Mid(gstrEdition, 16, 4) <> "Umyk" Then
			lblEdition.Visible = False
		End If
		
		If Mid(gstrEdition, 1, 4) = "Eusa" Then
			mnuscroll.Visible = False
		End If
		
		If Mid(gstrEdition, 16, 4) = "Upcg" Then
			mnuRefprop.Visible = False
		Else
			Dim blnRefpropOK As Boolean
			Dim blnRefpropB As Boolean
			Dim blnRefpropC As Boolean
			Dim blnRefpropD As Boolean
			' RefpropInfo reports through four ByRef flags, and only the first decides whether
			' both Refprop menus are shown. mnuRefpropB is disabled afterwards in every case.
			RefpropInfo(blnRefpropOK, blnRefpropB, blnRefpropC, blnRefpropD)
			
			If blnRefpropOK = True Then
				mnuRefprop.Visible = True
				mnuRefpropB.Visible = True
			Else
				mnuRefprop.Visible = False
				mnuRefpropB.Visible = False
			End If
		End If
		mnuRefpropB.Enabled = False
		
		GaugePercent(1)
		' The indicator string is built from the current refrigerant, series, diameter, length,
		' port and option globals and shown in lblModelIndi.
		gstrModelIndi = PutIndiModel(gstrRef, gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, gdblSL, gstrSpeedRegH)
		lblModelIndi.Text = gstrModelIndi
		
		
		GaugePercent(2)
		
		mblnFlgSChange = True
		mblnFlgSLoad = False
		
		mnuscroll.Visible = False
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
		' Characters 6 to 9 set the initial mnuUSIndi check, and a restored project overwrites it
		' in ProjectToControl.
		If Mid(gstrEdition, 6, 4) = "Wusa" Then
			mnuUSIndi.Checked = True
		Else
			mnuUSIndi.Checked = False
		End If
		
		cboRpm.DropDownStyle = ComboBoxStyle.DropDown
		
		' Without a project id the form stays in its default state and no calculation runs.
		If gstrProjectId Is Nothing Or "".Equals(gstrProjectId) Then
			
			Exit Sub
			
		End If
		
		' Bounds 0 to 316 give 317 slots. ScrewwToProject fills them, and ProjectToScreww reads
		' them back later in this method.
		Dim strGas(316) As String
		ScrewwToProject(strGas)
		
		' gstrRef is kept here and put into cboRef.Text after the list has been rebuilt and
		' selected.
		Dim strTempRef As String = gstrRef
		' A gintRefpropFlg of 1 loads the cboRef list, 2 loads the Refprop list and 3 loads both
		' Refprop lists. Any other value adds nothing.
		If gintRefpropFlg = 1 Then
			AddCboRef()
		Else
			If gintRefpropFlg = 2 Then
				AddRefprop()
			Else
				If gintRefpropFlg = 3 Then
					AddRefprop()
					AddRefpropB()
				End If
			End If
		End If
		ChangeCboRef()
		
		cboRef.Text = strTempRef
		
		If gintFlgJKport = 1 Then
			AddJKport()
		End If
		
		' The tree and electromizer controls are refreshed before ProjectToScreww restores the
		' saved values.
		ChangeTvwModel()
		ChangeChkElectromizer()
		
		Call ProjectToScreww(strGas)
		
		' mblnFlgSChange is cleared while RepeatWrite fills the text boxes and is set again before
		' the menus are updated.
		mblnFlgSChange = False
		Call RepeatWrite()
		mblnFlgSChange = True
		Call ProjectToControl()
		
		' The rest runs in a fixed order. Units are applied, then IntRetrieve reads the
		' mnuPro.Checked that ProjectToControl just set, then the main calculation runs and
		' gblnFlgRetrieve is set.
		PictureCycleSingle()
		
		UnitChange(gintSMnuUnit)
		
		IntRetrieve()
		
		frmSingMainComputing()
		
		gblnFlgRetrieve = True
		
	End Sub
	
	''' <summary>
	''' Turns menu settings into the flags and strings used afterwards, and runs after
	''' ProjectToControl during load.
	''' </summary>
	Private Sub IntRetrieve()
		If gintFlgOptPres = 0 Then
			gblnFlgKtrqPres = True
		Else
			gblnFlgKtrqPres = False
		End If
		' A value of 3 leaves gintFlgKtrq as it was, while any other value is copied straight
		' across.
		If gintFlgMnuKtrq <> 3 Then
			gintFlgKtrq = gintFlgMnuKtrq
		End If
		' Menu booleans become "Y" or "N" strings.
		If gblnFlgMnuEv = True Then
			gstrFlgEv = "Y"
		Else
			gstrFlgEv = "N"
		End If
		If gblnFlgMnuSEad = True Then
			gstrFlgEad = "Y"
		Else
			gstrFlgEad = "N"
		End If
		If gblnFlgMnuSEis = True Then
			gstrFlgEis = "Y"
		Else
			gstrFlgEis = "N"
		End If
		If gblnFlgMnuSEis = True Then
			gstrFlgEis = "Y"
		Else
			gstrFlgEis = "N"
		End If
		' The protection flags are the inverse of their menu flags, so a checked Pro menu turns
		' gblnFlgProtIn off.
		If gblnFlgMnuPro = True Then
			gblnFlgProtIn = False
		Else
			gblnFlgProtIn = True
		End If
		' With mnuPro checked, the rpm list is replaced by exactly two fixed entries. Otherwise
		' its items are left alone.
		If mnuPro.Checked = True Then
			With cboRpm
				.Items.Clear()
				.Items.Add("2950")
				.Items.Add("3550")
				
			End With
		End If
		
		If gblnFlgMnuProO = True Then
			gblnFlgProtOut = False
		Else
			gblnFlgProtOut = True
		End If
		
		' lblEditionCaption runs only when gblnChkFactor is False.
		If gblnChkFactor = False Then
			gblnFlgFacIndi = False
			Call lblEditionCaption(lblEdition)
		Else
			gblnFlgFacIndi = True
		End If
		
	End Sub
	
	''' <summary>
	''' Pushes the restored globals onto the menu check marks and copies each setting into its
	''' matching Temp global, so those Temp values start equal to the restored ones.
	''' </summary>
	Private Sub ProjectToControl()
		_mnuUnit_0.Checked = False
		_mnuUnit_1.Checked = False
		_mnuUnit_2.Checked = False
		' Only values 0 to 2 check a unit item, and any other value leaves all three unchecked
		' after the reset above.
		If gintSMnuUnit = 0 Then
			_mnuUnit_0.Checked = True
		ElseIf gintSMnuUnit = 1 Then 
			_mnuUnit_1.Checked = True
		ElseIf gintSMnuUnit = 2 Then 
			_mnuUnit_2.Checked = True
		End If
		mnuBeep.Checked = gblnFlgMnuBeep
		mnuUSIndi.Checked = gblnSMnuUSindi
		mnuInjStop.Checked = gblnMnuInjStop
		_mnuSpecial_ktrq_Pra_0.Checked = False
		_mnuSpecial_ktrq_Pra_1.Checked = False
		_mnuSpecial_ktrq_Pra_2.Checked = False
		_mnuSpecial_ktrq_Pra_3.Checked = False
		
		' Uses the same reset-then-check pattern for the four ktrq items, with values 0 to 3.
		If gintFlgMnuKtrq = 0 Then
			_mnuSpecial_ktrq_Pra_0.Checked = True
		Else
			If gintFlgMnuKtrq = 1 Then
				_mnuSpecial_ktrq_Pra_1.Checked = True
			Else
				If gintFlgMnuKtrq = 2 Then
					_mnuSpecial_ktrq_Pra_2.Checked = True
				Else
					If gintFlgMnuKtrq = 3 Then
						_mnuSpecial_ktrq_Pra_3.Checked = True
					End If
				End If
			End If
		End If
		gintFlgOptPresTemp = gintFlgOptPres
		gdblPres0Temp = gdblPres0
		gdblPres1Temp = gdblPres1
		mnuSL.Checked = gblnFlgSMnuSL
		mnuRef.Checked = gblnFlgSMnuRef
		mnuRefprop.Checked = gblnFlgSMnuRefprop
		mnuSpecial_OldR134a.Checked = gblnFlgMnuOldR134a
		gintFlgOptShTemp = gintFlgOptSh
		gdblTxtShTemp = gdblTxtSh
		gdblFlgTxtDrPdTemp = gdblFlgTxtDrPd
		gdblFlgTxtDrPsTemp = gdblFlgTxtDrPs
		mnuPro.Checked = gblnFlgMnuPro
		mnuProO.Checked = gblnFlgMnuProO
		_mnuSpecialB_Oilsup_0.Checked = gblnFlgOilsup0
		_mnuSpecialB_Oilsup_1.Checked = gblnFlgOilsup1
		
		_mnuENA_1.Checked = False
		' _mnuENA_1 ends checked whatever the project data holds.
		_mnuENA_1.Checked = True
		mnuEv.Checked = gblnFlgMnuEv
		mnuSEad.Checked = gblnFlgMnuSEad
		mnuSEis.Checked = gblnFlgMnuSEis
		mnuRefpropB.Checked = gblnFlgSMnuRefpropB
		
		mnuJKport.Checked = gblnFlgMnuJKport
		gdblTxtEvFHTemp = gdblTxtEvFH
		gdblTxtBKWFHTemp = gdblTxtBKWFH
		gdblOilFactor0Temp = gdblOilFactor0
		gdblOilFactor1Temp = gdblOilFactor1
		gdblTxtEvFLTemp = gdblTxtEvFL
		gdblTxtBKWFLTemp = gdblTxtBKWFL
		gdblOilFactor2Temp = gdblOilFactor2
		gdblOilFactor3Temp = gdblOilFactor3
		_mnuSpecialB_Oilsup_2.Checked = gblnFlgMnuOilsup
		mnuKeisuu.Checked = gblnFlgMnuKeisuu
		
		gintFlgoptOilCoolerTemp = gintOptOilCooler
		gblnchkAquamizerWithWaterTemp = gblnchkAquamizerWithWater
		gdblTxtShhTemp = gdblTxtShh
		gdblTxtToilTemp = gdblTxtToil
		gdblTxtPoilTemp = gdblTxtPoil
		gdblTxtdPoilTemp = gdblTxtdPoil
		gblnChkOil0Temp = gblnChkOil0
		gblnChkOil1Temp = gblnChkOil1
		gdblTxtProp0Temp = gdblTxtProp0
		gdblTxtProp1Temp = gdblTxtProp1
		gintOptKeisikiTemp = gintOptKeisiki
		gintOptMotorTemp = gintOptMotor
		gintOptJackeTemp = gintOptJacke
		gintOptFrequencyTemp = gintOptFrequency
		gblnfrmDropPressTemp = gblnfrmDropPress
		gblnfrmKtrqTemp = gblnfrmKtrq
		gblnfrmMHSiniTemp = gblnfrmMHSini
		gblnfrmOilTemp = gblnfrmOil
		gblnfrmOilCoolerTemp = gblnfrmOilCooler
		gblnfrmOptionFactorTemp = gblnfrmOptionFactor
		gblnfrmSuperHeatTemp = gblnfrmSuperHeat
		
	End Sub
	
	''' <summary>
	''' Checks mnuJKport, sets gblnFlgJKport and rebuilds the model tree from scratch through
	''' GetModelTreeView, which receives both tvwModel and mnodModel.
	''' </summary>
	Private Sub AddJKport()
		mnuJKport.Checked = True
		gblnFlgJKport = True
		
		tvwModel.Nodes.Clear()
		Call GetModelTreeView(tvwModel, mnodModel)
		
	End Sub
	
	''' <summary>
	''' Writes each stored value into its text box in the unit currently shown in the paired combo,
	''' rounding it for that unit through RoundFormat. gdblTc and gdblTe go through IndiUnitCh_Temp,
	''' while the Sh, Sc, Shm and Scm values go through IndiUnitCh_dTemp.
	''' </summary>
	Private Sub RepeatWrite()
		Dim UnitName As String
		Dim Unit_Ch As Double
		
		UnitName = CStr(cboTc.Text)
		Unit_Ch = IndiUnitCh_Temp(UnitName, gdblTc)
		txtTc.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboTe.Text)
		Unit_Ch = IndiUnitCh_Temp(UnitName, gdblTe)
		txtTe.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboSh.Text)
		Unit_Ch = IndiUnitCh_dTemp(UnitName, gdblSh)
		txtSh.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboSc.Text)
		Unit_Ch = IndiUnitCh_dTemp(UnitName, gdblSc)
		txtSc.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboShm.Text)
		Unit_Ch = IndiUnitCh_dTemp(UnitName, gdblShm)
		txtShm.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboScm.Text)
		Unit_Ch = IndiUnitCh_dTemp(UnitName, gdblScm)
		txtScm.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboPd.Text)
		Unit_Ch = IndiUnitCh_Pres(UnitName, gdblPd)
		txtPd.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboPs.Text)
		Unit_Ch = IndiUnitCh_Pres(UnitName, gdblPs)
		txtPs.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboRT.Text)
		Unit_Ch = IndiUnitCh_Heat(UnitName, gdblRt)
		txtRt.Text = RoundFormat(Unit_Ch, UnitName)
		
		UnitName = CStr(cboKW.Text)
		Unit_Ch = IndiUnitCh_Power(UnitName, gdblKw)
		txtBkw.Text = RoundFormat(Unit_Ch, UnitName)
		
	End Sub
	
	''' <summary>
	''' Selects the first cboRef item equal to gstrRef and runs its selection handler with
	''' mblnFlgSLoad True. If no item matches, nothing is selected or run. gdblSc is saved first and
	''' restored afterwards, so any change the handler makes to it is undone. txtSc is then
	''' rewritten with mblnFlgSChange cleared, and the flag is put back to its earlier value.
	''' </summary>
	Private Sub ChangeCboRef()
		Dim intNum As Integer
		Dim strScTemp As String
		Dim blnFlgSChangeTemp As Boolean
		
		' The value round-trips through a String before it goes back into gdblSc.
		strScTemp = gdblSc
		
		For intNum = 0 To cboRef.Items.Count - 1
			If cboRef.Items.Item(intNum).Equals(gstrRef) Then
				mblnFlgSLoad = True
				cboRef.SelectedIndex = intNum
				cboRef_SelectedIndexChanged_Event()
				mblnFlgSLoad = False
				Exit For
			End If
		Next intNum
		
		blnFlgSChangeTemp = mblnFlgSChange
		mblnFlgSChange = False
		
		gdblSc = strScTemp
		txtSc.Text = RoundFormat(IndiUnitCh_dTemp(cboSc.Text, gdblSc), cboSc.Text)
		mblnFlgSChange = blnFlgSChangeTemp
	End Sub
End Class
End Namespace
