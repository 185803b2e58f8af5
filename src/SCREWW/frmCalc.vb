' Collects the ranges for a repeated performance calculation (condensing temperature Tc,
' evaporating temperature Te, two indicator values and rpm, each as Max, Min and interval) and
' hands them to the shared calculation state. Values live in the m-fields in calculation units;
' frmCalcDisplay formats them into the text boxes, and each TextChanged handler parses edited text
' back into its field. Writes to the boxes are wrapped in mblnFlgCalChange = False so they are not
' parsed back. On OK, frmCalcErrCheck clamps the range ends against the application limits and
' frmCalcComputing writes repeat counts, steps and start values to the globals. Only then does the
' form refresh the result form and close.
Imports CalroLio.Common

Namespace SCREWW
Friend Class frmCalc
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Gate for all TextChanged handlers: while False, text written by code is not parsed back into
	''' the fields. Every routine that fills the boxes sets it False first and True afterwards.
	''' </summary>
	Private mblnFlgCalChange As Boolean
	
	''' <summary>
	''' Set by frmCalcErrCheck when a range end had to be replaced by a limit value. cmdCalc_Click
	''' then shows the corrected values and keeps the form open instead of computing.
	''' </summary>
	Private mblnFlgCalErr As Boolean
	
	''' <summary>
	''' Remember which range ends frmCalcErrCheck painted red (within the characteristic range but
	''' flagged). frmCalc_Load applies them to ForeColor again.
	''' </summary>
	Private mblnFlgRedTcMax As Boolean
	Private mblnFlgRedTcMin As Boolean
	Private mblnFlgRedTeMax As Boolean
	Private mblnFlgRedTeMin As Boolean
	Private mblnFlgRedRpmMax As Boolean
	Private mblnFlgRedRpmMin As Boolean
	
	'Modify Tc, Te, Loip, Rpm data by User
	Private mdblTcMax As Double
	Private mdblTcMin As Double
	''' <summary>
	''' Tc and Te are held in the calculation unit and converted only for display. An interval of 0
	''' makes frmCalcErrCheck replace Max and Min with the single global operating value.
	''' </summary>
	Private mdblTcInt As Double
	Private mdblTeMax As Double
	Private mdblTeMin As Double
	Private mdblTeInt As Double
	''' <summary>
	''' Indicator values are stored in the form returned by Percent_Percent_Real and shown through
	''' Percent_Real_Percent. The H trio is shown and checked only for cycles 1 and 2.
	''' </summary>
	Private mdblIndiMax As Double
	Private mdblIndiMin As Double
	Private mdblIndiInt As Double
	Private mdblIndiMaxH As Double
	Private mdblIndiMinH As Double
	Private mdblIndiIntH As Double
	''' <summary>
	''' Rpm values are taken and shown without unit conversion, only rounded with the "rpm" format.
	''' </summary>
	Private mdblRpmMax As Double
	Private mdblRpmMin As Double
	Private mdblRpmInt As Double
	
	''' <summary>
	''' Re-renders the stored Tc values in the newly chosen unit. The fields themselves do not
	''' change, so switching units back and forth loses no precision. The interval is converted by
	''' its own routine, separate from the one used for Max and Min.
	''' </summary>
	Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
		
		' Keeps the three writes below from firing the Tc TextChanged handlers, which would
		' otherwise reparse the rounded display text into the fields.
		mblnFlgCalChange = False
		Dim strUnitText As String
		Dim dblUnitValue As Double
		
		strUnitText = cboTc.Text
		
		'Display of Tc (Max, Min)
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTcMax)
		txtTcMax.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTcMin)
		txtTcMin.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_dTemp(strUnitText, mdblTcInt)
		txtTcInt.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		mblnFlgCalChange = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' F1 opens help topic 6. The Shift value is computed but not read.
	''' </summary>
	Private Sub cboTc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(6)
		End If
		
	End Sub
	
	Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged
		
		mblnFlgCalChange = False
		Dim strUnitText As String
		Dim dblUnitValue As Double
		
		strUnitText = cboTe.Text
		
		'Display of Te (Max, Min)
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTeMax)
		txtTeMax.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTeMin)
		txtTeMin.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_dTemp(strUnitText, mdblTeInt)
		txtTeInt.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		mblnFlgCalChange = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub cboTe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTe.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(6)
		End If
		
	End Sub
	
	''' <summary>
	''' Three buttons share one handler: index 0 is OK/compute, 1 is Cancel and 2 is Help. The index
	''' comes from comparing the sender with each button.
	''' </summary>
	Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdCalc_2.Click, _cmdCalc_1.Click, _cmdCalc_0.Click
		Dim Index As Short = 0
		If eventSender Is _cmdCalc_0 Then
			Index = 0
		ElseIf eventSender Is _cmdCalc_1 Then
			Index = 1
		ElseIf eventSender Is _cmdCalc_2 Then
			Index = 2
		End If
		
		Select Case Index
			Case 0
				'Computing is done.
				
				'Display Tc, Te, LoIP, Rpm results
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				' Clamps the ranges in place and sets mblnFlgCalErr if any end was replaced by a
				' limit value.
				Call frmCalcErrCheck()
				' On a clamped range the corrected fields are redisplayed with the change gate
				' closed, and the user must press OK again to accept them.
				If mblnFlgCalErr Then
					mblnFlgCalChange = False
					Call frmCalcDisplay()
					mblnFlgCalChange = True
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
					Exit Sub
				End If
				'Repeat number computing
				Call frmCalcComputing()
				' gintRepeat is the product of the five repeat counts. For example, Tc 11 points ×
				' Te 12 points × 1 × 1 × 1 gives 132, which is over 121, so a warning is shown and
				' the form stays open. With 11 × 11 = 121 the calculation proceeds.
				If gintRepeat > 121 Then
					Call basWord.MsgWarning(75)
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
					Exit Sub
				End If
				' The form is hidden before the result form is refreshed. cycles 1 and 2 use
				' frmComp_1 and cycle 3 uses frmSing_1. gblnFlgRepeat then tells the rest of the
				' program that a repeat run was requested.
				Me.Hide()
				Select Case gintCycle
					Case 1, 2
						frmComp_1.Refresh()
					Case 3
						frmSing_1.Refresh()
				End Select
				gblnFlgRepeat = True
				Me.Close()
				
			Case 1
				'Cancel Button
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				' Cancel closes without touching any of the globals that frmCalcComputing would
				' set.
				Me.Close()
				
			Case 2
				Call basWord.MsgHelp(0)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Resets colours and enabled states, applies captions and fonts, and fills both unit combos.
	''' It then shows or hides the indicator and rpm rows by cycle and series, and finally sets the
	''' OK state and displays the stored values. The change gate is closed at the start so that the
	''' text written here is not parsed back.
	''' </summary>
	Private Sub frmCalc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim shtCounter As Short
		Dim strUnitText As String
		strUnitText = String.Empty
		'Initialize
		cboTc.Items.Clear()
		cboTe.Items.Clear()
		cboTc.Enabled = True
		cboTe.Enabled = True
		txtIndiMaxH.Enabled = True
		txtIndiMinH.Enabled = True
		txtIndiIntH.Enabled = True
		lblIndiLoH.Enabled = True
		lblUIndiLoH.Enabled = True
		txtTcMax.BackColor = System.Drawing.Color.White
		txtTcMin.BackColor = System.Drawing.Color.White
		txtTcInt.BackColor = System.Drawing.Color.White
		txtTeMax.BackColor = System.Drawing.Color.White
		txtTeMin.BackColor = System.Drawing.Color.White
		txtTeInt.BackColor = System.Drawing.Color.White
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		mblnFlgCalChange = False
		Call basPicture.FormCenter(Me)
		Me.Text = basWord.WordCaption(66)
		Call frmCalccmdCaption()
		Call frmCalclblCaption()
		Call basPicture.FormFontStyle(Me)
		Call basPicture.ControlFontStyle(Me._cmdCalc_0)
		Call basPicture.ControlFontStyle(Me._cmdCalc_1)
		Call basPicture.ControlFontStyle(Me._cmdCalc_2)
		Call basPicture.ControlFontStyle(Me.lblIndiLoH)
		Call basPicture.ControlFontStyle(Me.lblIndiLo)
		Call basPicture.ControlFontStyle(Me.lblTc)
		Call basPicture.ControlFontStyle(Me.lblTe)
		Call basPicture.ControlFontStyle(Me.lblMax)
		Call basPicture.ControlFontStyle(Me.lblMin)
		Call basPicture.ControlFontStyle(Me.lblInt)
		Call basPicture.ControlFontStyle(Me.lblUIndiLoH)
		Call basPicture.ControlFontStyle(Me.lblUIndiLo)
		Call basPicture.ControlFontStyle(Me.lblRpm)
		Call basPicture.ControlFontStyle(Me.lblRpmIndi)
		Call basCommon.ChangeFontStyle(Me)
		mdblTcMax = mdblTcMax
		mdblTcMin = mdblTcMin
		mdblTcInt = mdblTcInt
		mdblTeMax = mdblTeMax
		mdblTeMin = mdblTeMin
		mdblTeInt = mdblTeInt
		mdblIndiMax = mdblIndiMax
		mdblIndiMin = mdblIndiMin
		mdblIndiInt = mdblIndiInt
		mdblIndiMaxH = mdblIndiMaxH
		mdblIndiMinH = mdblIndiMinH
		mdblIndiIntH = mdblIndiIntH
		mdblRpmMax = mdblRpmMax
		mdblRpmMin = mdblRpmMin
		mdblRpmInt = mdblRpmInt
		
		' Index 0 returns the number of temperature units in strUnitText. That text is the upper
		' bound of the loop, and each later index returns one unit name to add.
		Call CalroLio.Common.basUnit.UnitEntry_Temp(0, strUnitText)
		For shtCounter = 1 To strUnitText
			Call CalroLio.Common.basUnit.UnitEntry_Temp(shtCounter, strUnitText)
			cboTc.Items.Add((strUnitText))
		Next shtCounter
		' Selects the unit given by enmTemp. When this changes the index,
		' cboTc_SelectedIndexChanged runs and leaves mblnFlgCalChange True on exit, so the text
		' written later in this method reaches the TextChanged handlers.
		cboTc.SelectedIndex = basDelegation.GetComboBoxListIndex(basUnit.UnitItem_Temp(), enmTemp)
		
		Call CalroLio.Common.basUnit.UnitEntry_Temp(0, strUnitText)
		For shtCounter = 1 To strUnitText
			Call CalroLio.Common.basUnit.UnitEntry_Temp(shtCounter, strUnitText)
			cboTe.Items.Add((strUnitText))
		Next shtCounter
		cboTe.SelectedIndex = basDelegation.GetComboBoxListIndex(basUnit.UnitItem_Temp(), enmTemp)
		
		'Check of protecting
		If mblnFlgRedTcMax Then txtTcMax.ForeColor = System.Drawing.Color.Red
		' These red flags are left from the last frmCalcErrCheck run on this instance. Only text
		' colour is used, so the OK button is not blocked by them.
		If mblnFlgRedTcMin Then txtTcMin.ForeColor = System.Drawing.Color.Red
		If mblnFlgRedTeMax Then txtTeMax.ForeColor = System.Drawing.Color.Red
		If mblnFlgRedTeMin Then txtTeMin.ForeColor = System.Drawing.Color.Red
		If mblnFlgRedRpmMax Then txtRpmMax.ForeColor = System.Drawing.Color.Red
		If mblnFlgRedRpmMin Then txtRpmMin.ForeColor = System.Drawing.Color.Red
		
		Select Case gintCycle
			Case 1
				'Compressor calculation
				Select Case Mid(gstrDiam, 1, 4)
					Case "1290", "1410"
						'No oil injection
						Call frmCalcControlFalseH()
						Call frmCalcControlFalseL()
					Case "1610", "1612"
						'Oil injection
						Call frmCalcControlFalseH()
					Case Else
						
				End Select
				'Display Visible True
				lblIndiLoH.Visible = True
				lblUIndiLoH.Visible = True
				txtIndiMaxH.Visible = True
				txtIndiMinH.Visible = True
				txtIndiIntH.Visible = True
				
				lblIndiLo.Visible = True
				lblUIndiLo.Visible = True
				txtIndiMax.Visible = True
				txtIndiMin.Visible = True
				txtIndiInt.Visible = True
				
				lblRpm.Visible = True
				lblRpmIndi.Visible = True
				txtRpmMax.Visible = True
				txtRpmMin.Visible = True
				txtRpmInt.Visible = True
				
			Case 2
				'Expander calculation
				'Display Visible True
				lblIndiLoH.Visible = True
				lblUIndiLoH.Visible = True
				txtIndiMaxH.Visible = True
				txtIndiMinH.Visible = True
				txtIndiIntH.Visible = True
				
				lblIndiLo.Visible = True
				lblUIndiLo.Visible = True
				txtIndiMax.Visible = True
				txtIndiMin.Visible = True
				txtIndiInt.Visible = True
				
				lblRpm.Visible = True
				lblRpmIndi.Visible = True
				txtRpmMax.Visible = True
				txtRpmMin.Visible = True
				txtRpmInt.Visible = True
				
			Case 3
				'Oil-free Expander calculation
				lblIndiLoH.Visible = False
				lblUIndiLoH.Visible = False
				txtIndiMaxH.Visible = False
				txtIndiMinH.Visible = False
				txtIndiIntH.Visible = False
				' In cycle 3 the H row is always hidden. Series "i" and "10S/11S" also hide the
				' low indicator row, and only "10S/11S" hides the rpm row as well.
				If gstrSeri = "i" Or gstrSeri = "10S/11S" Then
					lblIndiLo.Visible = False
					lblUIndiLo.Visible = False
					txtIndiMax.Visible = False
					txtIndiMin.Visible = False
					txtIndiInt.Visible = False
				End If
				If gstrSeri = "10S/11S" Then
					lblRpm.Visible = False
					lblRpmIndi.Visible = False
					txtRpmMax.Visible = False
					txtRpmMin.Visible = False
					txtRpmInt.Visible = False
				End If
		End Select
		' The OK state is decided from the background colours reset above and from the stored
		' intervals, before the values are displayed.
		Call frmCalcOKButton()
		Call frmCalcDisplay()
		'   hコマンドを非表示
		If Mid(CalroLio.Common.basGlobal.gstrEdition, 6, 4) = "Wusa" Or Mid(CalroLio.Common.basGlobal.gstrEdition, 6, 4) = "Wrus" Then
			_cmdCalc_2.Visible = False
		End If
		
		' Opens the gate so that from now on user edits are parsed into the fields.
		mblnFlgCalChange = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Locks the Tc unit combo while any Tc box holds text that failed to parse (red background). A
	''' unit change would rewrite all three boxes from the stored fields and discard the user's
	''' pending text.
	''' </summary>
	Private Sub frmCalccboEnabledTc()
		
		' Colours are compared by their OLE (RGB) value, so a red built from ARGB still matches
		' Color.Red. Plain Color equality would also compare the named-colour identity.
		If System.Drawing.ColorTranslator.ToOle(txtTcMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtTcMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtTcInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			cboTc.Enabled = False
		Else
			cboTc.Enabled = True
		End If
		
	End Sub
	Private Sub frmCalccboEnabledTe()
		
		If System.Drawing.ColorTranslator.ToOle(txtTeMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtTeMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtTeInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			cboTe.Enabled = False
		Else
			cboTe.Enabled = True
		End If
		
	End Sub
	
	''' <summary>
	''' Button captions come from the caption table by index: 163 for OK, 97 for Cancel and 98 for
	''' Help.
	''' </summary>
	Private Sub frmCalccmdCaption()
		Me._cmdCalc_0.Text = basWord.WordCaption(163)
		Me._cmdCalc_1.Text = basWord.WordCaption(97)
		Me._cmdCalc_2.Text = basWord.WordCaption(98)
	End Sub
	
	''' <summary>
	''' Turns each Max/Min/interval trio into a repeat count and a step through gobjNumber and
	''' stores both in the globals read by the calculation run. This must run after frmCalcErrCheck
	''' so that the clamped values are used.
	''' </summary>
	Private Sub frmCalcComputing()
		'   Make repeate number(g..Repeat) and Step unit(g..Dis) variable for Tc, Te, Loih, Loip, Rpm
		gintRepeatTc = gobjNumber.RepeatNumber(mdblTcMax, mdblTcMin, mdblTcInt)
		gintRepeatTe = gobjNumber.RepeatNumber(mdblTeMax, mdblTeMin, mdblTeInt)
		gintRepeatLoH = gobjNumber.RepeatNumber(mdblIndiMaxH, mdblIndiMinH, mdblIndiIntH)
		gintRepeatLo = gobjNumber.RepeatNumber(mdblIndiMax, mdblIndiMin, mdblIndiInt)
		gintRepeatRpm = gobjNumber.RepeatNumber(mdblRpmMax, mdblRpmMin, mdblRpmInt)
		
		gdblDisTc = gobjNumber.RepeatStep(mdblTcMax, mdblTcMin, mdblTcInt)
		gdblDisTe = gobjNumber.RepeatStep(mdblTeMax, mdblTeMin, mdblTeInt)
		gdblDisLoIpH = gobjNumber.RepeatStep(mdblIndiMaxH, mdblIndiMinH, mdblIndiIntH)
		gdblDisLoIp = gobjNumber.RepeatStep(mdblIndiMax, mdblIndiMin, mdblIndiInt)
		gdblDisRpm = gobjNumber.RepeatStep(mdblRpmMax, mdblRpmMin, mdblRpmInt)
		
		' The total run count is the product of the five counts, so one axis with a large count
		' multiplies every other axis. cmdCalc_Click rejects totals above 121.
		gintRepeat = gintRepeatTc * gintRepeatTe * gintRepeatLo * gintRepeatLoH * gintRepeatRpm
		
		'   Make First unit(gd..First) variable for Tc, Te, Loih, Loip, Rpm
		gdblFirstTc = mdblTcMax
		' Stepping starts from each Max value. The step from RepeatStep is applied from there
		' toward Min.
		gdblFirstTe = mdblTeMax
		gdblFirstLoIp = mdblIndiMax
		gdblFirstLoIpH = mdblIndiMaxH
		gdblFirstRpm = mdblRpmMax
		
	End Sub
	
	
	''' <summary>
	''' Locks the H indicator row with the neutral values 1, 1 and 0. A zero interval makes
	''' frmCalcErrCheck substitute gdblLoIpH, and frmCalcOKButton does not count this axis as a
	''' range.
	''' </summary>
	Private Sub frmCalcControlFalseH()
		
		mdblIndiMaxH = 1
		mdblIndiMinH = 1
		mdblIndiIntH = 0
		lblIndiLoH.Enabled = False
		lblUIndiLoH.Enabled = False
		txtIndiMaxH.Enabled = False
		txtIndiMinH.Enabled = False
		txtIndiIntH.Enabled = False
		
	End Sub
	''' <summary>
	''' Fixes rpm to 3550/2950 with interval 0 and disables the rpm row. With a zero interval,
	''' frmCalcErrCheck replaces both ends with gdblRpmInputH.
	''' </summary>
	Private Sub frmRpmControlFalse()
		
		mdblRpmMax = 3550
		mdblRpmMin = 2950
		mdblRpmInt = 0
		lblRpm.Enabled = False
		lblRpmIndi.Enabled = False
		txtRpmMax.Enabled = False
		txtRpmMin.Enabled = False
		txtRpmInt.Enabled = False
		
	End Sub
	''' <summary>
	''' Low-stage counterpart of frmCalcControlFalseH. The fixed 1/1/0 values make frmCalcErrCheck
	''' substitute gdblLoIp.
	''' </summary>
	Private Sub frmCalcControlFalseL()
		mdblIndiMax = 1
		mdblIndiMin = 1
		mdblIndiInt = 0
		lblIndiLo.Enabled = False
		lblUIndiLo.Enabled = False
		txtIndiMax.Enabled = False
		txtIndiMin.Enabled = False
		txtIndiInt.Enabled = False
		
	End Sub
	
	''' <summary>
	''' Writes every stored field into its box in display form: temperatures in the combo's unit,
	''' indicators as percent and rpm rounded. Callers close the change gate around this so the
	''' writes are not parsed back.
	''' </summary>
	Private Sub frmCalcDisplay()
		
		'Variables
		Dim strUnitText As String
		Dim dblUnitValue As Double
		
		
		'Display of Tc (Max, Min)
		strUnitText = cboTc.Text
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTcMax)
		txtTcMax.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTcMin)
		txtTcMin.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_dTemp(strUnitText, mdblTcInt)
		txtTcInt.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		'Display of Te (Max, Min)
		strUnitText = cboTe.Text
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTeMax)
		txtTeMax.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnitText, mdblTeMin)
		txtTeMin.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		dblUnitValue = CalroLio.Common.basUnit.IndiUnitCh_dTemp(strUnitText, mdblTeInt)
		txtTeInt.Text = basRound.RoundFormat(dblUnitValue, strUnitText)
		
		'Display of %
		txtIndiMax.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiMax), "(%)")
		' The H boxes are refreshed only in cycles 1 and 2. In cycle 3 they are hidden and keep
		' whatever text they had.
		txtIndiMin.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiMin), "(%)")
		txtIndiInt.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiInt), "(%)")
		If gintCycle = 1 Or gintCycle = 2 Then
			txtIndiMaxH.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiMaxH), "(%)")
			txtIndiMinH.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiMinH), "(%)")
			txtIndiIntH.Text = basRound.RoundFormat(basGlobal.gobjUnit.Percent_Real_Percent(mdblIndiIntH), "(%)")
		End If
		
		'Display of Rpm (Max, Min)
		txtRpmMax.Text = basRound.RoundFormat(mdblRpmMax, "rpm")
		' Rpm has no unit conversion, only the "rpm" rounding format.
		txtRpmMin.Text = basRound.RoundFormat(mdblRpmMin, "rpm")
		txtRpmInt.Text = basRound.RoundFormat(mdblRpmInt, "rpm")
		
	End Sub
	
	''' <summary>
	''' Validates each range end against the series, diameter, refrigerant and rpm limits. A zero
	''' interval is first collapsed to the single global operating value. An end outside a hard
	''' limit is overwritten with the value left by the protection routine, a warning is shown and
	''' mblnFlgCalErr is set. An end that is only outside the characteristic range gets red text and
	''' is kept. Each check runs twice, for the Max end and then the Min end.
	''' </summary>
	Private Sub frmCalcErrCheck()
		
		Dim dblLoIp As Double
		Dim dblPc As Double
		Dim dblPcH As Double
		Dim dblPe As Double
		Dim dblPeL As Double
		Dim dblRpmH As Double
		Dim dblTc As Double
		Dim dblTe As Double
		
		Dim shtCounter As Short
		
		Dim shtCount_1 As Short
		Dim shtCount_2 As Short
		
		Dim shtCount_3 As Short
		
		Dim shtCount_5 As Short
		Dim shtCount_6 As Short
		Dim shtCount_7 As Short
		
		Dim strUnit_1 As String
		Dim strUnit_2 As String
		Dim strProt As String
		strProt = String.Empty
		
		
		'Initializing
		mblnFlgCalErr = False
		' Every check starts from a clean state, so flags and colours reflect only this run.
		mblnFlgRedTcMax = False
		mblnFlgRedTcMin = False
		mblnFlgRedTeMax = False
		mblnFlgRedTeMin = False
		mblnFlgRedRpmMax = False
		mblnFlgRedRpmMin = False
		
		'Caracter color(Black) in indicated value of Tc, Te, Rpm.
		txtTcMax.ForeColor = System.Drawing.Color.Black
		' Red text left from an earlier run is cleared here. The checks below repaint only the
		' ends that are still flagged.
		txtTcMin.ForeColor = System.Drawing.Color.Black
		txtTeMax.ForeColor = System.Drawing.Color.Black
		txtTeMin.ForeColor = System.Drawing.Color.Black
		txtRpmMax.ForeColor = System.Drawing.Color.Black
		txtRpmMin.ForeColor = System.Drawing.Color.Black
		
		
		'Calculate Loip when IntLoip equal Zero
		If gintCycle = 1 Or gintCycle = 2 Then
			' The H indicator applies only to cycles 1 and 2. Interval 0 means a single point at
			' gdblLoIpH. Otherwise, series "FM" with diameter "125" and series "i" pass the
			' interval through SK_FM.
			If mdblIndiIntH = 0 Then
				mdblIndiMaxH = gdblLoIpH
				mdblIndiMinH = gdblLoIpH
			Else
				If gstrSeri = "FM" And gstrDiam = "125" Then
					mdblIndiIntH = gobjAppLimit.SK_FM(mdblIndiIntH)
				End If
				If gstrSeri = "i" Then
					mdblIndiIntH = gobjAppLimit.SK_FM(mdblIndiIntH)
				End If
			End If
			For shtCounter = 1 To 2
				' The counter picks the range end: at counter 1 the factor is 0, giving Max, and
				' at counter 2 it is 1, giving Min. For example, Max 0.8 and Min 0.6 give 0.8 and
				' then 0.8 + (0.6 - 0.8) = 0.6.
				dblLoIp = mdblIndiMaxH + (shtCounter - 1) * (mdblIndiMinH - mdblIndiMaxH)
				' The value left in dblLoIp after the protection call is written back, so any
				' limiting done there replaces the range end with no warning or error flag.
				Call basProtecion.ProtectIndicater(gstrSeri, gstrDiam, True, dblLoIp)
				Select Case shtCounter
					Case 1
						mdblIndiMaxH = dblLoIp
					Case 2
						mdblIndiMinH = dblLoIp
				End Select
			Next shtCounter
		End If
		' The low indicator is checked in every cycle. Interval 0 collapses it to gdblLoIp.
		If mdblIndiInt = 0 Then
			mdblIndiMax = gdblLoIp
			mdblIndiMin = gdblLoIp
		Else
			' Cycle 3 has a single stage and uses the main series and diameter. The other cycles
			' check the low indicator against the low-stage series and diameter (gstrSeriL,
			' gstrDiamL).
			If gintCycle = 3 Then
				If gstrSeri = "FM" And gstrDiam = "125" Then
					mdblIndiInt = gobjAppLimit.SK_FM(mdblIndiInt)
				End If
				If gstrSeri = "i" Then
					mdblIndiInt = gobjAppLimit.SK_FM(mdblIndiInt)
				End If
			Else
				If gstrSeriL = "FM" And gstrDiamL = "125" Then
					mdblIndiInt = gobjAppLimit.SK_FM(mdblIndiInt)
				End If
				If gstrSeriL = "i" Then
					mdblIndiInt = gobjAppLimit.SK_FM(mdblIndiInt)
				End If
			End If
		End If
		For shtCounter = 1 To 2
			dblLoIp = mdblIndiMax + (shtCounter - 1) * (mdblIndiMin - mdblIndiMax)
			If gintCycle = 3 Then
				Call basProtecion.ProtectIndicater(gstrSeri, gstrDiam, False, dblLoIp)
			Else
				Call basProtecion.ProtectIndicater(gstrSeriL, gstrDiamL, False, dblLoIp)
			End If
			Select Case shtCounter
				Case 1
					mdblIndiMax = dblLoIp
				Case 2
					mdblIndiMin = dblLoIp
			End Select
		Next shtCounter
		
		
		'Point of Tc
		strUnit_1 = cboTc.Text
		' This extra Tc check against gdblShh runs only in cycle 3 with the "Y" OCA flag. It may
		' already collapse Tc to gdblTc, which the general check below does again when the
		' interval is 0.
		If gstrFlgOCA = "Y" And gintCycle = 3 Then
			If mdblTcInt = 0 Then
				mdblTcMax = gdblTc
				mdblTcMin = gdblTc
			End If
			' 3 - 1 gives two passes: Max and then Min.
			For shtCount_1 = 1 To 3 - 1
				dblTc = mdblTcMax + (shtCount_1 - 1) * (mdblTcMin - mdblTcMax)
				Call basProtecion.ProtectShh_Free(strProt, gdblShh, dblTc, gstrSeri)
				Select Case strProt
					' "Y" only warns. The Tc value is not replaced and no error is flagged.
					Case "Y"
						Call basWord.MsgWarning(10)
					' "Y2" and "Y3" show different warnings but are handled the same way: the
					' limited Tc replaces the range end and the run is flagged as an error.
					Case "Y2"
						Call basWord.MsgWarning(11)
						Select Case shtCount_1
							Case 1
								mdblTcMax = dblTc
							Case 2
								mdblTcMin = dblTc
						End Select
						mblnFlgCalErr = True
					Case "Y3"
						Call basWord.MsgWarning(12)
						Select Case shtCount_1
							Case 1
								mdblTcMax = dblTc
							Case 2
								mdblTcMin = dblTc
						End Select
						mblnFlgCalErr = True
					' "RCharc" marks the end in red text but keeps the value, so computing can
					' still go ahead.
					Case "RCharc"
						Select Case shtCount_1
							
							Case 1
								txtTcMax.ForeColor = System.Drawing.Color.Red
							Case 2
								txtTcMin.ForeColor = System.Drawing.Color.Red
						End Select
					Case Else
				End Select
			Next shtCount_1
		End If
		' Interval 0 means a single Tc point at gdblTc.
		If mdblTcInt = 0 Then
			mdblTcMax = gdblTc
			mdblTcMin = gdblTc
		End If
		For shtCount_2 = 1 To 3 - 1
			dblTc = mdblTcMax + (shtCount_2 - 1) * (mdblTcMin - mdblTcMax)
			' strProt as set by this call decides the outcome, and dblTc holds the value to keep
			' when the end is out of limits.
			Call basProtecion.ProtectTc_Free(gstrSeri, gstrDiam, gstrRef, strProt, dblTc)
			Select Case strProt
				Case "Y"
					Call basWord.MsgWarning(13)
					Select Case shtCount_2
						Case 1
							mdblTcMax = dblTc
						Case 2
							mdblTcMin = dblTc
					End Select
					mblnFlgCalErr = True
				' "RCharc" only paints the end red. "RCharc134" also warns, takes the limited
				' value and blocks computing.
				Case "RCharc"
					Select Case shtCount_2
						Case 1
							txtTcMax.ForeColor = System.Drawing.Color.Red
						Case 2
							txtTcMin.ForeColor = System.Drawing.Color.Red
					End Select
				Case "RCharc134"
					Call basWord.MsgWarning(37)
					Select Case shtCount_2
						Case 1
							txtTcMax.ForeColor = System.Drawing.Color.Red
							mdblTcMax = dblTc
						Case 2
							txtTcMin.ForeColor = System.Drawing.Color.Red
							mdblTcMin = dblTc
					End Select
					mblnFlgCalErr = True
				Case Else
			End Select
		Next shtCount_2
		
		'Point of Te
		strUnit_2 = cboTe.Text
		' Te follows the same pattern as Tc: interval 0 collapses to gdblTe, then each end is
		' checked. "Y" limits and flags an error, and "RCharc" only paints the end red.
		If mdblTeInt = 0 Then
			mdblTeMax = gdblTe
			mdblTeMin = gdblTe
		End If
		For shtCount_3 = 1 To 3 - 1
			dblTe = mdblTeMax + (shtCount_3 - 1) * (mdblTeMin - mdblTeMax)
			' The Te check also receives gstrFlgCutRatioH, so its limits can change with that
			' flag.
			Call basProtecion.ProtectTe_Free(gstrSeri, gstrDiam, gstrRef, strProt, dblTe, gstrFlgCutRatioH)
			Select Case strProt
				Case "Y"
					Call basWord.MsgWarning(14)
					Select Case shtCount_3
						Case 1
							mdblTeMax = dblTe
						Case 2
							mdblTeMin = dblTe
					End Select
					mblnFlgCalErr = True
				Case "RCharc"
					Select Case shtCount_3
						Case 1
							txtTeMax.ForeColor = System.Drawing.Color.Red
							
						Case 2
							txtTeMin.ForeColor = System.Drawing.Color.Red
					End Select
				Case Else
			End Select
		Next shtCount_3
		
		
		'Point of Pc, Pe(from Tc, Te)
		For shtCount_5 = 1 To 3 - 1
			' Checks the four combinations of the Tc and Te ends. Each temperature is turned into
			' a saturation pressure with Zpres, then the discharge side is raised by gdblDrPd and
			' the suction side lowered by gdblDrPs.
			dblTc = mdblTcMax + (shtCount_5 - 1) * (mdblTcMin - mdblTcMax)
			dblPc = gobjRefrigerant.Zpres(gstrRef, dblTc)
			dblPcH = dblPc + gdblDrPd
			For shtCount_7 = 1 To 3 - 1
				dblTe = mdblTeMax + (shtCount_7 - 1) * (mdblTeMin - mdblTeMax)
				dblPe = gobjRefrigerant.Zpres(gstrRef, dblTe)
				dblPeL = dblPe - gdblDrPs
				
				' The application-limit check receives the refrigerant kappa, the pressures,
				' gdbldPoil and the port setting, and reports its result in strProt.
				Call gobjAppLimit.S_S_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, gstrDiam, dblPeL, gdbldPoil, gstrPort, strProt, dblPcH)
				Select Case strProt
					Case "Y"
						Call basWord.MsgWarning(15)
						' On a pressure limit, Tc is recovered from the discharge pressure after
						' removing gdblDrPd again. This undoes the offset added above, so only a
						' change made by the check moves Tc.
						dblTc = gobjRefrigerant.Ztemp(gstrRef, dblPcH - gdblDrPd)
						Select Case shtCount_5
							Case 1
								mdblTcMax = dblTc
							Case 2
								mdblTcMin = dblTc
						End Select
						mblnFlgCalErr = True
					Case "RCharc"
						Select Case shtCount_5
							Case 1
								txtTcMax.ForeColor = System.Drawing.Color.Red
							Case 2
								txtTcMin.ForeColor = System.Drawing.Color.Red
						End Select
					Case Else
						
				End Select
			Next shtCount_7
		Next shtCount_5
		
		
		'Point of Rpm
		If mdblRpmInt = 0 Then
			' Interval 0 means a single rpm point at gdblRpmInputH, with no limit check.
			mdblRpmMax = gdblRpmInputH
			mdblRpmMin = gdblRpmInputH
		Else
			For shtCount_6 = 1 To 2
				' Same end selection as the other loops: counter 1 is Max and counter 2 is Min.
				dblRpmH = mdblRpmMax + (shtCount_6 - 1) * (mdblRpmMin - mdblRpmMax)
				
				' The entered rpm is converted by K_MK into gdblRpm, checked by K_T_KK, and
				' converted back with K_NK. After the check, gdblRpmInputH therefore holds the
				' possibly limited speed in input terms, and after the loop it holds the Min end's
				' value.
				gdblRpm = gobjProperty.K_MK(gstrSeri, gstrSpeedRegH, dblRpmH)
				Call gobjAppLimit.K_T_KK(gblnFlgProtIn, gstrDiam, gstrLeng, strProt, gdblRpm, gstrSeri)
				gdblRpmInputH = gobjProperty.K_NK(gstrSeri, gstrSpeedRegH, gdblRpm)
				' Only the warning numbers depend on the unit system: "FI" uses 120 to 125 and the
				' others use 6 to 9, 38 and 52. "Y6" and "Y7" each show two warnings.
				If gstrUnitSystem = "FI" Then
					Select Case strProt
						Case "Y1"
							Call basWord.MsgWarning(120)
						Case "Y2"
							Call basWord.MsgWarning(121)
						Case "Y3"
							Call basWord.MsgWarning(122)
						Case "Y4"
							Call basWord.MsgWarning(123)
						Case "Y5"
							Call basWord.MsgWarning(124)
						Case "Y6"
							Call basWord.MsgWarning(120)
							Call basWord.MsgWarning(124)
						Case "Y7"
							Call basWord.MsgWarning(122)
							Call basWord.MsgWarning(124)
						Case "Y8"
							Call basWord.MsgWarning(125)
						Case Else
							' Codes ending in "RCharc" only paint the end red. Matching on the
							' suffix lets a combined code still count as a characteristic-range
							' case.
							If Strings.Right(strProt, 6) = "RCharc" Then
								Select Case shtCount_6
									
									Case 1
										txtRpmMax.ForeColor = System.Drawing.Color.Red
										
									Case 2
										txtRpmMin.ForeColor = System.Drawing.Color.Red
								End Select
							End If
					End Select
				Else
					Select Case strProt
						Case "Y1"
							Call basWord.MsgWarning(6)
						Case "Y2"
							Call basWord.MsgWarning(7)
						Case "Y3"
							Call basWord.MsgWarning(8)
						Case "Y4"
							Call basWord.MsgWarning(9)
						Case "Y5"
							Call basWord.MsgWarning(38)
						Case "Y6"
							Call basWord.MsgWarning(6)
							Call basWord.MsgWarning(38)
						Case "Y7"
							Call basWord.MsgWarning(8)
							Call basWord.MsgWarning(38)
						Case "Y8"
							Call basWord.MsgWarning(52)
						Case Else
							If Strings.Right(strProt, 6) = "RCharc" Then
								Select Case shtCount_6
									
									Case 1
										txtRpmMax.ForeColor = System.Drawing.Color.Red
										
									Case 2
										txtRpmMin.ForeColor = System.Drawing.Color.Red
								End Select
							End If
					End Select
				End If
				'Display of value of Rpm by error input
				If strProt <> "N" And Strings.Right(strProt, 6) <> "RCharc" Then
					' Any code other than "N" that does not end in "RCharc" puts the converted
					' value in the box and blocks computing. Because the change gate is open here,
					' setting Text also runs the rpm TextChanged handler, which parses the value
					' back into the field.
					Select Case shtCount_6
						Case 1
							txtRpmMax.Text = CStr(gdblRpmInputH)
						Case 2
							txtRpmMin.Text = CStr(gdblRpmInputH)
					End Select
					mblnFlgCalErr = True
				End If
			Next shtCount_6
		End If
		
		' The red text colours decided above are copied into the flags so that frmCalc_Load can
		' paint them again.
		If System.Drawing.ColorTranslator.ToOle(txtTcMax.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedTcMax = True ' Tc of 1st step is over range
		End If
		If System.Drawing.ColorTranslator.ToOle(txtTcMin.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedTcMin = True ' Tc of 2nd step is over range
		End If
		If System.Drawing.ColorTranslator.ToOle(txtTeMax.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedTeMax = True ' Te of 1st step is over range
		End If
		If System.Drawing.ColorTranslator.ToOle(txtTeMin.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedTeMin = True ' Te of 2nd step is over range
		End If
		If System.Drawing.ColorTranslator.ToOle(txtRpmMax.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedRpmMax = True ' Rpm of 1st step is over range
		End If
		If System.Drawing.ColorTranslator.ToOle(txtRpmMin.ForeColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			mblnFlgRedRpmMin = True ' Rpm of 2nd step is over range
		End If
	End Sub
	
	''' <summary>
	''' Cycles 1 and 2 label both indicator rows, with captions 15 and 16. Cycle 3 relabels only the
	''' low row with caption 14 and leaves the hidden H row's label unchanged.
	''' </summary>
	Private Sub frmCalclblCaption()
		Select Case gintCycle
			Case 1, 2
				Me.lblIndiLoH.Text = basWord.WordCaption(15)
				Me.lblIndiLo.Text = basWord.WordCaption(16)
			Case 3
				Me.lblIndiLo.Text = basWord.WordCaption(14)
		End Select
		Me.lblUIndiLoH.Text = basWord.WordCaption(156)
		Me.lblUIndiLo.Text = basWord.WordCaption(156)
		
		Me.lblTc.Text = basWord.WordCaption(32)
		Me.lblTe.Text = basWord.WordCaption(33)
		Me.lblInt.Text = basWord.WordCaption(17)
		Me.lblMin.Text = basWord.WordCaption(20)
		Me.lblMax.Text = basWord.WordCaption(19)
		Me.lblRpm.Text = basWord.WordCaption(24)
		' The rpm unit caption is 157 for "SI" and "GI" and 217 for "FI". Any other unit system
		' leaves the label unchanged.
		Select Case gstrUnitSystem
			Case "SI"
				Me.lblRpmIndi.Text = basWord.WordCaption(157)
			Case "GI"
				Me.lblRpmIndi.Text = basWord.WordCaption(157)
			Case "FI"
				Me.lblRpmIndi.Text = basWord.WordCaption(217)
		End Select
	End Sub
	
	''' <summary>
	''' Enables OK only when no box in any of the five rows has a red background, checked row by row
	''' from the H indicator down to rpm. The first red row disables OK and skips the rest. EnterKey
	''' is called only when every row is clean.
	''' </summary>
	Private Sub frmCalcOKButton()
		If System.Drawing.ColorTranslator.ToOle(txtIndiMaxH.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtIndiMinH.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
			Or System.Drawing.ColorTranslator.ToOle(txtIndiIntH.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			_cmdCalc_0.Enabled = False
		Else
			_cmdCalc_0.Enabled = True
			If System.Drawing.ColorTranslator.ToOle(txtIndiMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
				Or System.Drawing.ColorTranslator.ToOle(txtIndiMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
				Or System.Drawing.ColorTranslator.ToOle(txtIndiInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
				_cmdCalc_0.Enabled = False
			Else
				_cmdCalc_0.Enabled = True
				If System.Drawing.ColorTranslator.ToOle(txtTcMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
					Or System.Drawing.ColorTranslator.ToOle(txtTcMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
					Or System.Drawing.ColorTranslator.ToOle(txtTcInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
					_cmdCalc_0.Enabled = False
				Else
					_cmdCalc_0.Enabled = True
					If System.Drawing.ColorTranslator.ToOle(txtTeMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
						Or System.Drawing.ColorTranslator.ToOle(txtTeMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
						Or System.Drawing.ColorTranslator.ToOle(txtTeInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
						_cmdCalc_0.Enabled = False
					Else
						_cmdCalc_0.Enabled = True
						If System.Drawing.ColorTranslator.ToOle(txtRpmMax.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
							Or System.Drawing.ColorTranslator.ToOle(txtRpmMin.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) _
							Or System.Drawing.ColorTranslator.ToOle(txtRpmInt.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
							_cmdCalc_0.Enabled = False
						Else
							_cmdCalc_0.Enabled = True
							' With all five intervals at 0, every axis is a single point and there
							' is nothing to repeat, so OK stays disabled until at least one
							' interval is nonzero.
							If mdblIndiIntH <> 0 Or mdblIndiInt <> 0 Or mdblTcInt <> 0 Or mdblTeInt <> 0 Or mdblRpmInt <> 0 Then
								_cmdCalc_0.Enabled = True
							Else
								_cmdCalc_0.Enabled = False
							End If
							Call EnterKey()
						End If
					End If
				End If
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Sets AcceptsReturn on all fifteen boxes to the opposite of the OK button's Enabled state:
	''' boxes refuse Return while OK is enabled and accept it while OK is disabled.
	''' </summary>
	Private Sub EnterKey()
		If _cmdCalc_0.Enabled = True Then
			txtIndiMaxH.AcceptsReturn = False
			txtIndiMinH.AcceptsReturn = False
			txtIndiIntH.AcceptsReturn = False
			txtIndiMax.AcceptsReturn = False
			txtIndiMin.AcceptsReturn = False
			txtIndiInt.AcceptsReturn = False
			txtTcMax.AcceptsReturn = False
			txtTcMin.AcceptsReturn = False
			txtTcInt.AcceptsReturn = False
			txtTeMax.AcceptsReturn = False
			txtTeMin.AcceptsReturn = False
			txtTeInt.AcceptsReturn = False
			txtRpmMax.AcceptsReturn = False
			txtRpmMin.AcceptsReturn = False
			txtRpmInt.AcceptsReturn = False
		Else
			txtIndiMaxH.AcceptsReturn = True
			txtIndiMinH.AcceptsReturn = True
			txtIndiIntH.AcceptsReturn = True
			txtIndiMax.AcceptsReturn = True
			txtIndiMin.AcceptsReturn = True
			txtIndiInt.AcceptsReturn = True
			txtTcMax.AcceptsReturn = True
			txtTcMin.AcceptsReturn = True
			txtTcInt.AcceptsReturn = True
			txtTeMax.AcceptsReturn = True
			txtTeMin.AcceptsReturn = True
			txtTeInt.AcceptsReturn = True
			txtRpmMax.AcceptsReturn = True
			txtRpmMin.AcceptsReturn = True
			txtRpmInt.AcceptsReturn = True
		End If
	End Sub
	
	''' <summary>
	''' Parses the low indicator interval as a percent, rounds it with the percent format and stores
	''' it in real form. OK is re-evaluated only after the new value is stored, because
	''' frmCalcOKButton also tests whether any interval is nonzero.
	''' </summary>
	Private Sub txtIndiInt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiInt.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		' A failed conversion, such as an empty box, jumps to the label below. Resume Next then
		' continues at the statement after the one that failed.
		On Error GoTo txtIndiInt_Err
		
		txtIndiInt.BackColor = System.Drawing.Color.White
		' The text is rounded through the display format before storing, so the field matches what
		' would be shown. For example, an entry with more decimals than the "(%)" format allows is
		' stored at the format's precision.
		mdblIndiInt = CDbl(basRound.RoundFormat(CDbl(txtIndiInt.Text), "(%)"))
		mdblIndiInt = gobjUnit.Percent_Percent_Real(CSng(mdblIndiInt))
		Call frmCalcOKButton()
		Exit Sub
		
' Marks the box red and disables OK. After Resume Next, frmCalcOKButton sees the red background
' and keeps OK disabled.
txtIndiInt_Err: 
		txtIndiInt.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiInt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiInt.Enter
		Call gobjDelegation.OnGotFocus(txtIndiInt)
	End Sub
	
	Private Sub txtIndiInt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiInt.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(13)
		End If
		
	End Sub
	
	''' <summary>
	''' Swallows the Return key (13) by replacing it with character 0 and marking the event handled,
	''' so Return never reaches the text box.
	''' </summary>
	Private Sub txtIndiInt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiInt.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtIndiIntH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiIntH.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtIndiIntH_Err
		
		txtIndiIntH.BackColor = System.Drawing.Color.White
		mdblIndiIntH = CDbl(basRound.RoundFormat(CDbl(txtIndiIntH.Text), "(%)"))
		mdblIndiIntH = gobjUnit.Percent_Percent_Real(CSng(mdblIndiIntH))
		Call frmCalcOKButton()
		Exit Sub
		
txtIndiIntH_Err: 
		txtIndiIntH.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiIntH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiIntH.Enter
		Call gobjDelegation.OnGotFocus(txtIndiIntH)
	End Sub
	
	Private Sub txtIndiIntH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiIntH.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(13)
		End If
		
	End Sub
	
	Private Sub txtIndiIntH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiIntH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Max/Min handlers re-evaluate OK before parsing, since their value does not affect the
	''' nonzero-interval test. If parsing fails, the error path disables OK again and the field
	''' keeps its previous value.
	''' </summary>
	Private Sub txtIndiMax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMax.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtIndiMax_Err
		
		txtIndiMax.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblIndiMax = CDbl(basRound.RoundFormat(CDbl(txtIndiMax.Text), "(%)"))
		mdblIndiMax = gobjUnit.Percent_Percent_Real(CSng(mdblIndiMax))
		Exit Sub
		
txtIndiMax_Err: 
		txtIndiMax.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiMax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMax.Enter
		Call gobjDelegation.OnGotFocus(txtIndiMax)
	End Sub
	
	Private Sub txtIndiMax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiMax.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(47)
		End If
		
	End Sub
	
	''' <summary>
	''' Unlike the other boxes, Return is swallowed here only while OK is disabled. While OK is
	''' enabled it passes through.
	''' </summary>
	Private Sub txtIndiMax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiMax.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 And _cmdCalc_0.Enabled = False Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtIndiMaxH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMaxH.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtIndiMaxH_Err
		
		txtIndiMaxH.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblIndiMaxH = CDbl(basRound.RoundFormat(CDbl(txtIndiMaxH.Text), "(%)"))
		mdblIndiMaxH = gobjUnit.Percent_Percent_Real(CSng(mdblIndiMaxH))
		Exit Sub
		
txtIndiMaxH_Err: 
		txtIndiMaxH.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiMaxH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMaxH.Enter
		' Selects the whole entry on focus so that typing replaces the value.
		txtIndiMaxH.SelectAll()
		Call gobjDelegation.OnGotFocus(txtIndiMaxH)
	End Sub
	
	Private Sub txtIndiMaxH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiMaxH.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(47)
		End If
		
	End Sub
	
	Private Sub txtIndiMaxH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiMaxH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtIndiMin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMin.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtIndiMin_Err
		
		txtIndiMin.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblIndiMin = CDbl(basRound.RoundFormat(CDbl(txtIndiMin.Text), "(%)"))
		mdblIndiMin = gobjUnit.Percent_Percent_Real(CSng(mdblIndiMin))
		Exit Sub
		
txtIndiMin_Err: 
		txtIndiMin.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiMin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMin.Enter
		Call gobjDelegation.OnGotFocus(txtIndiMin)
	End Sub
	
	Private Sub txtIndiMin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiMin.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(43)
		End If
		
	End Sub
	
	Private Sub txtIndiMin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiMin.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtIndiMinH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMinH.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtIndiMinH_Err
		
		txtIndiMinH.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblIndiMinH = CDbl(basRound.RoundFormat(CDbl(txtIndiMinH.Text), "(%)"))
		mdblIndiMinH = gobjUnit.Percent_Percent_Real(CSng(mdblIndiMinH))
		Exit Sub
		
txtIndiMinH_Err: 
		txtIndiMinH.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtIndiMinH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiMinH.Enter
		Call gobjDelegation.OnGotFocus(txtIndiMinH)
	End Sub
	
	Private Sub txtIndiMinH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiMinH.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(43)
		End If
		
	End Sub
	
	Private Sub txtIndiMinH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiMinH.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The interval is converted from the combo's unit to the calculation unit with the difference
	''' conversion, not the absolute one used for Max and Min. The combo lock is updated first so
	''' that a box returning to white unlocks the unit.
	''' </summary>
	Private Sub txtTcInt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcInt.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTcInt_Err
		
		txtTcInt.BackColor = System.Drawing.Color.White
		Call frmCalccboEnabledTc()
		mdblTcInt = CalroLio.Common.basUnit.CalcUnitCh_dTemp(cboTc.Text, CDbl(txtTcInt.Text))
		Call frmCalcOKButton()
		Exit Sub
		
txtTcInt_Err: 
		txtTcInt.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		' While a Tc box is red the unit combo stays locked. Changing units would rewrite the red
		' box from the stored field and discard the user's text.
		cboTc.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTcInt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcInt.Enter
		Call gobjDelegation.OnGotFocus(txtTcInt)
	End Sub
	
	Private Sub txtTcInt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTcInt.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(13)
		End If
		
	End Sub
	
	Private Sub txtTcInt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTcInt.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The text is read in the unit currently selected in cboTc and stored in the calculation unit.
	''' The stored value changes only when parsing succeeds.
	''' </summary>
	Private Sub txtTcMax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcMax.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTcMax_Err
		
		txtTcMax.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		Call frmCalccboEnabledTc()
		mdblTcMax = CalroLio.Common.basUnit.CalcUnitCh_Temp(cboTc.Text, CDbl(txtTcMax.Text))
		Exit Sub
		
txtTcMax_Err: 
		txtTcMax.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		cboTc.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTcMax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcMax.Enter
		Call gobjDelegation.OnGotFocus(txtTcMax)
	End Sub
	
	Private Sub txtTcMax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTcMax.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(47)
		End If
		
	End Sub
	
	Private Sub txtTcMax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTcMax.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTcMin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcMin.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTcMin_Err
		
		txtTcMin.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		Call frmCalccboEnabledTc()
		mdblTcMin = CalroLio.Common.basUnit.CalcUnitCh_Temp(cboTc.Text, CDbl(txtTcMin.Text))
		Exit Sub
		
txtTcMin_Err: 
		txtTcMin.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		cboTc.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTcMin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcMin.Enter
		Call gobjDelegation.OnGotFocus(txtTcMin)
	End Sub
	
	Private Sub txtTcMin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTcMin.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(43)
		End If
		
	End Sub
	
	Private Sub txtTcMin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTcMin.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Te interval handler, the same as the Tc one but using cboTe's unit and the Te combo lock.
	''' </summary>
	Private Sub txtTeInt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeInt.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTeInt_Err
		
		txtTeInt.BackColor = System.Drawing.Color.White
		Call frmCalccboEnabledTe()
		mdblTeInt = CalroLio.Common.basUnit.CalcUnitCh_dTemp(cboTe.Text, CDbl(txtTeInt.Text))
		Call frmCalcOKButton()
		Exit Sub
		
txtTeInt_Err: 
		txtTeInt.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		cboTe.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTeInt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeInt.Enter
		Call gobjDelegation.OnGotFocus(txtTeInt)
	End Sub
	
	Private Sub txtTeInt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTeInt.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(13)
		End If
		
	End Sub
	
	Private Sub txtTeInt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTeInt.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Te Max handler. The order is the same as for Tc Max: reset the colour, re-evaluate OK and
	''' the combo lock, then convert from cboTe's unit.
	''' </summary>
	Private Sub txtTeMax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeMax.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTeMax_Err
		
		txtTeMax.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		Call frmCalccboEnabledTe()
		mdblTeMax = CalroLio.Common.basUnit.CalcUnitCh_Temp(cboTe.Text, CDbl(txtTeMax.Text))
		Exit Sub
		
txtTeMax_Err: 
		txtTeMax.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		cboTe.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTeMax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeMax.Enter
		Call gobjDelegation.OnGotFocus(txtTeMax)
	End Sub
	
	Private Sub txtTeMax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTeMax.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(47)
		End If
		
	End Sub
	
	Private Sub txtTeMax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTeMax.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTeMin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeMin.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtTeMin_Err
		
		txtTeMin.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		Call frmCalccboEnabledTe()
		mdblTeMin = CalroLio.Common.basUnit.CalcUnitCh_Temp(cboTe.Text, CDbl(txtTeMin.Text))
		Exit Sub
		
txtTeMin_Err: 
		txtTeMin.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		cboTe.Enabled = False
		Resume Next
		
	End Sub
	
	Private Sub txtTeMin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeMin.Enter
		Call gobjDelegation.OnGotFocus(txtTeMin)
	End Sub
	
	Private Sub txtTeMin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTeMin.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(43)
		End If
		
	End Sub
	
	Private Sub txtTeMin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTeMin.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The rpm interval is stored after "rpm" rounding and before OK is re-evaluated, so the
	''' nonzero-interval test sees the new value.
	''' </summary>
	Private Sub txtrpmInt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmInt.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtrpmInt_Err
		
		txtRpmInt.BackColor = System.Drawing.Color.White
		mdblRpmInt = CDbl(basRound.RoundFormat(CDbl(txtRpmInt.Text), "rpm"))
		Call frmCalcOKButton()
		Exit Sub
		
txtrpmInt_Err: 
		txtRpmInt.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtrpmInt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmInt.Enter
		Call gobjDelegation.OnGotFocus(txtRpmInt)
	End Sub
	
	Private Sub txtrpmInt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRpmInt.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(13)
		End If
		
	End Sub
	
	Private Sub txtrpmInt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpmInt.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Rpm ends are only rounded, not unit-converted. The value stays the entered speed until
	''' frmCalcErrCheck converts it through K_MK for checking.
	''' </summary>
	Private Sub txtrpmMax_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmMax.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtrpmMax_Err
		
		
		txtRpmMax.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblRpmMax = CDbl(basRound.RoundFormat(CDbl(txtRpmMax.Text), "rpm"))
		Exit Sub
		
txtrpmMax_Err: 
		txtRpmMax.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtrpmMax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmMax.Enter
		Call gobjDelegation.OnGotFocus(txtRpmMax)
	End Sub
	
	Private Sub txtrpmMax_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRpmMax.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(47)
		End If
		
	End Sub
	
	Private Sub txtrpmMax_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpmMax.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Same flow as txtrpmMax_TextChanged for the Min end. The range is not required to be ordered
	''' here, and frmCalcComputing receives whatever Max and Min hold.
	''' </summary>
	Private Sub txtrpmMin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmMin.TextChanged
		
		If mblnFlgCalChange = False Then Exit Sub
		On Error GoTo txtrpmMin_Err
		
		txtRpmMin.BackColor = System.Drawing.Color.White
		Call frmCalcOKButton()
		mdblRpmMin = CDbl(basRound.RoundFormat(CDbl(txtRpmMin.Text), "rpm"))
		Exit Sub
		
txtrpmMin_Err: 
		txtRpmMin.BackColor = System.Drawing.Color.Red
		_cmdCalc_0.Enabled = False
		Call EnterKey()
		Resume Next
		
	End Sub
	
	Private Sub txtrpmMin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmMin.Enter
		Call gobjDelegation.OnGotFocus(txtRpmMin)
	End Sub
	
	Private Sub txtrpmMin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtRpmMin.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call basWord.MsgHelp(43)
		End If
		
	End Sub
	
	''' <summary>
	''' Rpm Min also swallows Return in all cases, unlike txtIndiMax, which lets it through while OK
	''' is enabled.
	''' </summary>
	Private Sub txtrpmMin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpmMin.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
End Namespace
