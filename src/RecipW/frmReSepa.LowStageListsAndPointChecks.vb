Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで必要です"
#End Region 
	
	'被積分器冷却用温度
	'INPUT @ Form Load
	'Intercooler      ; 0.Off 1.On
	'INPUT Use,On Use,Off
	'Gas cooler       ; 0.Off 1.On
	'INPUT Use,On Use,Off
	'相互間計算用
	'Discharge Pressure (MPa)
	'Suction Pressure  (MPa)
	'Degree of Superheat  (K)
	'Degree of Superheat  (K)
	'Degree of Superheat  (K) Usually 0。Form Calculation
	'Degree of Sub Cool(K)
	'Degree of Sub Cool(K)
	'Pressure at Evaporator Exit (MPa)
	'Pressure Drop at Suction Pipeing  (MPa)Form Calculation
	'Pressure Drop at Discharge Pipeing  (MPa)
	'Series
	'相互間計算用
	'Cylinder qty
	'相互間計算用
	'Volumetric Efficiencys
	'INPUT
	'Kw Efficiencys
	'INPUT  0.5-3%
	'JHR  Form Calculation
	
	Private Sub cboSeriL_SelectedIndexChanged_Event()
		Dim intCntSeriL As Short
		Dim strCylL As String = String.Empty
		Dim lngAns As Short
		
		Dim strSeriL As String = Trim(cboSeriL.Text)
		'黄色表示をすべて黒色表示にする
		Call frmResultFalse() ' frmReSepa
		Call frmTxtInitialize() ' frmReSepa
		mstrSeriL = strSeriL
		
		' The cylinder list is filled before the load list because the load list is built from
		' mintCylL.
		Call ResinCylCboSetting(cboCylL, mstrSeriL, mintCylL)
		
		Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
		
		' The combos and mstrSeriL are already updated here, so a series rejected for the model
		' still leaves them refilled but skips the pressure, speed and recalculation steps.
		If (mnuProtect.Checked = False) Then
			Call gobjRar4.ResinCylEntry(strSeriL, 1, strCylL)
			' Val gives 0 for an empty or non-numeric cylinder entry instead of throwing.
			lngAns = CShort(Val(strCylL))
			Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, strSeriL, lngAns, intCntSeriL)
			If intCntSeriL = 0 Then Exit Sub
		End If
		
		' The digit argument is the second character of gintInitFile, e.g. 123 gives 2;
		' gintInitFile needs at least two digits or CShort of the empty string throws.
		Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)))
		
		Call modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)
		
		' -1 is the VB value of True; automatic recalculation runs only while this global flag is
		' set.
		If gflgCalc = -1 Then Call cmdCalc_Change()
	End Sub
	
	Private Sub ChangeCboCylL()
		
		Dim nowCylL As Short
		Dim nowRpmL As Short
		Dim nowLoadL As Short
		Dim intCnt As Integer
		
		'-- ADD CHANGE 2005.10.21 ----------------------------------------<<
		nowCylL = mintCylL
		'-- ADD CHANGE 2005.10.21 ----------------------------------------<<
		
		'-- ADD 2005.10.06 ----------------------------------------------<<
		nowLoadL = mintLoadL
		' nowRpmL is Short, so a fractional rpm is rounded on save and comes back rounded at the
		' end, e.g. 1000.5 becomes 1000 and 1001.5 becomes 1002; above 32767 the assignment
		' throws.
		nowRpmL = msngRpmL
		'-- ADD 2005.10.06 ----------------------------------------------<<
		
		For intCnt = 0 To cboCylL.Items.Count - 1
			' Only a string item equal to the current count matches; with no match nothing is
			' selected and the saved values are restored unchanged.
			If cboCylL.Items.Item(intCnt).Equals(mintCylL.ToString) Then
				mintCylL = CShort(cboCylL.Text)
				cboCylL.SelectedIndex = intCnt
				mintCylL = nowCylL
				Call cboCylL_SelectedIndexChanged_Event()
				Exit For
			End If
		Next intCnt
		
		' Restoring these undoes whatever the cylinder change event set, so reselecting the
		' current cylinder count keeps the user's load and rpm.
		mintCylL = nowCylL
		mintLoadL = nowLoadL
		msngRpmL = nowRpmL
		
	End Sub
	
	Private Sub cboCylL_SelectedIndexChanged_Event()
		Dim intCntCylL As Short
		' CShort throws if the combo text is empty or not a number.
		Dim lngCylL As Short = CShort(cboCylL.Text)
		
		'黄色表示をすべて黒色表示にする
		Call frmResultFalse() ' frmReSepa
		
		'-- Add 2005.09.08 --------->>
		txtRpmL.ForeColor = System.Drawing.ColorTranslator.FromOle(0)
		'-- Add 2005.09.08 ---------<<
		
		If (mnuProtect.Checked = False) Then
			Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriL, lngCylL, intCntCylL)
			' Leaving here keeps the previous mintCylL, so a count rejected for the model is not
			' stored.
			If intCntCylL = 0 Then Exit Sub
		End If
		
		mintCylL = lngCylL
		
		Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)
		' The load list was just rebuilt for the new cylinder count, so the load is taken from its
		' text again.
		mintLoadL = CShort(cboLoadL.Text)
		
		Call modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)
		
		If gflgCalc = -1 Then Call cmdCalc_Change()
	End Sub
	
	Private Sub ChangeCboLoadL()
		
		Dim nowLoadL As Short = mintLoadL
		Dim intCnt As Integer
		
		For intCnt = 0 To cboLoadL.Items.Count - 1
			
			If cboLoadL.Items.Item(intCnt).Equals(mintLoadL.ToString) Then
				mintLoadL = CShort(Val(cboLoadL.Text))
				cboLoadL.SelectedIndex = intCnt
				mintLoadL = nowLoadL
				Call cboLoadL_SelectedIndexChanged_Event()
				Exit For
			End If
		Next 
		
		mintLoadL = nowLoadL
		
	End Sub
	
	Private Sub cboLoadL_SelectedIndexChanged_Event()
		' When the load has not changed, nothing is cleared and no recalculation runs.
		If mintLoadL = Val(cboLoadL.Text) Then
		Else
			'黄色表示をすべて黒色表示にする
			Call frmResultFalse() ' frmReSepa
			
			mintLoadL = CShort(Val(cboLoadL.Text))
			
			If gflgCalc = -1 Then Call cmdCalc_Change()
		End If
		
	End Sub
	
	''' <summary>
	''' Sets the starting values for both the H and L conditions; temperatures, superheat and
	''' subcooling come from gdblTCus at indices 1, 3, 4, 5, 7 and 8.
	''' </summary>
	Public Sub frmReSepa_Load_frmRcompValInitSetting(ByRef intCounter As Short, ByRef strInpCaptionFile As String, ByRef intPerformance As Short, ByRef intUnit As Short, ByRef dblP As Double, ByRef blnFlgRefprop_memo As Boolean)
		'相互間計算用
		'Volumetric Efficiencys      INPUTにてComboBox
		msngEvCoeff = 1
		' Kw Efficiencys        INPUTにてComboBox
		msngKwCoeff = 1
		'Discharge Pressure msngTc
		msngTc = CSng(CalroLio.Common.basGlobal.gdblTCus(1))
		'Suction Pressure msngTe
		msngTe = CSng(CalroLio.Common.basGlobal.gdblTCus(3))
		msngDrPd = 0
		'Pressure Drop at Suction Pipeing msngDrPs  Form Calculation
		msngDrPs = 0
		'Degree of Superheat msngSh
		msngSh = CSng(CalroLio.Common.basGlobal.gdblTCus(4))
		'Degree of Superheat msngShIn   Usually 0。Form Calculation
		msngShIn = 0
		'Degree of Sub Cool msngSc
		msngSc = CSng(CalroLio.Common.basGlobal.gdblTCus(5))
		'Degree of Superheat msngShm Form Calculation
		msngShm = CSng(CalroLio.Common.basGlobal.gdblTCus(7))
		'msngScm Form Calculation
		msngScm = CSng(CalroLio.Common.basGlobal.gdblTCus(8))
		'プルダウンメニュー : Capacity  rpm @計算用
		msngRpmH = 1000
		'プルダウンメニュー : Capacity rpm A計算用
		msngRpmL = 1000
		'プルダウンメニュー : Capacity load @計算用
		mintLoadH = 100
		'プルダウンメニュー : Capacity load A計算用
		mintLoadL = 100
		'被積分器冷却用温度
		'INPUT @ Form Load
		msngToilH = 45
		'被積分器冷却用温度
		'INPUT  A Form Load
		msngToilL = 45
		'Gas cooler       ; 0.Off 1.On
		'INPUT Use,On Use,Off
		mflgGusCooler = -1
		'Intercooler      ; 0.Off 1.On
		'INPUT Use,On Use,Off
		mflgIntCooler = -1
		'JHR  Form Calculation
		mstrJHR = "off"
	End Sub
	
	Private Sub frmReSepa_MouseDown(eventSender As System.Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
		' MouseButtons values are scaled to the small codes used here: Left &H100000 gives 1,
		' Right &H200000 gives 2.
		Dim Button As Short = CShort(eventArgs.Button \ &H100000)
		' Shift &H10000, Control &H20000 and Alt &H40000 become 1, 2 and 4.
		Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		Dim flgPoint As Short
		
		' Only a right click opens the calculator.
		If Button <> 2 Then Exit Sub
		
		' All eight checks run even after one hits, and they share one flgPoint passed by
		' reference.
		Call frmReSepa_MouseDown_sPcPointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sPePointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sTcPointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sTePointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sShPointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sScPointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sShmPointCheck(Button, Shift, X, Y, flgPoint)
		
		Call frmReSepa_MouseDown_sScmPointCheck(Button, Shift, X, Y, flgPoint)
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sTcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtTc, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtTc) ' frmReSepa
			' Leave is raised by hand so a value set through the calculator goes through the same
			' handling as one typed and tabbed out of.
			Call txtTc_Leave(txtTc, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sTePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtTe, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtTe) ' frmReSepa
			Call txtTe_Leave(txtTe, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sPcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtPc, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtPc) ' frmReSepa
			Call txtPc_Leave(txtPc, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sPePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtPe, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtPe) ' frmReSepa
			Call txtPe_Leave(txtPe, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sShPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtSh, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtSh) ' frmReSepa
			Call txtSh_Leave(txtSh, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sScPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtSc, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtSc) ' frmReSepa
			Call txtSc_Leave(txtSc, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sShmPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtShm, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtShm) ' frmReSepa
			Call txtShm_Leave(txtShm, New System.EventArgs())
		End If
		
	End Sub
	
	Public Sub frmReSepa_MouseDown_sScmPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		
		Call modClickPointCheck(Me, txtScm, X, Y, flgPoint)
		
		If flgPoint = -1 Then
			Call modInpCalclator(txtScm) ' frmReSepa
			Call txtScm_Leave(txtScm, New System.EventArgs())
		End If
		
	End Sub
	
End Class
End Namespace
