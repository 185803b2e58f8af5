' Shared helpers for the refrigeration calculation forms. They check and convert the pressure,
' temperature, speed and superheat text boxes, run the option dialogs through global variables,
' and set which diagram lines and inputs the cycle forms show. Most input handlers follow the same
' path: parse the text, convert it with CalcUnitCh_* for storage, reject a value that crosses its
' paired limit and show the old one again, recompute the partner field through gobjRefrigerant,
' then run gobjRar2.RcCompLimitChk through the modChk routines. Dialog helpers copy their ByRef
' arguments into globals, show the dialog modally, and copy the globals back. Messages are
' numbered lines of the word file chosen by modFileNameSetting and appear only when
' gblnFlgRetrieve is set. modCo2GusCoolerPdcla bisects for a gas-cooler pressure and reports
' progress through GaugePercent, which is opened with state 0 and closed with state 2.
Option Strict Off
Option Explicit On
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common
Namespace RecipW
Module basRECIPW

	''' <summary>
	''' Progress bar of frmIndicator, cached by GaugePercent at state 0 and set back to Nothing at
	''' state 2; every GaugePercent call writes to it, so it must have been set by a state-0 call
	''' first.
	''' </summary>
	Private mobjGauge As ProgressBar
	'ÉâÉCÉvÉâÉäÉNÉÇÉWÉÖÅ[Éãêˆàˆ
	Public Sub CallScrew()
		' The wait cursor is set back to default only when showing SCREWW.frmStart raises an
		' error.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		On Error GoTo Err_Renamed
		SCREWW.frmStart.Show()
		Exit Sub
Err_Renamed: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Starts Scrollw.exe with normal focus and then ends this program with End. The cursor is
	''' reset only if Shell raises, for example when the executable cannot be started.
	''' </summary>
	Public Sub CallScroll()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		On Error GoTo Err_Renamed
		Dim Ret As Object
		Ret = Shell("Scrollw.exe", AppWinStyle.NormalFocus)
		End
Err_Renamed: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Appends a new frmDResult to frmDResultInstance, shows it and increments MFrmDResultCount,
	''' keeping the earlier windows. The entries are saved to pointerCur, the array is
	''' re-dimensioned to MFrmDResultCount + 1 slots, and the saved entries are copied back.
	''' Example: with two windows open, pointerCur holds both, the array is resized to indices 0 to
	''' 2, the new form goes to index 2 and the count becomes 3.
	''' </summary>
	Public Sub DetailResultLoad(ByRef anyFrm As Form)
		Dim pointerCur() As frmDResult
		Dim pointerNext As Object
        Dim i As Integer
        Dim j As Integer
		
		' With a count of 0 the scratch array still gets one slot; the copy-back loop below skips
		' it because the count is 0.
		If MFrmDResultCount = 0 Then
			ReDim pointerCur(MFrmDResultCount)
		Else
			ReDim pointerCur(MFrmDResultCount - 1)
		End If
		
		If Not frmDResultInstance Is Nothing Then
			For i = 0 To frmDResultInstance.Length - 1
				pointerCur(i) = frmDResultInstance(i)
			Next i
		End If
		
		' ReDim without Preserve discards the old contents, so they have to be saved to pointerCur
		' first.
		ReDim frmDResultInstance(MFrmDResultCount)
		
		frmDResultInstance(MFrmDResultCount) = New frmDResult
		
		For j = 0 To pointerCur.Length - 1
			If MFrmDResultCount <> 0 Then frmDResultInstance(j) = pointerCur(j)
		Next j
		
		frmDResultInstance(MFrmDResultCount).Show()
		' The count is raised only after the new form is stored and shown, so the next call sizes
		' the arrays for all existing windows plus one.
		MFrmDResultCount = MFrmDResultCount + 1
	End Sub
    Public Sub Main_Renamed()
	End Sub
	
	''' <summary>
	''' Builds Num copies of strValue, each preceded by a tab, so the result starts with a tab.
	''' Example: strValue "A" and Num 3 give tab A tab A tab A; a Num of 0 or less returns an empty
	''' string.
	''' </summary>
	Public Function modChainStr(ByRef strValue As Object, ByRef Num As Short) As Object
		Dim i As Short
		Dim strData As String
		
		strData = ""
		
		For i = 1 To Num
			strData = strData & vbTab & strValue
		Next 
		
		modChainStr = strData
	End Function
	''' <summary>
	''' Works like modChainStr but takes elements 1 to Num of strArray. Element 0 is never used, and
	''' the array needs at least Num + 1 elements or an index error is raised.
	''' </summary>
	Public Function modChainStrArray(ByRef strArray() As String, ByRef Num As Short) As Object
		Dim i As Short
		Dim strData As String
		
		strData = ""
		
		For i = 1 To Num
			strData = strData & vbTab & strArray(i)
		Next 
		
		modChainStrArray = strData
	End Function
	''' <summary>
	''' Filters a KeyPress code in place. Backspace, the digit keys, Enter, comma, period and minus
	''' pass through unchanged; every other code is set to 0 for the caller. The Keys values used
	''' equal the character codes of those keys: Back 8, D0 to D9 48 to 57, Return 13.
	''' </summary>
	Public Sub modChkKeyPres(ByRef KeyAscii As Short)
		'KeyPress ÉCÉxÉìÉgÇ…ÇÎåÒêî
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Back
			Case System.Windows.Forms.Keys.D1, System.Windows.Forms.Keys.D2, System.Windows.Forms.Keys.D3, System.Windows.Forms.Keys.D4, System.Windows.Forms.Keys.D5, System.Windows.Forms.Keys.D6, System.Windows.Forms.Keys.D7, System.Windows.Forms.Keys.D8, System.Windows.Forms.Keys.D9, System.Windows.Forms.Keys.D0
			Case System.Windows.Forms.Keys.Return
			Case Asc(",")
			Case Asc(".")
			Case Asc("-")
			Case Else
				KeyAscii = 0
		End Select
		
	End Sub
	
	''' <summary>
	''' Checks the discharge pressure Pd = Pc + DrPd against the compressor limits for Ref, Seri,
	''' Cyl and Cor2 through gobjRar2.RcCompLimitChk, with 10000 as the last argument. A flgErr of 0
	''' after the check marks both condensing boxes red. Unless mnuProtect is checked, message 240
	''' is shown and Pc and Tc are rebuilt from Pd as it stands after the check, then shown in
	''' black.
	''' </summary>
	Public Sub modChkPd(ByRef txtPc As System.Windows.Forms.TextBox, ByRef txtTc As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PcUnit As String, ByRef TcUnit As String, ByRef Pc As Single, ByRef Tc As Single, ByRef DrPd As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim flgErr As Short
		Dim Pd As Single
		
		Pd = Pc + DrPd
		With gobjRar2
			.RcCompLimitChk("Pd", flgErr, Pd, Ref, Seri, Cyl, Cor2, 10000)
		End With
		
		If flgErr = 0 Then
			' &HFF is pure red in OLE colour order (blue, green, red from high to low byte);
			' FromOle(0) below is black.
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			If mnuProtect.Checked = False Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 240), MsgBoxStyle.OKOnly, "RECIPW")
				' Pc is taken back from Pd by removing the drop again. Example: Pc 15 and DrPd 0.5
				' give Pd 15.5 before the check, and an unchanged Pd gives Pc 15 here.
				Pc = Pd - DrPd
				' Tc follows from the new Pc through Ztemp; both values are then converted to
				' their display units and rounded for the boxes.
				Tc = gobjRefrigerant.Ztemp(Ref, Pc)
				txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, Pc), "Off", PcUnit)
				txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TcUnit, Tc), "Off", TcUnit)
				txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
				txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
			Else
				Pd = Pc + DrPd
			End If
		End If
		
	End Sub
	''' <summary>
	''' Checks the condensing temperature Tc against its limit. On a flgErr of 0 both boxes turn
	''' red, message 261 is shown, Tc is set to 80 and Pc is recomputed from it through Zpres. This
	''' path runs whether or not mnuProtect is checked.
	''' </summary>
	Public Sub modChkTc(ByRef txtPc As System.Windows.Forms.TextBox, ByRef txtTc As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PcUnit As String, ByRef TcUnit As String, ByRef Pc As Single, ByRef Tc As Single, ByRef DrPd As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim flgErr As Short
		
		With gobjRar2
			.RcCompLimitChk("Tc", flgErr, Tc, Ref, Seri, Cyl, Cor2, 10000)
		End With
		
		
		If flgErr = 0 Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 261), MsgBoxStyle.OKOnly, "RECIPW")
			' modChngPc's error handler sets Tc to 81 before calling here, so a failed check on
			' that path replaces 81 with this fixed 80.
			Tc = 80
			Pc = gobjRefrigerant.Zpres(Ref, Tc)
			txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, Pc), "Off", PcUnit)
			txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TcUnit, Tc), "Off", TcUnit)
		End If
		
	End Sub
	''' <summary>
	''' Checks the suction pressure Ps = Pe - DrPs. On a flgErr of 0 both evaporating boxes turn
	''' red; with mnuProtect unchecked, message 241 is shown, Pe is rebuilt as Ps + DrPs from the
	''' value the check left, Te follows from Pe, and both boxes are shown again in black.
	''' </summary>
	Public Sub modChkPs(ByRef txtPe As System.Windows.Forms.TextBox, ByRef txtTe As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PeUnit As String, ByRef TeUnit As String, ByRef Pe As Single, ByRef Te As Single, ByRef DrPs As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim flgErr As Short
		Dim Ps As Single
		Dim ErrW As Exception
		
		Ps = Pe - DrPs
		
		' ***************************************
		' *** Check Completion                ***
		' ***************************************
		With gobjRar2
			.RcCompLimitChk("Ps", flgErr, Ps, Ref, Seri, Cyl, Cor2, 10000)
		End With
		
		
		If flgErr = 0 Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			If mnuProtect.Checked = False Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 241), MsgBoxStyle.OKOnly, "RECIPW")
				Pe = Ps + DrPs
				' Any exception from Ztemp is caught and dropped, so Te keeps its previous value
				' and the boxes are still refreshed.
				Try
					Te = gobjRefrigerant.Ztemp(Ref, Pe)
				Catch ErrW
				End Try
				txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
				txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
				txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
				txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
			Else
				Ps = Pe - DrPs
			End If
		End If
		
	End Sub
	''' <summary>
	''' Checks the evaporating temperature Te. On a flgErr of 0 both boxes turn red; with mnuProtect
	''' unchecked, message 269 is shown and Pe is recomputed as Zpres at Te as the check left it,
	''' then both boxes are shown in black.
	''' </summary>
	Public Sub modChkTe(ByRef txtPe As System.Windows.Forms.TextBox, ByRef txtTe As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PeUnit As String, ByRef TeUnit As String, ByRef Pe As Single, ByRef Te As Single, ByRef DrPs As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim flgErr As Short
		
		With gobjRar2
			.RcCompLimitChk("Te", flgErr, Te, Ref, Seri, Cyl, Cor2, 10000)
		End With
		
		If flgErr = 0 Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			If mnuProtect.Checked = False Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 269), MsgBoxStyle.OKOnly, "RECIPW")
				Te = Te
				Pe = gobjRefrigerant.Zpres(Ref, Te)
				txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
				txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
				txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
				txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
			End If
		End If
		
	End Sub
	''' <summary>
	''' Checks the suction temperature Ts against the TsMin limit. On a flgErr of 0 with mnuProtect
	''' unchecked, message 275 is shown, and Pe and the Te box are rebuilt from Ts - Sh. Example: Ts
	''' 5 and Sh 10 put -5 into the Te box and Zpres at -5 into Pe. Only the Te box changes, since
	''' no Te value is passed in.
	''' </summary>
	Public Sub modChkTsmin(ByRef txtPe As System.Windows.Forms.TextBox, ByRef txtTe As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PeUnit As String, ByRef TeUnit As String, ByRef Pe As Single, ByRef Ts As Single, ByRef Sh As Single, ByRef DrPs As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim flgErr As Short
		
		With gobjRar2
			.RcCompLimitChk("TsMin", flgErr, Ts, Ref, Seri, Cyl, Cor2, 10000)
		End With
		
		
		If flgErr = 0 Then
			
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			
			If mnuProtect.Checked = False Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 275), MsgBoxStyle.OKOnly, "RECIPW")
				Ts = Ts
				Pe = gobjRefrigerant.Zpres(Ref, Ts - Sh)
				txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
				txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Ts - Sh), "Off", TeUnit)
				txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
				txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
			End If
		End If
		
	End Sub
	''' <summary>
	''' Reads the speed with Val, so unreadable text gives 0. The check gets PsV as its last
	''' argument where the other checks pass 10000. On a flgErr of 0 the box turns red; unless
	''' anyMenu is checked, message 242 is shown and the box is rewritten from Rpm as it stands
	''' after the check. Str puts a leading space before a positive number, so 1450 becomes " 1450".
	''' </summary>
	Public Sub modChkRpm(ByRef anyRpm As System.Windows.Forms.TextBox, ByRef anyMenu As System.Windows.Forms.ToolStripMenuItem, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Rpm As Single, ByRef Cor2 As Short, ByRef PsV As Single)
		Dim flgErr As Short
		
		Rpm = Val(anyRpm.Text)
		With gobjRar2
			
			.RcCompLimitChk("Rpm", flgErr, Rpm, Ref, Seri, Cyl, Cor2, PsV)
		End With
		
		If flgErr = 0 Then
			anyRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			If anyMenu.Checked = False Then
				If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 242), MsgBoxStyle.OKOnly, "RECIPW")
				anyRpm.Text = Str(Rpm)
				anyRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
			Else
				Rpm = Val(anyRpm.Text)
			End If
		End If
		
	End Sub
	''' <summary>
	''' Validates the superheat box. A negative value keeps the old Sh; any other value is converted
	''' from ShUnit and shown again rounded. Afterwards the box is green while Sh is 0, ShIn is
	''' cleared once Sh drops below it, mnuSh is checked only while ShIn is non-zero, and mnuSh is
	''' enabled only while Sh is positive.
	''' </summary>
	Public Sub modChkSh(ByRef txtSh As System.Windows.Forms.TextBox, ByRef mnuSh As System.Windows.Forms.ToolStripMenuItem, ByRef ShUnit As String, ByRef Sh As Single, ByRef ShIn As Single)
		
		On Error GoTo Err_Renamed
		' Val returns 0 for unreadable text, so only a readable negative value is rejected here.
		' Unreadable text reaches CSng below, which raises, and Err_Renamed shows the previous
		' superheat again.
		If Val(txtSh.Text) < 0 Then
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 244), MsgBoxStyle.OKOnly, "RECIPW")
			txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(ShUnit, Sh), "Off", ShUnit)
		Else
			Sh = CalcUnitCh_dTemp(ShUnit, CSng(txtSh.Text))
			txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(ShUnit, Sh), "Off", ShUnit)
		End If
		
		' &HFF00 is green in OLE colour order and marks a zero superheat.
		If Sh = 0 Then
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		Else
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		End If
		
		' Example: ShIn 5 with a new Sh of 3 sets ShIn to 0, which unchecks mnuSh below. Sh 8
		' keeps ShIn at 5, and the menu stays checked.
		If Sh < ShIn Then ShIn = 0
		If ShIn <> 0 Then
			mnuSh.Checked = True
		Else
			mnuSh.Checked = False
		End If
		
		If Sh > 0 Then
			mnuSh.Enabled = True
		Else
			mnuSh.Enabled = False
		End If
		Exit Sub
Err_Renamed: 
		txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(ShUnit, Sh), "Off", ShUnit)
	End Sub
	'(1998/02/26)
	Public Sub modChkShSc(ByRef anyTxt As System.Windows.Forms.TextBox, ByRef UNIT As String, ByRef Value As Single, ByRef StdVal As Single)
		
		On Error GoTo Err_Renamed
		' Val turns unreadable text into 0, so the value is stored in internal units and shown
		' again rounded. The box turns green when the stored value equals StdVal exactly. Any
		' error jumps to Err_Renamed, where End terminates the whole program.
		Value = CalcUnitCh_dTemp(UNIT, Val(anyTxt.Text))
		anyTxt.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(UNIT, Value), "Off", UNIT)
		
		If Value = StdVal Then
			anyTxt.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		Else
			anyTxt.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		End If
		Exit Sub
Err_Renamed: 
		End
	End Sub
	''' <summary>
	''' Clears all three unit menu checks, then checks the one matching Index and sets UnitSystem to
	''' SI, GI or FI. An Index outside 0 to 2 leaves all three unchecked and UnitSystem unchanged.
	''' </summary>
	Public Sub modChngMnUniMark(ByRef mnuUnit0 As System.Windows.Forms.ToolStripMenuItem, ByRef mnuUnit1 As System.Windows.Forms.ToolStripMenuItem, ByRef mnuUnit2 As System.Windows.Forms.ToolStripMenuItem, ByRef Index As Short, ByRef UnitSystem As String)
		
		'Unit ÉÅÉjÉÖÅ[
		mnuUnit0.Checked = False
		mnuUnit1.Checked = False
		mnuUnit2.Checked = False
		Select Case Index
			Case 0
				mnuUnit0.Checked = True
				UnitSystem = "SI"
			Case 1
				mnuUnit1.Checked = True
				UnitSystem = "GI"
			Case 2
				mnuUnit2.Checked = True
				UnitSystem = "FI"
		End Select
	End Sub
	''' <summary>
	''' Handles an edit of the condensing pressure box. A converted value at or below Pe is rejected
	''' with message 248 and the old Pc is shown again; otherwise it becomes Pc. Tc is then
	''' recomputed from Pc. Once a series and a cylinder count are chosen (Seri not "Select" and Cyl
	''' not 0), modChkPd applies the discharge limit.
	''' </summary>
	Public Sub modChngPc(ByRef txtPc As System.Windows.Forms.TextBox, ByRef txtTc As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PcUnit As String, ByRef TcUnit As String, ByRef Pc As Single, ByRef Pe As Single, ByRef Tc As Single, ByRef DrPd As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim PressSI As Single
		'txtPcÇ™ïœÇ¶ÇÁÇÍÇΩÇ∆Ç´
		On Error GoTo Err_Renamed
		txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		' CSng raises on text that is not a number, which jumps to Err_Renamed.
		PressSI = CalcUnitCh_Pres(PcUnit, CSng(txtPc.Text))
		If PressSI <= Pe Then
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 248), MsgBoxStyle.OKOnly, "RECIPW")
			txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, Pc), "Off", PcUnit)
		Else
			Pc = PressSI
			txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, Pc), "Off", PcUnit)
		End If
		Tc = gobjRefrigerant.Ztemp(Ref, Pc)
		txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TcUnit, Tc), "Off", TcUnit)
		If Not Seri = "Select" And Not Cyl = 0 Then
			modChkPd(txtPc, txtTc, mnuProtect, PcUnit, TcUnit, Pc, Tc, DrPd, Ref, Seri, Cyl, Cor2)
		End If
		Exit Sub
Err_Renamed: 
		' On any error Tc is set to 81 and modChkTc may replace it. Resume Next then continues at
		' the statement after the one that failed, so the remaining steps still run with the
		' values held at that point.
		Tc = 81
		modChkTc(txtPc, txtTc, mnuProtect, PcUnit, TcUnit, Pc, Tc, DrPd, Ref, Seri, Cyl, Cor2)
		Resume Next
	End Sub
	
	'(1998/02/23)
	Public Sub modChngPe(ByRef txtPe As System.Windows.Forms.TextBox, ByRef txtTe As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PeUnit As String, ByRef TeUnit As String, ByRef Pe As Single, ByRef Pc As Single, ByRef Te As Single, ByRef DrPs As Single, ByRef Sh As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		
		' Handles an edit of the evaporating pressure box. A value at or above Pc, or at or below
		' zero, is rejected with message 250. Te follows from Pe. With a model chosen, modChkPs
		' checks the suction pressure and modChkTsmin checks Ts = Te + Sh. Example: with Pc 20,
		' input 4 sets Pe to 4, while input 25 keeps the old Pe.
		Dim PressSI As Single
		Dim Ts As Single
		
		On Error GoTo Err_Renamed
		txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		PressSI = CalcUnitCh_Pres(PeUnit, CSng(txtPe.Text))
		If PressSI >= Pc Or PressSI <= 0 Then
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 250), MsgBoxStyle.OKOnly, "RECIPW")
			txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
		Else
			Pe = PressSI
			txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
		End If
		Te = gobjRefrigerant.Ztemp(Ref, Pe)
		txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
		
		If Not Seri = "Select" And Not Cyl = 0 Then
			modChkPs(txtPe, txtTe, mnuProtect, PeUnit, TeUnit, Pe, Te, DrPs, Ref, Seri, Cyl, Cor2)
		End If
		
		' Ts is built from Te as modChkPs left it, because Te is passed to that check ByRef.
		Ts = Te + Sh
		If Not Seri = "Select" And Not Cyl = 0 Then
			modChkTsmin(txtPe, txtTe, mnuProtect, PeUnit, TeUnit, Pe, Ts, Sh, DrPs, Ref, Seri, Cyl, Cor2)
		End If
		
		Exit Sub
' Any error here, including text that is not a number, shows the previous pressure again.
Err_Renamed: 
		txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
	End Sub
	''' <summary>
	''' Handles an edit of the condensing temperature box. A value at or below Te is rejected with
	''' message 247; otherwise it becomes Tc, and Pc is recomputed through Zpres. modChkPd runs only
	''' with a model chosen, but modChkTc runs in every case, and also on any error, including text
	''' that is not a number.
	''' </summary>
	Public Sub modChngTc(ByRef txtPc As System.Windows.Forms.TextBox, ByRef txtTc As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PcUnit As String, ByRef TcUnit As String, ByRef Pc As Single, ByRef Te As Single, ByRef Tc As Single, ByRef DrPd As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim Temp As Single
		
		On Error GoTo Err_Renamed
		txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		Temp = CalcUnitCh_Temp(TcUnit, CSng(txtTc.Text))
		If Temp <= Te Then
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 247), MsgBoxStyle.OKOnly, "RECIPW")
			txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TcUnit, Tc), "Off", TcUnit)
		Else
			Tc = Temp
			txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TcUnit, Tc), "Off", TcUnit)
		End If
		Pc = gobjRefrigerant.Zpres(Ref, Tc)
		txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PcUnit, Pc), "Off", PcUnit)
		If Not Seri = "Select" And Not Cyl = 0 Then
			modChkPd(txtPc, txtTc, mnuProtect, PcUnit, TcUnit, Pc, Tc, DrPd, Ref, Seri, Cyl, Cor2)
		End If
		
		modChkTc(txtPc, txtTc, mnuProtect, PcUnit, TcUnit, Pc, Tc, DrPd, Ref, Seri, Cyl, Cor2)
		Exit Sub
Err_Renamed: 
		modChkTc(txtPc, txtTc, mnuProtect, PcUnit, TcUnit, Pc, Tc, DrPd, Ref, Seri, Cyl, Cor2)
	End Sub
	''' <summary>
	''' Handles an edit of the evaporating temperature box. A value at or above Tc is rejected with
	''' message 249 and the old Te is shown again. Pe follows from Te through Zpres. With a model
	''' chosen, the suction pressure, evaporating temperature and suction temperature checks run in
	''' that order, each one seeing Pe and Te as the one before it left them. An error shows the
	''' previous Te again.
	''' </summary>
	Public Sub modChngTe(ByRef txtPe As System.Windows.Forms.TextBox, ByRef txtTe As System.Windows.Forms.TextBox, ByRef mnuProtect As System.Windows.Forms.ToolStripMenuItem, ByRef PeUnit As String, ByRef TeUnit As String, ByRef Pe As Single, ByRef Tc As Single, ByRef Te As Single, ByRef DrPs As Single, ByRef Sh As Single, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short)
		Dim Ps As Single
		Dim Ts As Single
		Dim Temp As Single
		
		On Error GoTo Err_Renamed
		txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		Temp = CalcUnitCh_Temp(TeUnit, CSng(txtTe.Text))
		If Temp >= Tc Then
			If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 249), MsgBoxStyle.OKOnly, "RECIPW")
			txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
		Else
			Te = Temp
			txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
		End If
		Pe = gobjRefrigerant.Zpres(Ref, Te)
		Ps = Pe + DrPs
		txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(PeUnit, Pe), "Off", PeUnit)
		
		If Not Seri = "Select" And Not Cyl = 0 Then
			modChkPs(txtPe, txtTe, mnuProtect, PeUnit, TeUnit, Pe, Te, DrPs, Ref, Seri, Cyl, Cor2)
		End If
		If Not Seri = "Select" And (Not Cyl = 0) Then
			modChkTe(txtPe, txtTe, mnuProtect, PeUnit, TeUnit, Pe, Te, DrPs, Ref, Seri, Cyl, Cor2)
		End If
		' Example: Te -5 after the checks and Sh 10 give Ts 5 for the TsMin check.
		Ts = Te + Sh
		If Not Seri = "Select" And (Not Cyl = 0) Then
			modChkTsmin(txtPe, txtTe, mnuProtect, PeUnit, TeUnit, Pe, Ts, Sh, DrPs, Ref, Seri, Cyl, Cor2)
		End If
		
		Exit Sub
Err_Renamed: 
		txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(TeUnit, Te), "Off", TeUnit)
	End Sub
	
	''' <summary>
	''' Shows message 246 and cancels the keystroke for the caller by setting KeyAscii to 0.
	''' </summary>
	Public Sub modClickErr(ByRef KeyAscii As Short)
		
		If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 246), MsgBoxStyle.OKOnly, "RECIPW")
		KeyAscii = 0
		
	End Sub
	
	''' <summary>
	''' Maps a client-area point into form coordinates and tests it against zones around anyTxt. A
	''' hit needs XX inside the control's width, and YY either within 0.7 control heights above its
	''' top or between 0.7 and 1.7 heights below its top. On a hit the control's right edge and top,
	''' offset by the form position, go to gintInpCalRight and gintInpCalTop, and flgPoint becomes
	''' True, which is -1 as a Short.
	''' </summary>
	Public Sub modClickPointCheck(ByRef anyForm As System.Windows.Forms.Form, ByRef anyTxt As System.Windows.Forms.Control, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Dim XX, YY As Short
		
		flgPoint = 0
		' Scales by the ratio of the outer size to the client size, with the height first reduced
		' by 660. Example: form width 1000, client width 800 and X 400 give XX 500.
		XX = anyForm.Width * X / anyForm.ClientRectangle.Width
		YY = (anyForm.Height - 660) * Y / anyForm.ClientRectangle.Height
		
		If anyTxt.Left < XX And XX < anyTxt.Left + anyTxt.Width Then
			If anyTxt.Top > YY And YY > anyTxt.Top - anyTxt.Height * 0.7 Or anyTxt.Top + anyTxt.Height * 0.7 < YY And YY < anyTxt.Top + anyTxt.Height * 1.7 Then
				gintInpCalRight = anyForm.Left + anyTxt.Left + anyTxt.Width
				gintInpCalTop = anyForm.Top + anyTxt.Top
				flgPoint = True
			End If
		End If
	End Sub
	''' <summary>
	''' Passes the coefficients to frmOptionFactor through gsngEvCoeff and gsngKwCoeff, shows it
	''' modally, then reads them back into the arguments. mnuCoeff is checked when either
	''' coefficient is not exactly 1.
	''' </summary>
	Public Sub modCoeffSetting(ByRef mnuCoeff As System.Windows.Forms.ToolStripMenuItem, ByRef EvCoeff As Single, ByRef KwCoeff As Single)
		
		gsngEvCoeff = EvCoeff
		gsngKwCoeff = KwCoeff
		Dim OptionFactor As New frmOptionFactor
		OptionFactor.ShowDialog()
		
		If Not gsngEvCoeff = 1 Or Not gsngKwCoeff = 1 Then
			mnuCoeff.Checked = True
		Else
			mnuCoeff.Checked = False
		End If
		EvCoeff = gsngEvCoeff
		KwCoeff = gsngKwCoeff
	End Sub
	Public Sub modCtrlFontNameSizeChange(ByRef argControl As System.Windows.Forms.Control)
		
		On Error GoTo Err_Renamed
		argControl.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, argControl.Font.Style)
		Exit Sub
Err_Renamed: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Passes the pressure drops and the two pressure unit texts to frmDropPress through globals
	''' and reads them back after the modal dialog. mnuDrPress is checked while either drop is
	''' non-zero. Each pressure box turns blue (&amp;HFF0000 in OLE order) while its own drop is
	''' non-zero. If the dialog changed a unit, the combo takes the new unit and the stored Pc or
	''' Pe, which stays in internal units, is shown again in it.
	''' </summary>
	Public Sub modDrPresSetting(ByRef mnuDrPress As System.Windows.Forms.ToolStripMenuItem, ByRef txtPc As System.Windows.Forms.TextBox, ByRef txtPe As System.Windows.Forms.TextBox, ByRef cboPc As System.Windows.Forms.ComboBox, ByRef cboPe As System.Windows.Forms.ComboBox, ByRef Pe As Single, ByRef Pc As Single, ByRef DrPs As Single, ByRef DrPd As Single)
		
		gsngDrPd = DrPd
		gsngDrPs = DrPs
		
		gstrPdUnit = cboPc.Text
		gstrPsUnit = cboPe.Text
		
		Dim DropPress As New frmDropPress
		DropPress.ShowDialog()
		
		If Not gsngDrPd = 0 Or Not gsngDrPs = 0 Then
			mnuDrPress.Checked = True
		Else
			mnuDrPress.Checked = False
		End If
		
		If Not gsngDrPd = 0 Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		Else
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		End If
		
		If Not gsngDrPs = 0 Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		Else
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		End If
		
		DrPd = gsngDrPd
		DrPs = gsngDrPs
		
		If cboPc.Text <> gstrPdUnit Then
			cboPc.Text = gstrPdUnit
			txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPdUnit, Pc), "Off", gstrPdUnit)
		End If
		If cboPe.Text <> gstrPsUnit Then
			cboPe.Text = gstrPsUnit
			txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPsUnit, Pe), "Off", gstrPsUnit)
		End If
	End Sub
	
	''' <summary>
	''' Sets a two-letter label from characters 11 to 14 of Edition; an unlisted code leaves the
	''' label as it is. Example: "Pusa" in those positions shows "UP".
	''' </summary>
	Public Sub modEditionCapSettting(ByRef anyLabel As System.Windows.Forms.Label, ByRef Edition As String)
		
		Dim strTMPEd As String
		strTMPEd = Mid(Edition, 11, 4)
		
		Select Case strTMPEd
			Case "Plab"
				anyLabel.Text = "NP"
			Case "Pusa"
				anyLabel.Text = "UP"
			Case "Peur"
				anyLabel.Text = "EP"
			Case "Paus"
				anyLabel.Text = "AP"
			Case "Pjpn"
				anyLabel.Text = "JP"
		End Select
		
	End Sub
	
	''' <summary>
	''' Replaces characters 11 to 14 of Edition with the code for SelectNo, sets the same label text
	''' that modEditionCapSettting would derive, checks only the matching menu, and cuts Edition to
	''' 30 characters. Example: SelectNo 2 keeps the first ten characters, inserts "Peur", and
	''' appends everything from character 15 on. A SelectNo outside 0 to 4 clears all five checks
	''' and changes nothing else.
	''' </summary>
	Public Sub modEditionPerformChng(ByRef anyMnu0 As System.Windows.Forms.ToolStripMenuItem, ByRef anyMnu1 As System.Windows.Forms.ToolStripMenuItem, ByRef anyMnu2 As System.Windows.Forms.ToolStripMenuItem, ByRef anyMnu3 As System.Windows.Forms.ToolStripMenuItem, ByRef anyMnu4 As System.Windows.Forms.ToolStripMenuItem, ByRef anyLabel As System.Windows.Forms.Label, ByRef SelectNo As Short, ByRef Edition As String)
		
		Dim strTMPEd As String
		Dim strTMPRight As String
		
		anyMnu0.Checked = False
		anyMnu1.Checked = False
		anyMnu2.Checked = False
		anyMnu3.Checked = False
		anyMnu4.Checked = False
		
		strTMPEd = Mid(Edition, 1, 10)
		strTMPRight = Mid(Edition, 15)
		Select Case SelectNo
			Case 0
                anyLabel.Text = "NP"
				Edition = strTMPEd & "Plab" & strTMPRight
                Edition = Left(Edition, 30)
                anyMnu0.Checked = True
			Case 1
                anyLabel.Text = "UP"
				Edition = strTMPEd & "Pusa" & strTMPRight
                Edition = Left(Edition, 30)
                anyMnu1.Checked = True
			Case 2
                anyLabel.Text = "EP"
				Edition = strTMPEd & "Peur" & strTMPRight
                Edition = Left(Edition, 30)
                anyMnu2.Checked = True
			Case 3
                anyLabel.Text = "AP"
				Edition = strTMPEd & "Paus" & strTMPRight
                Edition = Left(Edition, 30)
                anyMnu3.Checked = True
			Case 4
                anyLabel.Text = "JP"
				Edition = strTMPEd & "Pjpn" & strTMPRight
                Edition = Left(Edition, 30)
                anyMnu4.Checked = True
		End Select
	End Sub
	
	''' <summary>
	''' Toggles the word code in characters 6 to 9 of Edition. When anyMenu is unchecked it writes
	''' "Wusa", sets gblnEdition and checks the menu. When it is checked, it writes "Wjpn" or "Wrus"
	''' for a first-four-character prefix of "Ejpn" or "Erus" and unchecks the menu. With any other
	''' prefix strTmp stays empty, so Edition and the check mark keep their values while gblnEdition
	''' is still cleared.
	''' </summary>
	Public Sub modEditionWordChng(ByRef anyMenu As System.Windows.Forms.ToolStripMenuItem, ByRef Edition As String)
		Dim strTmp As String
		'UPExÇæÇØÇ©ÇÁÇÁ( NPJPN  patch0411)
        strTmp = String.Empty
		
		If anyMenu.Checked = False Then ' â¬Ç‚Ç∑Ç¢ê‡ñæÇ≈ï\é¶Ç¢Ç»ÇÎÇ´è¿íÜ
			
			' The new text keeps characters 1 to 5, inserts the four-letter code, and resumes at
			' character 10, so exactly characters 6 to 9 are replaced.
			strTmp = Mid(Edition, 1, 5) & "Wusa" & Mid(Edition, 10)
			gblnEdition = True
			anyMenu.Checked = True
			
		Else 
			If Mid(Edition, 1, 4) = "Ejpn" Then 'é©ï™Ç∆ê‡ñæè¿
				
				strTmp = Mid(Edition, 1, 5) & "Wjpn" & Mid(Edition, 10)
				anyMenu.Checked = False
			ElseIf Mid(Edition, 1, 4) = "Erus" Then
				
				strTmp = Mid(Edition, 1, 5) & "Wrus" & Mid(Edition, 10)
				anyMenu.Checked = False
			End If
			gblnEdition = False
		End If
		
		If strTmp <> "" Then Edition = strTmp
		
	End Sub
	''' <summary>
	''' Sets anyMenu's check only from whether characters 6 to 9 of Edition read "Wusa"; Edition
	''' itself is left unchanged.
	''' </summary>
	Public Sub modEditionWordLoad(ByRef anyMenu As System.Windows.Forms.ToolStripMenuItem, ByRef Edition As String)
		Dim strTmp As String
        strTmp = String.Empty

        If Mid(Edition, 6, 4) = "Wusa" Then
            anyMenu.Checked = True
        Else
            anyMenu.Checked = False
        End If
	End Sub
	''' <summary>
	''' Loads the environment and reads record 1 of RecipW.dat into Manual. It then replaces Resin
	''' with the index derived from characters 11 to 14 of gstrEdition, and Recom with whether
	''' characters 16 to 19 read "Umyk". The record is written back and read again, and the reread
	''' Resin rewrites characters 11 to 14 of gstrEdition. An unlisted edition code leaves Resin as
	''' it was in the file, and a Resin outside 0 to 4 leaves gstrEdition unchanged.
	''' </summary>
	Public Sub modEnvironmentWordPerformance()
		
		'ÉÅÉCÉìÉÅÉjÉÖÅ[ÇÃè˝ä¬ê›íË
		'ê›íËÇê¨å˜ÇµÇΩèÍçáÅAè‡éüNoê›íË
		
		Dim i As Short
		Dim TmpResin As Short
		
		Dim strTMP As String
		
		LoadFileEnvironment()
		i = FreeFile
		' Random access with a 400-byte record length; record 1 is located by that length, so
		' every open of RecipW.dat in this module uses the same value.
		FileOpen(i, "RecipW.dat", OpenMode.Random, , , 400)
		
		FileGet(i, Manual, 1)
		FileClose(i)
		
		
		
		TmpResin = Manual.Resin
		
		gflgEditionIndi = Manual.Recom
		gflgCalc = Manual.Resep
		
		strTMP = Mid(gstrEdition, 11, 4)
		Select Case strTMP
			Case "Plab"
				TmpResin = 0
			Case "Pjpn"
				TmpResin = 4
			Case "Pusa"
				TmpResin = 1
			Case "Peur"
				TmpResin = 2
			Case "Paus"
				TmpResin = 3
		End Select
		If Mid(gstrEdition, 11, 4) = "Pjpn" Then
			TmpResin = 0
		End If
		If Mid(gstrEdition, 16, 4) = "Umyk" Then
			gflgEditionIndi = True
		Else
			gflgEditionIndi = False
		End If
		
		
        Manual.Resin = TmpResin
		Manual.Recom = gflgEditionIndi
		Manual.Resep = gflgCalc
		
		
		i = FreeFile()
		FileOpen(i, "RecipW.dat", OpenMode.Random, , , 400)
		
		
		FilePut(i, Manual, 1)
		FileClose()
		
		i = FreeFile
		FileOpen(i, "RecipW.dat", OpenMode.Random, , , 400)
		FileGet(i, Manual, 1)
		FileClose(i)
		
		
		TmpResin = Manual.Resin
		gflgEditionIndi = Manual.Recom
		gflgCalc = Manual.Resep
		
		' Final mapping from the stored index: 0 Plab, 1 Pusa, 2 Peur, 3 Paus, 4 Pjpn, written
		' into characters 11 to 14 with the rest of gstrEdition kept.
		Select Case TmpResin
			Case 0
				gstrEdition = Left(gstrEdition, 10) & "Plab" & Mid(gstrEdition, 15)
			Case 4
				gstrEdition = Left(gstrEdition, 10) & "Pjpn" & Mid(gstrEdition, 15)
			Case 1
				gstrEdition = Left(gstrEdition, 10) & "Pusa" & Mid(gstrEdition, 15)
			Case 2
				gstrEdition = Left(gstrEdition, 10) & "Peur" & Mid(gstrEdition, 15)
			Case 3
				gstrEdition = Left(gstrEdition, 10) & "Paus" & Mid(gstrEdition, 15)
		End Select
	End Sub
	
	''' <summary>
	''' Picks the main and sub word files from characters 6 to 9 of gstrEdition. modWordReading
	''' reads every message from gstrMainWordFile, so this has to run before messages are shown.
	''' "Wrus" leaves anyMenu as it is, and an unknown code leaves both file names unchanged.
	''' </summary>
	Public Sub modFileNameSetting(ByRef anyMenu As System.Windows.Forms.ToolStripMenuItem)
		
		Dim strTMP As String
		'íÜì˙
		strTMP = Mid(gstrEdition, 6, 4)
		Select Case strTMP
			Case "Wjpn"
				gstrMainWordFile = "MaiWordJ.txt"
				gstrSubWordFile = "SubWordJ.txt"
				anyMenu.Checked = False
			Case "Wusa"
				gstrMainWordFile = "MaiWordE.txt"
				gstrSubWordFile = "SubWordE.txt"
				anyMenu.Checked = True
			Case "Wrus"
				gstrMainWordFile = "MaiWordRus.txt"
				gstrSubWordFile = "SubWordRus.txt"
		End Select
	End Sub
	
	''' <summary>
	''' Delegates to LoadFileFont; if that raises, End terminates the whole program.
	''' </summary>
	Public Sub modFontFileRead(ByRef strFontName As String, ByRef strFontSize As String, ByRef strFontBold As String, ByRef strFontItalic As String, ByRef strFontStrikethru As String, ByRef strFontUnderline As String, ByRef strFontForeColor As String)
		
		
		'ÉtÉHÉìÉgÅCÉRÅ[ÉãÉtÉ@ÉCÉãì«Ç›çûÇ›(corr in 98.2/26)
		' ********************************************
		' ***        Change Font of Control        ***
		' ********************************************
		
		'ã¡ÇÕîÒû⁄ç≤
		
		On Error GoTo Err_Renamed
		
        LoadFileFont()
		
		Exit Sub
Err_Renamed: 
		End
	End Sub
	
	Public Sub modFrmFontNameSizeChange(ByRef anyFrm As System.Windows.Forms.Form)
		
		On Error GoTo Err_Renamed
Exit_Renamed: 
		Exit Sub
Err_Renamed: 
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		If gblnFlgRetrieve Then MsgBox("フォント名が不適当です。[modFrmFontStyle]", MsgBoxStyle.OKOnly, "RECIPW")
        Resume Exit_Renamed
    End Sub
	
	''' <summary>
	''' Reads record 1 of RecipW.dat and returns Resin as PerformanceNum. It copies Recom and Resep
	''' into gflgEditionIndi and gflgCalc, and shows anyLabel only while gflgEditionIndi is set.
	''' </summary>
	Public Sub modInitFileReading(ByRef anyLabel As System.Windows.Forms.Label, ByRef PerformanceNum As Short)
		
		Dim i As Short
		
		i = FreeFile()
		FileOpen(i, "RecipW.dat", OpenMode.Random, , , 400)
		
		
		FileGet(i, Manual, 1)
		FileClose(i)
		
		
		PerformanceNum = Manual.Resin
		
		gflgEditionIndi = Manual.Recom
		gflgCalc = Manual.Resep
		
		anyLabel.Visible = gflgEditionIndi
		
		
	End Sub
	
	''' <summary>
	''' Hands the box text to frmInpCalc through gstrInpCalNum and shows it modally. Afterwards it
	''' writes back whatever gstrInpCalNum holds, then clears the global for the next use.
	''' </summary>
	Public Sub modInpCalclator(ByRef anyTxt As System.Windows.Forms.TextBox)
		
		gstrInpCalNum = anyTxt.Text
		frmInpCalc.ShowDialog()
		anyTxt.Text = gstrInpCalNum
		gstrInpCalNum = ""
	End Sub
	
	'ÇPçsÇÃï∂éöóÒÇïîï™ï™äÑÇ∑ÇÈ
	Public Sub modLeftStringSp(ByRef tmpstring As String, ByRef LeftString As String)
		
		Dim Sp As Short
		
		' Splits off the text before the first space. LeftString gets that text and tmpstring
		' keeps everything after the space. Example: "4 ABC x 1450 " gives LeftString "4" and
		' tmpstring "ABC x 1450 ". Without a space both arguments are left unchanged, so
		' LeftString keeps what the caller last had in it.
		Sp = InStr(1, tmpstring, " ")
		If Sp = 0 Then Exit Sub
		LeftString = Left(tmpstring, Sp - 1)
		tmpstring = Right(tmpstring, Len(tmpstring) - Sp)
	End Sub
	
	''' <summary>
	''' Formats No as a three-digit key followed by a colon, for word-file lookup. Str puts a sign
	''' space before a non-negative number, which Mid skips by starting at position 2. Examples: 7
	''' gives "007:", 42 gives "042:", 240 gives "240:". A negative number, or 1000 and above, uses
	''' Str as it stands, e.g. -5 gives "-5:".
	''' </summary>
	Public Function modNumberProcess(ByRef No As Short) As Object
		Dim tmpstr As String
		If No >= 0 And No < 10 Then
			tmpstr = ("00" & Mid(Str(No), 2, 1))
		ElseIf No >= 10 And No < 100 Then 
			tmpstr = ("0" & Mid(Str(No), 2, 2))
		ElseIf No >= 100 And No < 1000 Then 
			tmpstr = ("" & Mid(Str(No), 2, 3))
		Else
			tmpstr = Str(No)
		End If
		modNumberProcess = tmpstr & ":"
	End Function
	
	''' <summary>
	''' Returns message 83 when only DXOC is True, 84 when only WOC is True, and 85 when both are
	''' False. Both True, or any value other than True (-1) or False (0), gives an empty string.
	''' </summary>
	Public Function modOcTyp(ByRef DXOC As Short, ByRef WOC As Short) As String
		
		Dim strOCTyp As String
		
		strOCTyp = ""
		
		If DXOC = True And WOC = False Then
			strOCTyp = modWordReading(gstrMainWordFile, 83)
		End If
		
		If DXOC = False And WOC = True Then
			strOCTyp = modWordReading(gstrMainWordFile, 84)
		End If
		
		If DXOC = False And WOC = False Then
			strOCTyp = modWordReading(gstrMainWordFile, 85)
		End If
		
		modOcTyp = strOCTyp
		
	End Function
	
    '(1998/02/26)
	Public Sub modOptionSetting(ByRef mnuOptionB As System.Windows.Forms.ToolStripMenuItem, ByRef mnuOptionC As System.Windows.Forms.ToolStripMenuItem)
		
		
		'mnuOptionBÉTÅ[É{Å[ÉhÇ∆mnuoptiocÉeÉ}ÉtÉâ
		If mnuOptionB.Visible = False Then
			' gflgPword is set to 10 while mnuOptionB is hidden and to 11 once it is visible,
			' before frmPWord is shown. A True value afterwards reveals mnuOptionB or mnuOptionC
			' respectively, and the flag is set back to False in every case.
			gflgPword = 10
			frmPWord.ShowDialog()
			If gflgPword = True Then mnuOptionB.Visible = True
		ElseIf mnuOptionB.Visible = True Then 
			gflgPword = 11
			frmPWord.ShowDialog()
			If gflgPword = True Then mnuOptionC.Visible = True
		End If
		gflgPword = False
	End Sub
	
	''' <summary>
	''' Centres the form on the primary screen's full bounds. Example: screen width 1920 and form
	''' width 800 give Left 560.
	''' </summary>
	Public Sub modPictCenter(ByRef anyFrm As System.Windows.Forms.Form)
		
		'form painting position in screen(center)
		
		' Ç±Ç±ÇÃmodPictScaleÅCmodPictCenterÇÕÇªÇŒÇÃïîïiÇÃÉeÉLÉXÉgÉtÉ@ÉCÉãÇ©ÇÁì«Ç›çûÇ‹Ç»ÇØÇÍÇŒÇ»ÇÁÇ»Ç¢ãCÇ™Ç∑ÇÈ

		anyFrm.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - anyFrm.Width) / 2
		anyFrm.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - anyFrm.Height) / 2
	End Sub
	
	Public Sub modRepeatSetting(ByRef cboTc As System.Windows.Forms.ComboBox, ByRef cboTe As System.Windows.Forms.ComboBox, ByRef Tc As Single, ByRef Te As Single, ByRef Rpm As Single, ByRef HorL As Short, ByRef flgUnload As Short, ByRef RpmS As Single, ByRef Rpmd As Single, ByRef RpmN As Short, ByRef TcS As Single, ByRef TcD As Single, ByRef TcN As Short, ByRef TeS As Single, ByRef TeD As Single, ByRef TeN As Short)
		
		'No Repeat
		If gsngTcS = 0 And gsngTcD = 0 And gintTcN = 0 Then
			gsngRpmS = Rpm
			gsngTcS = Tc
			gsngTeS = Te
			gintRpmN = 0
			gintTcN = 0
			gintTeN = 0
			gsngRpmD = 0
			gsngTcD = 0
			gsngTeD = 0
			
		End If
		
		gsngTcD = 0
		gsngTeD = 0
		
		gintHorL = HorL
		gflgUnload = 0
		gstrTcUnit = Trim(cboTc.Text)
		gstrTeUnit = Trim(cboTe.Text)
		
		Dim Repeat As New frmRepeat
		
		Repeat.ShowDialog()
		
		If gflgCancel = 0 Then Exit Sub
		
		If Not Trim(cboTc.Text) = gstrTcUnit Then cboTc.Text = gstrTcUnit
		If Not Trim(cboTe.Text) = gstrTeUnit Then cboTe.Text = gstrTeUnit
		
		HorL = gintHorL
		
		flgUnload = gflgUnload
		RpmS = gsngRpmS
		Rpmd = gsngRpmD
		RpmN = gintRpmN
		TcS = gsngTcS
		TcD = gsngTcD
		TcN = gintTcN
		TeS = gsngTeS
		TeD = gsngTeD
		TeN = gintTeN
		
	End Sub
	
	Public Sub modSelModelString(ByRef tmpStr As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Rpm As Single)
		
		Dim TmpLStr As String
		
		TmpLStr = ""
		
		modLeftStringSp(tmpStr, TmpLStr) 'Cyl
		Cyl = Val(TmpLStr)
		modLeftStringSp(tmpStr, TmpLStr) 'Seri
		Seri = TmpLStr
		modLeftStringSp(tmpStr, TmpLStr) 'sen
		modLeftStringSp(tmpStr, TmpLStr) 'Rpm
		Rpm = Val(TmpLStr)
	End Sub
	
	Public Sub modShInSetting(ByRef mnuSh As System.Windows.Forms.ToolStripMenuItem, ByRef txtSh As System.Windows.Forms.TextBox, ByRef cboSh As System.Windows.Forms.ComboBox, ByRef Sh As Single, ByRef ShIn As Single)
		
        gsngSh = Sh
		gsngShIn = ShIn
		gstrShUnit = cboSh.Text
		
		frmShSetting.ShowDialog()
		
		If Not gsngShIn = 0 Then
			mnuSh.Checked = True
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		Else
			mnuSh.Checked = False
			If gsngSh = 0 Then
				txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
				mnuSh.Enabled = False
			End If
		End If
		
		Sh = gsngSh
		ShIn = gsngShIn
		cboSh.Text = gstrShUnit
		txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrShUnit, Sh), "Off", gstrShUnit)
		
	End Sub
	
	Public Sub modSideLoadSetting(ByRef mnuSideLoad As System.Windows.Forms.ToolStripMenuItem, ByRef cboRT As System.Windows.Forms.ComboBox, ByRef CSL As Single, ByRef Tm As Single)
		
		gsngCSL = CSL '' sidesetting
		
		Dim frmSLS As New CalroLio.Common.frmSideLoad
		
		' write for side load
		frmSLS.Tm = Tm '' sidesetting
		frmSLS.SL = gsngCSL '' sidesetting
		frmSLS.UnitSL = gstrCapaUnit '' sidesetting
		frmSLS.UnitTm = gstrTempUnit '' sidesetting
		frmSLS.ShowDialog() '' sidesetting
		
		If frmSLS.DialogResult = System.Windows.Forms.DialogResult.OK Then '' sidesetting
			gsngCSL = frmSLS.SL '' sidesetting
			Tm = frmSLS.Tm '' sidesetting
		End If '' sidesetting
		frmSLS.Dispose()
		
		If Not gsngCSL = 0 Then
			mnuSideLoad.Checked = True
		Else
			mnuSideLoad.Checked = False
		End If
		CSL = gsngCSL
		
	End Sub
	
	Public Sub modTitlStrSetting(ByRef EvCoeff As Single, ByRef KwCoeff As Single, ByRef strTotal As String)
		Dim strTMPEd As String
		
		strTotal = "<"
		
		If Not EvCoeff = 1 Then
			strTotal = strTotal & "*"
		Else
			strTotal = strTotal & " "
		End If
		
		strTotal = strTotal & "Title"
		
		strTMPEd = Mid(gstrEdition, 11, 4)
		Select Case strTMPEd
			Case "Plab"
				strTotal = strTotal & "N"
			Case "Pjpn"
				strTotal = strTotal & "J"
			Case "Pusa"
				strTotal = strTotal & "U"
			Case "Peur"
				strTotal = strTotal & "E"
			Case "Paus"
				strTotal = strTotal & "A"
		End Select
		If Not KwCoeff = 1 Then
			strTotal = strTotal & "*"
		Else
			strTotal = strTotal & " "
		End If
		
		strTotal = strTotal & ">"
		
	End Sub
	
	Public Function modWordReading(ByRef strFileName As String, ByRef intNum As Short) As Object
		
		Dim i As Short
		Dim tmpstr1, tmpstr2, tmpstr3 As String
		
		tmpstr1 = ""
		tmpstr2 = ""
		tmpstr3 = ""
		
		tmpstr1 = modNumberProcess(intNum)
		
		i = FreeFile()
		FileOpen(i, strFileName, OpenMode.Input)
		
		Do While Not EOF(i)
			tmpstr2 = LineInput(i)
			
			If Left(tmpstr2, 4) = Left(tmpstr1, 4) Then Exit Do
		Loop 
		FileClose(i)
		
		modWordReading = Mid(tmpstr2, 6, Len(tmpstr2))
		
	End Function
	
	
	Public Sub OpenTextFile()
		Dim stTmp As Object
		If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 236), MsgBoxStyle.OKOnly, "RECIPW")
		On Error GoTo NotguideErr
		GetAppPath()
		
		stTmp = Shell("notepad.exe rhistjp.txt", AppWinStyle.NormalFocus)
		
		SendKeys.SendWait("%EW")
		Exit Sub
NotguideErr: 
		If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 237), MsgBoxStyle.OKOnly, "RECIPW")
		Resume Next
	End Sub
	
	''' <summary>
	''' Same centring as modPictCenter, plus an offset of two fortieths of the width and two
	''' twentieths of the height, using integer division. Example: an 800 by 600 form moves 40 right
	''' and 60 down from the centre.
	''' </summary>
	Public Sub modPictCenter_frmReSepa(ByRef anyFrm As System.Windows.Forms.Form)
		
		'form painting position in screen(center)
		
		' Ç±Ç±ÇÃmodPictScaleÅCmodPictCenterÇÕÇªÇŒÇÃïîïiÇÃÉeÉLÉXÉgÉtÉ@ÉCÉãÇ©ÇÁì«Ç›çûÇ‹Ç»ÇØÇÍÇŒÇ»ÇÁÇ»Ç¢ãCÇ™Ç∑ÇÈ

        anyFrm.Left = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - anyFrm.Width) / 2) + (anyFrm.Width \ 40 * 2)
        anyFrm.Top = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - anyFrm.Height) / 2) + (anyFrm.Height \ 20 * 2)

    End Sub

    ''' <summary>
    ''' Same centring, with half the offset of modPictCenter_frmReSepa: an 800 by 600 form moves 20
    ''' right and 30 down.
    ''' </summary>
    Public Sub modPictCenter_frmReCom(ByRef anyFrm As System.Windows.Forms.Form)

        'form painting position in screen(center)

        ' Ç±Ç±ÇÃmodPictScaleÅCmodPictCenterÇÕÇªÇŒÇÃïîïiÇÃÉeÉLÉXÉgÉtÉ@ÉCÉãÇ©ÇÁì«Ç›çûÇ‹Ç»ÇØÇÍÇŒÇ»ÇÁÇ»Ç¢ãCÇ™Ç∑ÇÈ

        anyFrm.Left = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - anyFrm.Width) / 2) + (anyFrm.Width \ 40)
        anyFrm.Top = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - anyFrm.Height) / 2) + (anyFrm.Height \ 20)
    End Sub

	''' <summary>
	''' Switches frmResin_1 between two drawings according to gflgSuperCritical. When the flag is
	''' set, the seven critical lines show and the linL1 to linL4, linG2 and linG3 lines hide; the
	''' Tc and Sc inputs hide, and the GCOut input and mnuGCSet show. txtPc and txtGCOut are
	''' editable with a white background unless gflgGCPinchTempInput is set, in which case they are
	''' disabled with the system colour &amp;H8000000F. When the flag is clear, all of these
	''' settings are reversed.
	''' </summary>
	Public Sub PictureCyclecritical(ByRef frmForm As System.Windows.Forms.Form)
		
		With frmResin_1
			If gflgSuperCritical Then
				._cliticalLine_0.Visible = True
				._cliticalLine_1.Visible = True
				._cliticalLine_2.Visible = True
				._cliticalLine_3.Visible = True
				._cliticalLine_4.Visible = True
				._cliticalLine_5.Visible = True
				._cliticalLine_6.Visible = True
				.linL1.Visible = False
				.linL2.Visible = False
				.linL3.Visible = False
				.linL4.Visible = False
				.linG2.Visible = False
				.linG3.Visible = False
			Else
				._cliticalLine_0.Visible = False
				._cliticalLine_1.Visible = False
				._cliticalLine_2.Visible = False
				._cliticalLine_3.Visible = False
				._cliticalLine_4.Visible = False
				._cliticalLine_5.Visible = False
				._cliticalLine_6.Visible = False
				.linL1.Visible = True
				.linL2.Visible = True
				.linL3.Visible = True
				.linL4.Visible = True
				.linG2.Visible = True
				.linG3.Visible = True
			End If
		End With
		
		With frmResin_1
			If gflgSuperCritical Then .txtTc.Visible = False
			If gflgSuperCritical Then .cboTc.Visible = False
			If gflgSuperCritical Then .txtSc.Visible = False
			If gflgSuperCritical Then .cboSc.Visible = False
			If gflgSuperCritical Then
				If Not gflgGCPinchTempInput Then
					.txtPc.Enabled = True
					.txtPc.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
					.txtGCOut.Enabled = True
					.txtGCOut.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
				Else
					.txtPc.Enabled = False
					.txtPc.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
					.txtGCOut.Enabled = False
					.txtGCOut.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
				End If
				.mnuGCSet.Visible = True
				.txtGCOut.Visible = True
				.cboGCout.Visible = True
			Else
				.txtTc.Visible = True
				.cboTc.Visible = True
				.txtSc.Visible = True
				.cboSc.Visible = True
				.txtPc.Visible = True
				.txtPc.Enabled = True
				.txtPc.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
				.cboPc.Visible = True
				.mnuGCSet.Visible = False
				.txtGCOut.Visible = False
				.txtGCOut.Enabled = True
				.txtGCOut.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
				.cboGCout.Visible = False
			End If
		End With
		frmForm = Nothing
		
	End Sub
	
	''' <summary>
	''' Sets which lines and intermediate inputs the cycle diagram shows. The second digit of
	''' gintInitFile chooses the form: 1 frmReCom_1, 2 frmReSepa_1, 3 frmResin_1; other digits do
	''' nothing. For the first two forms, the mnuGasCooler and mnuIntCooler checks, mflgDXOC and
	''' whether gsngCSL is positive pick one of five line layouts. msngShm and msngScm are written
	''' to txtShm and txtScm only when those boxes are shown.
	''' </summary>
	Public Sub PictureCycleCompound(ByRef msngShm As Single, ByRef msngScm As Single, ByRef mflgDXOC As Short)
		Dim strClg As String
		Dim strHgas As String
		Dim strOC As String

        ' Mid returns the digit as a string, which Option Strict Off compares numerically with the
        ' Case values. Example: gintInitFile 1200 gives "2" and selects frmReSepa_1.
        Select Case Mid(CStr(gintInitFile), 2, 1)
            Case 1
                If Mid(CStr(gintInitFile), 2, 1) = 3 Then
                    Select Case mflgDXOC
                        Case True
                            strOC = "Dxoc"
                        Case Else
                            strOC = "Water"
                    End Select

                    Select Case strOC
                        Case "Dxoc"
                            frmReCom_1.linInt.Visible = True
                        Case "Water"
                            frmReCom_1.linInt.Visible = False
                    End Select
                    Exit Sub
                End If

                'Ét ÉâÉWÉIÉ{É^Éìóp
                If frmReCom_1.mnuGasCooler.Checked = True Then
                    strHgas = "Y"
                Else
                    strHgas = "N"
                End If
                'íÜä‘ÉNÅ[ÉâÅ[óp
                If frmReCom_1.mnuIntCooler.Checked = True Then
                    strClg = "Y"
                Else
                    strClg = "N"
                End If

                'íÜä‘ÉNÅ[ÉâÅ[óp
                If strClg = "Y" Then
                    ' With mnuIntCooler checked, both the Shm and the Scm pairs show; without it
                    ' only the Shm pair can show, and only while mnuGasCooler is checked.
                    frmReCom_1.cboShm.Visible = True
                    frmReCom_1.txtShm.Visible = True
                    frmReCom_1.txtShm.Text = msngShm
                    frmReCom_1.cboScm.Visible = True
                    frmReCom_1.txtScm.Visible = True
                    frmReCom_1.txtScm.Text = msngScm
                Else
                    frmReCom_1.cboShm.Visible = False
                    frmReCom_1.txtShm.Visible = False
                    frmReCom_1.cboScm.Visible = False
                    frmReCom_1.txtScm.Visible = False

                    If strHgas = "Y" Then
                        frmReCom_1.cboShm.Visible = True
                        frmReCom_1.txtShm.Visible = True
                        frmReCom_1.txtShm.Text = msngShm
                    Else
                        frmReCom_1.cboShm.Visible = False
                        frmReCom_1.txtShm.Visible = False
                    End If
                End If

                'PmíÜä‘ê›íË
                If strClg = "Y" Or strHgas = "Y" Then
                    ' The Pm and Tm selectors and their labels appear whenever either menu is
                    ' checked.
                    frmReCom_1.lblPmIndi.Visible = True
                    frmReCom_1.cboPm.Visible = True
                    frmReCom_1.lblTmIndi.Visible = True
                    frmReCom_1.cboTm.Visible = True
                Else
                    frmReCom_1.lblPmIndi.Visible = False
                    frmReCom_1.cboPm.Visible = False
                    frmReCom_1.lblTmIndi.Visible = False
                    frmReCom_1.cboTm.Visible = False
                End If

                'Water Cooling
                Select Case mflgDXOC
                    Case True
                        strOC = "Dxoc"
                    Case Else
                        strOC = "Water"
                End Select

                ' A positive gsngCSL without the gas cooler renames the cooling type to
                ' WaterWithSL or DxocWithSL. Neither name matches "Water" below, so water cooling
                ' with gsngCSL 2 and both menus unchecked draws the linPrsHint and linInt layout
                ' instead of the plain linPrs one.
                If gsngCSL > 0 And strHgas = "N" Then ' ( ÉXÉvÉäãzàÛñŸÇµ )
                    Select Case strOC
                        Case "Water"
                            strOC = "WaterWithSL"
                        Case "Dxoc"
                            strOC = "DxocWithSL"
                    End Select
                End If

                ' Layouts: gas cooler with mnuIntCooler shows linPrsHgas, linConB, linExpB and
                ' linEvaB; gas cooler alone shows linPrsHgas with linExpC; mnuIntCooler alone
                ' shows linPrsHint with linCongas and the B lines. With neither, water cooling
                ' without a side load shows plain linPrs, and every other case shows linPrsHint.
                ' linPrsL, linInt and linPm show in every layout except the plain water one.
                Select Case strHgas
                    Case "Y"
                        'Á¶ ÉoÉ` ÉzÉbÉgÉQÅ[ÉXà¯ÅXí áÅ^ ëŒâûà»äO
                        Select Case strClg
                            Case "Y"
                                frmReCom_1.linPrs.Visible = False
                                frmReCom_1.linPrsHgas.Visible = True
                                frmReCom_1.linPrsHint.Visible = False
                                frmReCom_1.linPrsL.Visible = True

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReCom_1.linConB.Visible = True
                                frmReCom_1.linCongas.Visible = False
                                frmReCom_1.linExpB.Visible = True
                                frmReCom_1.linExpC.Visible = False
                                frmReCom_1.linEvaB.Visible = True

                                'íÜç‘ÉNÅ[ÉâÅ[óp
                                frmReCom_1.linInt.Visible = True
                                frmReCom_1.linPm.Visible = True
                            Case Else

                                frmReCom_1.linPrs.Visible = False
                                frmReCom_1.linPrsHgas.Visible = True
                                frmReCom_1.linPrsHint.Visible = False
                                frmReCom_1.linPrsL.Visible = True

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReCom_1.linConB.Visible = False
                                frmReCom_1.linCongas.Visible = False
                                frmReCom_1.linExpB.Visible = False
                                frmReCom_1.linExpC.Visible = True
                                frmReCom_1.linEvaB.Visible = False
                                'íÜä‘ÉNÅ[ÉâÅ[óp
                                frmReCom_1.linInt.Visible = True
                                frmReCom_1.linPm.Visible = True
                        End Select
                    Case Else
                        Select Case strClg
                            Case "Y" '2

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                'ë„ç»
                                frmReCom_1.linPrs.Visible = False
                                frmReCom_1.linPrsHgas.Visible = False
                                frmReCom_1.linPrsHint.Visible = True
                                frmReCom_1.linPrsL.Visible = True

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReCom_1.linConB.Visible = True
                                frmReCom_1.linCongas.Visible = True
                                frmReCom_1.linExpB.Visible = True
                                frmReCom_1.linExpC.Visible = False

                                frmReCom_1.linEvaB.Visible = True
                                'íÜç‘ÉNÅ[ÉâÅ[óp
                                frmReCom_1.linInt.Visible = True
                                frmReCom_1.linPm.Visible = True
                            Case Else
                                '3
                                Select Case strOC
                                    Case "Water"
                                        frmReCom_1.linPrs.Visible = True
                                        frmReCom_1.linPrsHgas.Visible = False
                                        frmReCom_1.linPrsHint.Visible = False
                                        frmReCom_1.linPrsL.Visible = False

                                        'Ét ÉâÉWÉIÉ{É^Éìóp
                                        frmReCom_1.linConB.Visible = False
                                        'ã∑ÁL ÉâÉWÉIÉ{É^Éìóp
                                        frmReCom_1.linCongas.Visible = True
                                        frmReCom_1.linExpB.Visible = False
                                        frmReCom_1.linExpC.Visible = True

                                        frmReCom_1.linEvaB.Visible = False

                                        'íÜç‘ÉNÅ[ÉâÅ[óp
                                        frmReCom_1.linInt.Visible = False
                                        frmReCom_1.linPm.Visible = False
                                    Case Else
                                        frmReCom_1.linPrs.Visible = False
                                        frmReCom_1.linPrsHgas.Visible = False
                                        frmReCom_1.linPrsHint.Visible = True
                                        frmReCom_1.linPrsL.Visible = True

                                        'Ét ÉâÉWÉIÉ{É^Éìóp
                                        frmReCom_1.linConB.Visible = False
                                        'ã∑ÁL ÉâÉWÉIÉ{É^Éìóp
                                        frmReCom_1.linCongas.Visible = True
                                        frmReCom_1.linExpB.Visible = False
                                        frmReCom_1.linExpC.Visible = True

                                        frmReCom_1.linEvaB.Visible = False

                                        'íÜç‘ÉNÅ[ÉâÅ[óp
                                        frmReCom_1.linInt.Visible = True
                                        frmReCom_1.linPm.Visible = True
                                End Select
                        End Select
                End Select

            ' Same decision steps as the frmReCom_1 case, applied to frmReSepa_1.
            Case 2
                If Mid(CStr(gintInitFile), 2, 1) = 3 Then
                    Select Case mflgDXOC
                        Case True
                            strOC = "Dxoc"
                        Case Else
                            strOC = "Water"
                    End Select

                    Select Case strOC
                        Case "Dxoc"
                            frmReSepa_1.linInt.Visible = True
                        Case "Water"
                            frmReSepa_1.linInt.Visible = False
                    End Select
                    Exit Sub
                End If

                'Ét ÉâÉWÉIÉ{É^Éìóp
                If frmReSepa_1.mnuGasCooler.Checked = True Then
                    strHgas = "Y"
                Else
                    strHgas = "N"
                End If
                'íÜä‘ÉNÅ[ÉâÅ[óp
                If frmReSepa_1.mnuIntCooler.Checked = True Then
                    strClg = "Y"
                Else
                    strClg = "N"
                End If

                'íÜä‘ÉNÅ[ÉâÅ[óp
                If strClg = "Y" Then
                    frmReSepa_1.cboShm.Visible = True
                    frmReSepa_1.txtShm.Visible = True
                    frmReSepa_1.txtShm.Text = msngShm

                    frmReSepa_1.cboScm.Visible = True
                    frmReSepa_1.txtScm.Visible = True
                    frmReSepa_1.txtScm.Text = msngScm
                Else
                    frmReSepa_1.cboShm.Visible = False
                    frmReSepa_1.txtShm.Visible = False
                    frmReSepa_1.cboScm.Visible = False
                    frmReSepa_1.txtScm.Visible = False

                    If strHgas = "Y" Then
                        frmReSepa_1.cboShm.Visible = True
                        frmReSepa_1.txtShm.Visible = True
                        frmReSepa_1.txtShm.Text = msngShm
                    Else
                        frmReSepa_1.cboShm.Visible = False
                        frmReSepa_1.txtShm.Visible = False
                    End If
                End If

                'PmíÜä‘ê›íË
                If strClg = "Y" Or strHgas = "Y" Then
                    frmReSepa_1.lblPmIndi.Visible = True
                    frmReSepa_1.cboPm.Visible = True
                    frmReSepa_1.lblTmIndi.Visible = True
                    frmReSepa_1.cboTm.Visible = True
                Else
                    frmReSepa_1.lblPmIndi.Visible = False
                    frmReSepa_1.cboPm.Visible = False
                    frmReSepa_1.lblTmIndi.Visible = False
                    frmReSepa_1.cboTm.Visible = False
                End If

                'Water Cooling
                Select Case mflgDXOC
                    Case True
                        strOC = "Dxoc"
                    Case Else
                        strOC = "Water"
                End Select

                If gsngCSL > 0 And strHgas = "N" Then ' ( ÉXÉvÉäãzàÛñŸÇµ )
                    Select Case strOC
                        Case "Water"
                            strOC = "WaterWithSL"
                        Case "Dxoc"
                            strOC = "DxocWithSL"
                    End Select
                End If

                Select Case strHgas
                    Case "Y"
                        'Á¶ ÉoÉ` ÉzÉbÉgÉQÅ[ÉXà¯ÅXí áÅ^ ëŒâûà»äO
                        Select Case strClg
                            Case "Y"
                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReSepa_1.linPrs.Visible = False
                                frmReSepa_1.linPrsHgas.Visible = True
                                frmReSepa_1.linPrsHint.Visible = False
                                frmReSepa_1.linPrsL.Visible = True
                                frmReSepa_1.linConB.Visible = True
                                frmReSepa_1.linCongas.Visible = False
                                frmReSepa_1.linExpB.Visible = True
                                frmReSepa_1.linExpC.Visible = False
                                frmReSepa_1.linEvaB.Visible = True
                                'íÜç‘ÉNÅ[ÉâÅ[óp
                                frmReSepa_1.linInt.Visible = True
                                frmReSepa_1.linPm.Visible = True
                            Case Else
                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReSepa_1.linPrs.Visible = False
                                frmReSepa_1.linPrsHgas.Visible = True
                                frmReSepa_1.linPrsHint.Visible = False
                                frmReSepa_1.linPrsL.Visible = True

                                frmReSepa_1.linConB.Visible = False
                                frmReSepa_1.linCongas.Visible = False

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReSepa_1.linExpB.Visible = False
                                frmReSepa_1.linExpC.Visible = True
                                frmReSepa_1.linEvaB.Visible = False
                                'íÜç‘ÉNÅ[ÉâÅ[óp
                                frmReSepa_1.linInt.Visible = True
                                frmReSepa_1.linPm.Visible = True
                        End Select
                    Case Else
                        Select Case strClg
                            Case "Y"

                                'Á¶ ÉoÉ` ÉzÉbÉgÉQÅ[ÉXà¯ÅXí áÅ^ ëŒâûà»äO
                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReSepa_1.linPrs.Visible = False
                                frmReSepa_1.linPrsHgas.Visible = False
                                frmReSepa_1.linPrsHint.Visible = True
                                frmReSepa_1.linPrsL.Visible = True

                                'Ét ÉâÉWÉIÉ{É^Éìóp
                                frmReSepa_1.linConB.Visible = True
                                frmReSepa_1.linCongas.Visible = True
                                frmReSepa_1.linExpB.Visible = True
                                frmReSepa_1.linExpC.Visible = False

                                frmReSepa_1.linEvaB.Visible = True
                                'íÜç‘ÉNÅ[ÉâÅ[óp
                                frmReSepa_1.linInt.Visible = True
                                frmReSepa_1.linPm.Visible = True
                            Case Else
                                Select Case strOC
                                    Case "Water"
                                        'Ét ÉâÉWÉIÉ{É^Éìóp
                                        frmReSepa_1.linPrs.Visible = True
                                        frmReSepa_1.linPrsHgas.Visible = False
                                        frmReSepa_1.linPrsHint.Visible = False
                                        frmReSepa_1.linPrsL.Visible = False

                                        frmReSepa_1.linConB.Visible = False
                                        'ã∑ÁL ÉâÉWÉIÉ{É^Éìóp
                                        frmReSepa_1.linCongas.Visible = True

                                        'Ét ÉâÉWÉIÉ{É^Éìóp
                                        frmReSepa_1.linExpB.Visible = False
                                        frmReSepa_1.linExpC.Visible = True

                                        frmReSepa_1.linEvaB.Visible = False
                                        'íÜç‘ÉNÅ[ÉâÅ[óp
                                        frmReSepa_1.linInt.Visible = False
                                        frmReSepa_1.linPm.Visible = False
                                    Case Else
                                        'Ét ÉâÉWÉIÉ{É^Éìóp
                                        frmReSepa_1.linPrs.Visible = False
                                        frmReSepa_1.linPrsHgas.Visible = False
                                        frmReSepa_1.linPrsHint.Visible = True
                                        frmReSepa_1.linPrsL.Visible = True

                                        frmReSepa_1.linConB.Visible = False
                                        'ã∑ÁL ÉâÉWÉIÉ{É^Éìóp
                                        frmReSepa_1.linCongas.Visible = True
                                        frmReSepa_1.linExpB.Visible = False
                                        frmReSepa_1.linExpC.Visible = True

                                        frmReSepa_1.linEvaB.Visible = False
                                        'íÜç‘ÉNÅ[ÉâÅ[óp
                                        frmReSepa_1.linInt.Visible = True
                                        frmReSepa_1.linPm.Visible = True
                                End Select
                        End Select
                End Select

            Case 3
                ' Á¶ RE-SEPA
                If Mid(CStr(gintInitFile), 2, 1) = 3 Then
                    ' Within this case the digit is 3, so this test holds: only Linint is set from
                    ' mflgDXOC, and the sub returns here.
                    Select Case mflgDXOC
                        Case True
                            strOC = "Dxoc"
                        Case Else
                            strOC = "Water"
                    End Select

                    Select Case strOC
                        Case "Dxoc"
                            frmResin_1.Linint.Visible = True
                        Case "Water"
                            frmResin_1.Linint.Visible = False
                    End Select
                    Exit Sub
                End If

                'Ét ÉâÉWÉIÉ{É^Éìóp
                strHgas = "N"

                'íÜä‘ÉNÅ[ÉâÅ[óp
                strClg = "N"

                'íÜä‘ÉNÅ[ÉâÅ[óp
                If strClg = "Y" Or strHgas = "Y" Then
                    'Ét ÉâÉWÉIÉ{É^Éìóp
                Else
                End If

                'Water Cooling
                Select Case mflgDXOC
                    Case True
                        strOC = "Dxoc"
                    Case Else
                        strOC = "Water"
                End Select

                If gsngCSL > 0 And strHgas = "N" Then ' ( ÉXÉvÉäãzàÛñŸÇµ )
                    Select Case strOC
                        Case "Water"
                            strOC = "WaterWithSL"
                        Case "Dxoc"
                            strOC = "DxocWithSL"
                    End Select
                End If

                Select Case strHgas
                    Case "Y"
                        Select Case strClg
                            Case "Y"
                                frmResin_1.linPrs.Visible = False
                                frmResin_1.Linint.Visible = True
                            Case Else
                                frmResin_1.linPrs.Visible = False
                                frmResin_1.Linint.Visible = True
                        End Select
                    Case Else
                        Select Case strClg
                            Case "Y"
                                frmResin_1.linPrs.Visible = False
                                frmResin_1.Linint.Visible = True
                            Case Else
                                Select Case strOC
                                    Case "Water"
                                        frmResin_1.linPrs.Visible = True
                                        frmResin_1.Linint.Visible = False
                                    Case Else
                                        frmResin_1.linPrs.Visible = False
                                        frmResin_1.Linint.Visible = True
                                End Select
                        End Select
                End Select

            Case Else
        End Select
	End Sub
	
	''' <summary>
	''' Fills the load combo from gobjRar4.RcLoadEntry. Index 0 returns the number of entries as
	''' text, and indexes 1 to that number return the entries. The text is first set to Str(100),
	''' which is " 100" with a leading space, in green. A count that Val reads as 0 leaves the list
	''' empty.
	''' </summary>
	Public Sub RcLoadCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short)
		
		Dim MaxLoad As Short
		Dim LoadStr As String
        Dim i As Short
		
		LoadStr = ""
		anyCbo.Items.Clear()
		anyCbo.Text = Str(100)
		anyCbo.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		
		gobjRar4.RcLoadEntry(Ref, Seri, Cyl, 0, LoadStr)
		
		MaxLoad = CShort(Val(LoadStr))
		
		For i = 1 To MaxLoad
			gobjRar4.RcLoadEntry(Ref, Seri, Cyl, i, LoadStr)
			anyCbo.Items.Add((LoadStr))
		Next 
		
	End Sub
	
	
	''' <summary>
	''' Entry 1 supplies the starting cylinder count, shown in the combo and returned in int1stCyl.
	''' Entry 0 gives the number of entries, and entries 1 onward fill the list. All calls use the
	''' same flgOldType and Seri.
	''' </summary>
	Public Sub RecomCylCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef Seri As String, ByRef flgOldType As Short, ByRef int1stCyl As Short)
		
		'inscomb NG
		'comb1ÇÃÇªÇÃóÒÇÃï”ÇëSÇƒì«Ç›çûÇÒÇ≈ÅAâ∫ÇÃêÊì™ÇÃî‘çÜÇèoÇ∑
		
		'flgOldType=0 NonOldType
		'flgOldTypw=1 OldType
		
		Dim First As String
		Dim StrImpCyl As String
		Dim MaxCyli As Short
        Dim i As Short
		
		StrImpCyl = ""
		First = ""
		anyCbo.Items.Clear()
		
		'èÍçáï™ÇØ
		'OldType=1,2,3
		'NonOldType=4
		
		gobjRar4.RecomCylEntry(flgOldType, Seri, 1, First)
		' Val reads the leading number of the entry text, and Str shows it back with a leading
		' space for non-negative values.
		int1stCyl = Val(First)
		anyCbo.Text = Str(int1stCyl)
		
		gobjRar4.RecomCylEntry(flgOldType, Seri, 0, StrImpCyl)
		
		MaxCyli = Val(StrImpCyl)
		For i = 1 To MaxCyli
			gobjRar4.RecomCylEntry(flgOldType, Seri, i, First)
			anyCbo.Items.Add((First))
		Next 
		
	End Sub
	
	
	''' <summary>
	''' The starting text is always entry 1 of list 0, whatever flgOldSeri is. The count and the
	''' items come from the list chosen by flgOldSeri, with the count read at index 0.
	''' </summary>
	Public Sub RecomSeriCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef flgOldSeri As Short, ByRef str1stSeri As String)
		
		'NG
		
		Dim First As String '
		
		
		Dim ModelNumber As Short
        Dim i As Short
		
		First = ""
		anyCbo.Items.Clear()
		
		'èÍçáï™ÇØ
		gobjRar4.RecomSeriesEntry(0, 1, First)
		str1stSeri = First
		anyCbo.Text = str1stSeri
		
		gobjRar4.RecomSeriesEntry(flgOldSeri, 0, First)
		ModelNumber = Val(First)
		For i = 1 To ModelNumber
			gobjRar4.RecomSeriesEntry(flgOldSeri, i, First)
			anyCbo.Items.Add((First))
		Next 
		
	End Sub
	
	''' <summary>
	''' Same pattern for refrigerants: the shown text is entry 1 of list 0, and the count at index 0
	''' and the items come from list flgRefReference.
	''' </summary>
	Public Sub RefCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef flgRefReference As Short)
		
		Dim i As Short
		Dim CrefNum As Short
		Dim strInpRef As String
		
		strInpRef = ""
		anyCbo.Items.Clear()
		
        gobjRar4.RefEntry(0, 1, strInpRef)
		anyCbo.Text = strInpRef
		'RefËê^í Rar.dll Öî≠è„
		
		gobjRar4.RefEntry(flgRefReference, 0, strInpRef)
		CrefNum = Val(strInpRef)
		
		For i = 1 To CrefNum
            gobjRar4.RefEntry(flgRefReference, i, strInpRef)
			anyCbo.Items.Add((strInpRef))
		Next 
		
	End Sub
	
	
	''' <summary>
	''' Same pattern for cylinder counts of series strSeri: entry 1 gives the starting value
	''' returned in int1stCyl, entry 0 gives the count, and entries 1 onward fill the list.
	''' </summary>
	Public Sub ResinCylCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef strSeri As String, ByRef int1stCyl As Short)
		
		'Ver2
		
        Dim StrImpCyl As String
        Dim First As String
		Dim MaxCyli As Short
        Dim i As Short
		
		StrImpCyl = ""
		First = ""
		anyCbo.Items.Clear()
		
        gobjRar4.ResinCylEntry(strSeri, 1, First)
		int1stCyl = Val(First)
		anyCbo.Text = Str(int1stCyl)
		
        gobjRar4.ResinCylEntry(strSeri, 0, StrImpCyl)

        MaxCyli = Val(StrImpCyl)

        For i = 1 To MaxCyli
            gobjRar4.ResinCylEntry(strSeri, i, First)
            anyCbo.Items.Add((First))
        Next

    End Sub
	
	''' <summary>
	''' Same pattern for series, with strEdition passed on every lookup. The starting text comes
	''' from list 0, and the count and items from list flgOldSeri.
	''' </summary>
	Public Sub ResinSeriCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef flgOldSeri As Short, ByRef str1stSeri As String, ByRef strEdition As String)

        Dim First As String
		Dim MaxSrs As Short
		Dim i As Short
		
		First = ""
		anyCbo.Items.Clear()
        
        gobjRar4.ResinSeriesEntry(0, 1, First, strEdition)
        str1stSeri = First

		anyCbo.Text = str1stSeri
		
        gobjRar4.ResinSeriesEntry(flgOldSeri, 0, First, strEdition)
		MaxSrs = Val(First)
		For i = 1 To MaxSrs
			
            gobjRar4.ResinSeriesEntry(flgOldSeri, i, First, strEdition)
			anyCbo.Items.Add((First))
		Next 
		
    End Sub

	
	''' <summary>
	''' Same pattern as ResinSeriCboSetting, without an edition argument.
	''' </summary>
	Public Sub ResepaSeriCboSetting(ByRef anyCbo As System.Windows.Forms.ComboBox, ByRef flgOldSeri As Short, ByRef str1stSeri As String)
        Dim First As String
        Dim MaxSrs As Short
        Dim i As Short

        First = ""
        anyCbo.Items.Clear()

        gobjRar4.ResepaSeriesEntry(0, 1, First)

        str1stSeri = First
        anyCbo.Text = str1stSeri

        gobjRar4.ResepaSeriesEntry(flgOldSeri, 0, First)
        MaxSrs = Val(First)
        For i = 1 To MaxSrs

            gobjRar4.ResepaSeriesEntry(flgOldSeri, i, First)
            anyCbo.Items.Add((First))
        Next

    End Sub


	''' <summary>
	''' Joins messages 210 to 213 with line breaks into one message box.
	''' </summary>
	Public Sub modMsgMnuoptionB()
		
		'(1998/02/27)
		Dim str As String
		
		str = modWordReading(gstrMainWordFile, 210) & vbCrLf
		str = str & modWordReading(gstrMainWordFile, 211) & vbCrLf
		str = str & modWordReading(gstrMainWordFile, 212) & vbCrLf
		str = str & modWordReading(gstrMainWordFile, 213)
		If gblnFlgRetrieve Then MsgBox(str, MsgBoxStyle.OKOnly, "RECIPW")
		
	End Sub
	' Î¿Ã“óÕê›íË
	'ÇªÇÈÇªÇÈÇÍÇ†ÇÁÇ∞óÕñ@#@#@#@#@#@@#
	'<doubleèàóùÇÃå˘éRêÖèÉï∂ÇÕÇﬂÇΩ>
	Public Sub modSuperCriticalSetting(ByRef Ref As String, ByRef Tc As Single, ByRef Pc As Single)
		
		' The flag is cleared first and only "CO2" can set it again, when Tc exceeds 30.978 or Pc
		' exceeds 75.22752. Either condition is enough: CO2 with Tc 35 sets it even when Pc is
		' lower. Any other refrigerant leaves it False.
		gflgSuperCritical = False
		
		If Ref = "CO2" And Tc > 30.978 Then
            gflgSuperCritical = True
        End If

        If Ref = "CO2" And Pc > 75.22752 Then
            gflgSuperCritical = True
        End If

    End Sub

    ''' <summary>
    ''' Copies the gas-cooler settings into globals and copies them back at the end. frmGusCooler is
    ''' shown only when gflgRefprop, gflgSuperCritical and gblnFlgRetrieve are all set, after
    ''' messages 215 and 280. Without gflgRefprop a supercritical state shows only message 280. In
    ''' every other case the form is closed without being shown, so the arguments come back with the
    ''' values they went in with. gstrTcUnit stays set to TcUnit.
    ''' </summary>
    Public Sub modCo2GusCoolerSetting(ByRef anyFrm As System.Windows.Forms.Form, ByRef Seri As String, ByRef Ref As String, ByRef GcOut As Single, ByRef dTPinch As Single, ByRef TwIn As Single, ByRef TwOut As Single, ByRef dTapro As Single, ByRef TcUnit As String)

        Dim frmGC As New frmGusCooler

        gsngGcOut = GcOut
        gsngdTPinch = dTPinch
        gsngdTapro = dTapro
        gsngTwIn = TwIn
        gsngTwOut = TwOut
        gstrTcUnit = TcUnit

        If gflgRefprop = True Then
            If gflgSuperCritical Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 215), MsgBoxStyle.OKOnly, "RECIPW")
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 280), MsgBoxStyle.OKOnly, "RECIPW")
                If gblnFlgRetrieve Then frmGC.ShowDialog()

            Else
                frmGC.Close()

            End If
        Else
            If gflgSuperCritical Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 280), MsgBoxStyle.OKOnly, "RECIPW")
            Else
                frmGC.Close()

            End If
        End If

        GcOut = gsngGcOut
        dTPinch = gsngdTPinch
        dTapro = gsngdTapro
        TwIn = gsngTwIn
        TwOut = gsngTwOut

    End Sub

    ''' <summary>
    ''' Finds the gas-cooler pressure Pc by bisection between 50.98581 and about 152.957. The goal
    ''' is that the smallest refrigerant-to-water temperature difference along the cooler equals
    ''' gsngdTPinch. Each step estimates the inlet temperature TcI from the suction state, walks 51
    ''' points along the cooler, and narrows the bracket by the sign of the pinch error; it stops
    ''' when that error is below 0.0001.
    ''' </summary>
    Public Sub modCo2GusCoolerPdcla(ByRef Ref As String, ByRef DrPd As Single, ByRef DrPs As Single, ByRef Sh As Single, ByRef Te As Single, ByRef Pe As Single, ByRef Pc As Single)

        Dim TcI As Single
        Dim TwO As Single
        Dim TcMedI As Object
        Dim HcCct As Single
        Dim PcTol As Single
        Dim DpPd As Single
        Dim DpPsuc As Single
        Dim PcL As Single
        Dim PcH As Object
        Dim PcCalc As Single
        Dim i As Short
        Dim j As Single
        Dim cp As Single
        Dim gam As Single
        Dim vtemp As Single
        Dim sngWork As Single
        Dim sngWork1 As Object
        Dim sngTwo_S As Object
        Dim TwoTmp As Single
        Dim sng_dTPINC As Single
        Dim Pc_init As Single
        Dim Ts As Single
        Dim PStep As Object
        Dim TStep As Object
        Dim dCp As Single
        Dim dTDiff As Single

        sngWork1 = New Object

        ' Cleared on entry; only the failure branch below sets it, so callers see the result of
        ' this run.
        gblnFlgFatalErr = False

        'èâä˙íl
        Pc_init = Pc
        ' PcTol is compared with the temperature error dTDiff, not with a pressure difference.
        PcTol = 0.0001
        i = 0
        'Progress Bar Value Setting
        PcL = 50.98581 ' 120901
        PcH = 152.95743194668924
        Call GaugePercent(0, i)

        Do
            i = i + 1
            ' Example: the first midpoint is (50.98581 + 152.95743) / 2, about 101.97.
            PcCalc = (PcL + PcH) * 0.5
            DpPd = PcCalc - DrPd
            ' TwO, the refrigerant temperature at point j = 0, is gsngTwIn plus gsngdTapro; e.g.
            ' 20 and 3 give 23.
            TwO = (gsngTwIn + gsngdTapro)
            ' DpPsuc is Pe less the suction drop; Ts is its saturation temperature from Ztemp plus
            ' the superheat Sh.
            DpPsuc = Pe - DrPs
            With gobjRefrigerant
                Ts = .Ztemp(Ref, DpPsuc) + Sh
                ' gam is linear in Ts. Example: Ts 0 gives 1.3909 and an exponent (gam - 1) / gam
                ' of about 0.281.
                gam = -0.0008 * Ts + 1.3909
                ' Ts is converted to kelvin, scaled by the pressure ratio PcCalc / DpPsuc raised
                ' to that exponent, and converted back by subtracting 273.15.
                TcI = (Ts + 273.15) * (PcCalc / DpPsuc) ^ ((gam - 1) / gam) - 273.15

                ' j runs from 0 to 50, giving 51 points. Pressure goes linearly from DpPd to
                ' PcCalc, and refrigerant temperature from TwO to TcI. HcCct is the share of the
                ' ZSuperCriticalent rise from the j = 0 point to the inlet state, both values
                ' scaled by 4.184. The water temperature at each point is gsngTwIn plus that share
                ' of the rise to gsngTwOut, and TwoTmp keeps the smallest refrigerant-minus-water
                ' difference.
                For j = 0 To 50
                    PStep = (PcCalc - DpPd) / 50
                    TStep = (TcI - TwO) / 50
                    TcMedI = DpPd + PStep * j
                    sngWork = TwO + TStep * j
                    cp = .ZSuperCriticalent(Ref, sngWork, TcMedI)
                    cp = cp * 4.184
                    vtemp = .ZSuperCriticalent(Ref, TcI, PcCalc)
                    vtemp = vtemp * 4.184

                    ' sngWork1 holds the j = 0 value that every later share is measured from; at j
                    ' = 0 the share is 0, so the water temperature there equals gsngTwIn.
                    If j = 0 Then sngWork1 = cp

                    dCp = cp - sngWork1
                    HcCct = dCp / (vtemp - sngWork1)

                    sng_dTPINC = (HcCct) * (gsngTwOut - gsngTwIn) + gsngTwIn

                    sngTwo_S = sngWork - sng_dTPINC
                    If j = 0 Then TwoTmp = sngTwo_S
                    If sngTwo_S < TwoTmp Then TwoTmp = sngTwo_S
                Next
            End With

            Call GaugePercent(1, i)

            ' A positive dTDiff means the smallest difference found is below the target, so PcL
            ' moves up and the next midpoint is higher; a negative dTDiff lowers PcH instead.
            dTDiff = gsngdTPinch - TwoTmp

            ' Fifty halvings shrink the initial bracket of about 102 to roughly 1e-13, so reaching
            ' i = 51 means the error never fell below PcTol; Pc becomes 0 and message 260 is
            ' shown. GaugePercent can raise i to 10000 through its ByRef argument; that takes the
            ' Else branch, which restores the starting Pc with no message.
            If i > 50 Then

                Call GaugePercent(2, i)

                If i <= 101 Then
                    Pc = 0
                    If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 260), MsgBoxStyle.OKOnly, "RECIPW")
                Else
                    Pc = Pc_init
                End If
                gblnFlgFatalErr = True
                Exit Sub
            End If

            ' On convergence the loop ends, and Pc below takes the current midpoint.
            If Math.Abs(dTDiff) < PcTol Then Exit Do

            If dTDiff > 0 Then
                PcL = PcCalc
            Else
                PcH = PcCalc
            End If

        Loop

        Call GaugePercent(2, i)

        Pc = PcCalc

    End Sub

    ''' <summary>
    ''' Drives the progress form. State 0 resets the position, clears gblnIndiFlg, shows
    ''' frmIndicator and caches its bar. Every call then adds 5 to the position and shows it capped
    ''' at 99; state 2 releases the bar and closes the form. After DoEvents, a set gblnIndiFlg
    ''' raises Num to 10000, so a caller's loop counter passes its limit. Example: the twentieth
    ''' call reaches 100 and shows 99.
    ''' </summary>
    Public Sub GaugePercent(ByRef aintFlgState As Short, ByRef Num As Short)
        ' Static keeps the position between calls; only state 0 resets it.
        Static intGaugePos As Short

        ' mblnFlgRS is True only while the bar is updated and events are processed, and it is
        ' cleared again before a state-2 close.
        frmIndicator.mblnFlgRS = True


        Dim tmpNum As Short
        Dim iEnd As Short

        If aintFlgState = 0 Then
            intGaugePos = 0
            gblnIndiFlg = False
            With frmIndicator
                .Show()
                .Refresh()
                mobjGauge = .pgbIndicator
            End With
        End If


        tmpNum = 5


        intGaugePos = intGaugePos + tmpNum

        iEnd = intGaugePos

        ' The cap keeps the value below 100, e.g. position 105 shows as 99.
        If iEnd >= 100 Then iEnd = 99
        mobjGauge.Value = iEnd

        System.Windows.Forms.Application.DoEvents()
        If gblnIndiFlg Then Num = 10000

        frmIndicator.mblnFlgRS = False

        ' After state 2, frmIndicator and mobjGauge are Nothing, so the next sequence has to start
        ' with state 0.
        If aintFlgState = 2 Then
            mobjGauge = Nothing
            frmIndicator.Close()
            frmIndicator = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Accepts a gas-cooler outlet temperature only when its converted value is above Te and not
    ''' above 100; otherwise message 276 is shown and the previous Value is shown again. Text that
    ''' is not a number also shows the previous Value again, without a message. Example in converted
    ''' units: Te 5 with input 40 sets Value to 40, and input 120 keeps the old Value.
    ''' </summary>
    Public Sub modChngGcout(ByRef anyTxt As System.Windows.Forms.TextBox, ByRef UNIT As String, ByRef Value As Single, ByRef Te As Single)

        Dim Temp As Single
        Dim sngWork As Object

        On Error GoTo SubErr
        Temp = CalcUnitCh_Temp(UNIT, CSng(anyTxt.Text))
        If Temp <= Te Then
            If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 276), MsgBoxStyle.OKOnly, "RECIPW")
            anyTxt.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(UNIT, Value), _
                                               "Off", UNIT)
        Else
            ' The upper bound is tested on the converted value, so 100 applies in internal units
            ' whatever UNIT the box shows.
            If Temp > 100 Then
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 276), MsgBoxStyle.OKOnly, "RECIPW")
                anyTxt.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(UNIT, Value), _
                                                   "Off", UNIT)
            Else
                Value = Temp
                anyTxt.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(UNIT, Value), _
                                                   "Off", UNIT)
            End If
        End If
        Exit Sub
SubErr:
        anyTxt.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(UNIT, Value), _
                                           "Off", UNIT)
    End Sub
End Module
End Namespace
