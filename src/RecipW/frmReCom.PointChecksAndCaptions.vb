' Sets up part of the frmReCom form: default operating values for a new calculation,
' edition-dependent menu visibility, right-click handling on the input boxes, and caption text
' read from the word file. The edition checks and the caption routine both read gstrEdition,
' taking different character ranges from it. A right mouse press on the form runs eight per-field
' checks in a fixed order, passing one flag along by reference. When a check reports a hit, it
' opens the input calculator for that text box and then runs the box's Leave handler.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' None of the six ByRef parameters is read or written; only form-level fields change.
	''' Temperatures are copied from gdblTCus entries 1, 3, 4, 5, 7 and 8 and narrowed to Single.
	''' The other values are fixed: both pressure drops and msngShIn are 0, speed is 1000, load is
	''' 100 and msngToil is 45.
	''' </summary>
	Public Sub frmReCom_Load_frmRcompValInitSetting(ByRef intCounter As Short, ByRef strInpCaptionFile As String, ByRef intPerformance As Short, ByRef intUnit As Short, ByRef dblP As Double, ByRef blnFlgRefprop_memo As Boolean)

        msngEvCoeff = 1.0#
        msngKwCoeff = 1.0#
        msngTc = CSng(gdblTCus(1))
        msngTe = CSng(gdblTCus(3))
        msngDrPd = 0
        msngDrPs = 0
        msngSh = CSng(gdblTCus(4))
        msngShIn = 0
        msngSc = CSng(gdblTCus(5))
        msngShm = CSng(gdblTCus(7))
        msngScm = CSng(gdblTCus(8))
        msngRpm = 1000
        mintLoad = 100
        msngToil = 45
        gstrdetail = "off"
        ' -1 is the integer value Visual Basic uses for True, so both cooler flags start switched
        ' on.
        mflgGusCooler = -1
        mflgIntCooler = -1
        mstrJHR = "off"
    End Sub
	
	
	Private Sub frmUsIndiSetting()
		
		' Only the first four characters of gstrEdition are compared. Any other prefix, or a
		' shorter string, falls to the empty Case Else, so the menu keeps whatever visibility it
		' already had.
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
	
	Private Sub frmMnuScrollSetting()
		
		' Unlike frmUsIndiSetting, "Erus" has no case here, so that edition leaves mnuScroll
		' visibility unchanged.
		Select Case Mid(gstrEdition, 1, 4)
			Case "Ejpn"
				mnuScroll.Visible = True
			Case "Eusa"
				mnuScroll.Visible = False
			Case Else
		End Select
		
	End Sub
	
	Private Sub frmReCom_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
		' Integer division turns the .NET flag values into small codes. MouseButtons.Right
		' (&H200000) \ &H100000 gives 2 and Left gives 1. Keys.Shift (&H10000) \ &H10000 gives 1,
		' and Shift with Control (&H30000) gives 3.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		' flgPoint starts at 0 and the same variable is passed by reference to every check, so
		' each check receives whatever value the previous one left in it.
		Dim flgPoint As Short
		
		' Only the right button is handled. All eight checks always run, in this order, even after
		' one of them has matched.
		If Button = 2 Then
			Call frmReCom_MouseDown_sPcPointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sPePointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sTcPointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sTePointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sShPointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sScPointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sShmPointCheck(Button, Shift, X, Y, flgPoint)
			Call frmReCom_MouseDown_sScmPointCheck(Button, Shift, X, Y, flgPoint)
		End If
		
	End Sub
	
	''' <summary>
	''' Button and Shift are accepted but not used. With Option Strict Off, True converts to the
	''' Short value -1, so only a flag of -1 opens the calculator; a value of 1 would not.
	''' </summary>
	Public Sub frmReCom_MouseDown_sTcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		' Putting Me in parentheses makes it an expression, so a ByRef parameter receives a copy
		' of the reference and can't replace the form.
		Call modClickPointCheck((Me), txtTc, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtTc)
			' The Leave handler is called directly with an empty EventArgs, so the field's
			' leave-time processing runs after the calculator without focus actually moving.
			Call txtTc_Leave(txtTc, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow as the Tc check, applied to txtTe.
	''' </summary>
	Public Sub frmReCom_MouseDown_sTePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtTe, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtTe)
			Call txtTe_Leave(txtTe, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtPc; this is the first check run by the MouseDown handler.
	''' </summary>
	Public Sub frmReCom_MouseDown_sPcPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtPc, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtPc)
			Call txtPc_Leave(txtPc, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtPe.
	''' </summary>
	Public Sub frmReCom_MouseDown_sPePointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtPe, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtPe)
			Call txtPe_Leave(txtPe, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtSh.
	''' </summary>
	Public Sub frmReCom_MouseDown_sShPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtSh, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtSh)
			Call txtSh_Leave(txtSh, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtSc.
	''' </summary>
	Public Sub frmReCom_MouseDown_sScPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtSc, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtSc)
			Call txtSc_Leave(txtSc, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtShm.
	''' </summary>
	Public Sub frmReCom_MouseDown_sShmPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtShm, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtShm)
			Call txtShm_Leave(txtShm, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow for txtScm; this is the last check run, so its result is the final value of
	''' flgPoint.
	''' </summary>
	Public Sub frmReCom_MouseDown_sScmPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
		Call modClickPointCheck((Me), txtScm, X, Y, flgPoint)
		If flgPoint = True Then
			Call modInpCalclator(txtScm)
			Call txtScm_Leave(txtScm, New System.EventArgs())
		End If
		
	End Sub
	
	Private Sub frmCaptionSetting()
		'###<caption>
		If Mid(gstrEdition, 6, 4) = "Wjpn" Then
			mnuManu.Enabled = True
		Else
			mnuManu.Enabled = False
		End If
		' Every caption is looked up by its entry number in gstrMainWordFile. The numbers don't
		' follow the menu order (Exit uses 15, after Scroll's 16), so each control must stay
		' paired with its own number.
		Me.Text = modWordReading(gstrMainWordFile, 2)
		mnuFile.Text = modWordReading(gstrMainWordFile, 10)
		mnuResin.Text = modWordReading(gstrMainWordFile, 11)
		mnuReSepa.Text = modWordReading(gstrMainWordFile, 13)
		mnuScrew.Text = modWordReading(gstrMainWordFile, 14)
		mnuScroll.Text = modWordReading(gstrMainWordFile, 16)
		mnuExit.Text = modWordReading(gstrMainWordFile, 15)
		mnuIndi.Text = modWordReading(gstrMainWordFile, 21)
		' The indexed controls in a group (unit, oil cooler type, valve, performance) are set one
		' by one, each with a consecutive entry number.
		_mnuUnit_0.Text = modWordReading(gstrMainWordFile, 22)
		_mnuUnit_1.Text = modWordReading(gstrMainWordFile, 23)
		_mnuUnit_2.Text = modWordReading(gstrMainWordFile, 24)
		mnucustomize.Text = modWordReading(gstrMainWordFile, 25)
		mnuSet.Text = modWordReading(gstrMainWordFile, 30)
		mnuOilCooler.Text = modWordReading(gstrMainWordFile, 31)
		_mnuOilCoolerType_0.Text = modWordReading(gstrMainWordFile, 32)
		_mnuOilCoolerType_1.Text = modWordReading(gstrMainWordFile, 33)
		_mnuOilCoolerType_2.Text = modWordReading(gstrMainWordFile, 34)
		mnuIntCooler.Text = modWordReading(gstrMainWordFile, 37)
		mnuGasCooler.Text = modWordReading(gstrMainWordFile, 36)
		mnuSideLoad.Text = modWordReading(gstrMainWordFile, 38)
		mnuOil.Text = modWordReading(gstrMainWordFile, 35)
		mnuCalc.Text = modWordReading(gstrMainWordFile, 39)
		mnuRsTrq.Text = modWordReading(gstrMainWordFile, 53)
		mnuJHRf.Text = modWordReading(gstrMainWordFile, 55)
		mnuGD2.Text = modWordReading(gstrMainWordFile, 56)
		mnuSelectModel.Text = modWordReading(gstrMainWordFile, 51)
		mnuVSetting.Text = modWordReading(gstrMainWordFile, 41)
		_mnuValve_0.Text = modWordReading(gstrMainWordFile, 50)
		_mnuValve_1.Text = modWordReading(gstrMainWordFile, 43)
		mnuOptionA.Text = modWordReading(gstrMainWordFile, 45)
		mnuSh.Text = modWordReading(gstrMainWordFile, 46)
		mnuDropPress.Text = modWordReading(gstrMainWordFile, 47)
		mnuRTh.Text = modWordReading(gstrMainWordFile, 57)
		mnuOptionB.Text = modWordReading(gstrMainWordFile, 300)
		mnuPSetting.Text = modWordReading(gstrMainWordFile, 301)
		_mnuPerformance_0.Text = modWordReading(gstrMainWordFile, 302)
		_mnuPerformance_1.Text = modWordReading(gstrMainWordFile, 303)
		_mnuPerformance_2.Text = modWordReading(gstrMainWordFile, 304)
		_mnuPerformance_3.Text = modWordReading(gstrMainWordFile, 305)
		_mnuPerformance_4.Text = modWordReading(gstrMainWordFile, 306)
		mnuProtect.Text = modWordReading(gstrMainWordFile, 307)
		mnuEv.Text = modWordReading(gstrMainWordFile, 308)
        mnuOilCon.Text = modWordReading(gstrMainWordFile, 318)
		mnuUSIndi.Text = modWordReading(gstrMainWordFile, 309)
		mnuCoeff.Text = modWordReading(gstrMainWordFile, 310)
		mnuRef.Text = modWordReading(gstrMainWordFile, 311)
		mnuOldSeries.Text = modWordReading(gstrMainWordFile, 312)
		mnuOperate.Text = modWordReading(gstrMainWordFile, 313)
		mnuEdition.Text = modWordReading(gstrMainWordFile, 315)
		mnuCbtn.Text = modWordReading(gstrMainWordFile, 316)
		mnuManu.Text = modWordReading(gstrMainWordFile, 314)
		mnuRefprop.Text = modWordReading(gstrMainWordFile, 54)
		mnuRefpropB.Text = modWordReading(gstrMainWordFile, 317)
		mnuHelp.Text = modWordReading(gstrMainWordFile, 48)
		mnuHelpVersionInfo.Text = modWordReading(gstrMainWordFile, 52)
		lblRef.Text = modWordReading(gstrMainWordFile, 60)
		fraComp.Text = modWordReading(gstrMainWordFile, 61)
		lblSeri.Text = modWordReading(gstrMainWordFile, 80)
		lblCyl.Text = modWordReading(gstrMainWordFile, 64)
		lblRpm.Text = modWordReading(gstrMainWordFile, 65)
		lblLoad.Text = modWordReading(gstrMainWordFile, 66)
		lblSpecial.Text = modWordReading(gstrMainWordFile, 93)
		cmdCalc.Text = modWordReading(gstrMainWordFile, 67)
		fraSelect.Text = modWordReading(gstrMainWordFile, 86)
		lblRquiredRT.Text = modWordReading(gstrMainWordFile, 87)
		_btnSelect_0.Text = modWordReading(gstrMainWordFile, 88)
		_btnSelect_1.Text = modWordReading(gstrMainWordFile, 89)
		lblSelectModel.Text = modWordReading(gstrMainWordFile, 90)
		lblResult.Text = modWordReading(gstrMainWordFile, 68)
		lblModel.Text = modWordReading(gstrMainWordFile, 69)
		lblOc.Text = modWordReading(gstrMainWordFile, 82)
        ' This is the only label not read from the word file. Its text is computed once from
        ' mflgDXOC and mflgWOC, so later changes to those flags don't show until it is assigned
        ' again.
        lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
        lblKW.Text = modWordReading(gstrMainWordFile, 71)
		lblRT.Text = modWordReading(gstrMainWordFile, 70)
		cmdPrint.Text = modWordReading(gstrMainWordFile, 74)
		cmdIndi.Text = modWordReading(gstrMainWordFile, 75)
		'###<caption>
		
	End Sub

End Class
End Namespace
