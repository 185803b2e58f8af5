' Drives the compressor form's menu commands and its batch calculation over a grid of operating
' points. mnuCalc_Click reads start, step and count values for speed, condensing temperature and
' evaporating temperature, plus the load steps. It runs gobjRar1.CompNidan for each combination,
' stores each result row through frmResultArraySetting, then writes the output and loads the
' detail view. Most menu handlers first disable model selection and the result panel. They then
' change a form or global flag and either rerun cmdCalc_Click when gflgCalc is True or rewrite the
' output. mstrSeri, mintCyl, gflgCalc and the gobjRar objects are shared state that these handlers
' read and reset.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Imports ATLRefcat913
Imports ATLRar1071
Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
	
''' <summary>
''' Appends three captions from the word file to strTotal: entry 281, then 218, then 219, each
''' preceded by strCRLF. For example, with strTotal = "A" the result is "A", CRLF, caption 281,
''' CRLF, caption 218, CRLF, caption 219. Only strTotal and strItem are written, and strItem ends up
''' holding caption 219.
''' </summary>
Sub frmResultFileOut_Reference(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
	
	' The caption is read into strItem first and then joined, so every caption lands on a new line
	' after the existing text, even when strTotal starts empty.
	strItem = modWordReading(gstrMainWordFile, 281) 'Input Conditions
	strTotal = strTotal & strCRLF & strItem
	
	strItem = modWordReading(gstrMainWordFile, 218) 'Stage
	strTotal = strTotal & strCRLF & strItem
	strItem = modWordReading(gstrMainWordFile, 219) 'Discharge
	strTotal = strTotal & strCRLF & strItem
	
End Sub


	
	''' <summary>
	''' Enables the result-panel labels, the unit combo boxes for RT, kW, Tm and Pm, and the
	''' cmdPrint and cmdIndi buttons, so a finished result can be read, changed in units and
	''' printed. It only switches Enabled and leaves the text alone.
	''' </summary>
	Private Sub frmResultTrue()
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblModel の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblModel.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblModelIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblModelIndi.Enabled = True
		''UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblOc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblOc.Enabled = True
		''UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblOcIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblOcIndi.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblKW の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblKW.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblKwIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblKwIndi.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboKW の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cboKW.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblRT の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblRT.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblRTIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblRTIndi.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboRT の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cboRT.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblTmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblTmIndi.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboTm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cboTm.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblPmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblPmIndi.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboPm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cboPm.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cmdPrint の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cmdPrint.Enabled = True
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cmdIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cmdIndi.Enabled = True
		
	End Sub
	''' <summary>
	''' Disables the model-selection label and combo and empties its item list, so no earlier model
	''' can be picked against changed inputs until the list is filled again.
	''' </summary>
	Private Sub frmSelectFalse()
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblSelectModel の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblSelectModel.Enabled = False
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboSelectModel の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		cboSelectModel.Enabled = False
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.cboSelectModel に拡張メソッド Items.Clear が追加されました。ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="79B2B0CE-3A46-4BBB-B94A-865665615E8E"' をクリックしてください。
		cboSelectModel.Items.Clear()
	End Sub
	
	''' <summary>
	''' Sets the text colour of the condensing, evaporating and speed boxes and the Tm/Pm indicator
	''' labels back to black (OLE colour 0). This clears any colouring applied to them before the
	''' drop-pressure settings are reapplied.
	''' </summary>
	Private Sub frmTxtInitialize()
		
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtTc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtTc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtPc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtPc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblTmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblTmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblTmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblPmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.lblPmIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		lblPmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtTe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtPe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtRpm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		
		
	End Sub
	
	''' <summary>
	''' On close, sets the refrigerant object's FlgRefprop to False first and then copies that same
	''' value to all five gobjRar objects and to gflgRefprop. This keeps every calculation object on
	''' the same property source for the next session.
	''' </summary>
	Private Sub frmReCom_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		With gobjRefrigerant
			.FlgRefprop = False
			gobjRar1.FlgRefprop = .FlgRefprop
			gobjRar2.FlgRefprop = .FlgRefprop
			gobjRar3.FlgRefprop = .FlgRefprop
			gobjRar4.FlgRefprop = .FlgRefprop
			gobjRar5.FlgRefprop = .FlgRefprop
		End With
		gflgRefprop = False
		' The related forms are closed only while this form is still visible. They are reached
		' through their My.Forms default instances.
		If Me.Visible = True Then
			My.Forms.frmRecipW.Close()
			My.Forms.CalroLio_SCREWW_frmStart.Close()
		End If
	End Sub
	
	''' <summary>
	''' Places the pop-up calculator at the right edge of txtRpm by adding the form, frame and box
	''' offsets. For example, 100 + 10 + 50 + 80 gives a gintInpCalRight of 240. modInpCalclator
	''' reads these globals and writes into txtRpm. txtRpm_Leave is then called so the entered speed
	''' goes through the same handling as when the user leaves the box.
	''' </summary>
	Private Sub lblRpm_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRpm.DoubleClick
		gintInpCalRight = Me.Left + fraComp.Left + txtRpm.Left + txtRpm.Width
		gintInpCalTop = Me.Top + fraComp.Top + txtRpm.Top
		modInpCalclator(txtRpm)
		txtRpm_Leave(txtRpm, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Same calculator placement for the required-RT box. After input it runs btnSelect_Click with
	''' _btnSelect_0, so a new required RT immediately triggers a model selection.
	''' </summary>
	Private Sub lblRquiredRT_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRquiredRT.DoubleClick
		gintInpCalRight = Me.Left + fraComp.Left + txtRequiredRT.Left + txtRequiredRT.Width
		gintInpCalTop = Me.Top + fraComp.Top + txtRequiredRT.Top
		modInpCalclator(txtRequiredRT)
		btnSelect_Click(_btnSelect_0, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Runs the full calculation grid. It clears selection and results, gets the repeat settings,
	''' optionally checks the model, fixes the units and cooler/booster state, then loops over
	''' speed, Tc, Te and load step. Each pass fills the on-screen inputs, calculates, stores one
	''' result row and refreshes the indicator labels. After the loops it writes the output and
	''' opens the detail results.
	''' </summary>
	Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click
		Dim intRpmCount, intTcCount, intTeCount, LoadCount As Short
		Dim intTmp, intRet As Short
		Dim strTmp As String = String.Empty
		Dim strRtUnit As String = String.Empty
		Dim strKwUnit As String = String.Empty
		Dim strPmUnit As String = String.Empty
		Dim strTmUnit As String = String.Empty
		Dim strTcUnit As String = String.Empty
		Dim strTeUnit As String = String.Empty
		Dim strPcUnit As String = String.Empty
		Dim strPeUnit As String = String.Empty
		Dim RpmS, TcS, TeS, RpmD, TcD, TeD As Single
		Dim RpmN, TcN, TeN, flgUnload As Short
		Dim LoadN, flgerr As Short
		
		' The wait cursor is set for the whole run and reset to Default on the cancel path and at
		' the end.
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		
		' Selection and results are disabled before any input changes, so stale results are never
		' shown beside new settings.
		Call frmSelectFalse() 'RIM001
		Call frmResultFalse() 'RIM002
		intRet = 0 'RIM007
		'UPGRADE_WARNING: frmRecipW.frmRecipW.cboTc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: frmRecipW.frmRecipW.cboTe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		modRepeatSetting(cboTc, cboTe, msngTc, msngTe, msngRpm, intRet, flgUnload, RpmS, RpmD, RpmN, TcS, TcD, TcN, TeS, TeD, TeN) 'RM00304
		' modRepeatSetting returns through ByRef the start (S), step (D) and count (N) for speed,
		' Tc and Te, along with flgUnload. When gflgCancel comes back False, the run stops before
		' anything is calculated.
		If gflgCancel = False Then
			System.Windows.Forms.Cursor.Current = Cursors.Default
			Exit Sub
		End If
		' The model check runs only while the protect menu item is unchecked. When it is checked,
		' the run proceeds without RcRefModelChk.
		If mnuProtect.Checked = False Then '***<-- Add 2001/06/25
			Call mnuCalc_Click_sS_RefModelChk(intRpmCount, intTcCount, intTeCount, LoadCount, strTmp, intTmp, strRtUnit, strKwUnit, strPmUnit, strTmUnit, strTcUnit, strTeUnit, strPcUnit, strPeUnit, RpmS, RpmD, RpmN, TcS, TcD, TcN, TeS, TeD, TeN, LoadN, intRet, flgUnload, flgerr)
			
			' A flgerr of 0 from the model check means the refrigerant/series/cylinder combination
			' was rejected, so nothing is calculated.
			If flgerr = 0 Then
				Exit Sub
			End If
		End If
		'Update by 001
		strRtUnit = Trim(cboRT.Text)
		' Unit texts are read once here, so every grid point below is formatted in the same units
		' even if a combo box changes later.
		strKwUnit = Trim(cboKW.Text)
		strTmUnit = Trim(cboTm.Text)
		strPmUnit = Trim(cboPm.Text)
		strTeUnit = Trim(cboTe.Text)
		strPeUnit = Trim(cboPe.Text)
		strTcUnit = Trim(cboTc.Text)
		strPcUnit = Trim(cboPc.Text)
		
		'OC Setting
		Call frmOilCoolerSetting()
		
		'Booster Setting
		If _mnuValve_1.Checked Then
			' The booster flag is the inverse of the _mnuValve_1 check mark: checked gives False,
			' unchecked gives True.
			mflgBooster = False
		Else
			mflgBooster = True
		End If
		
		' With unloading, load entry 0 from RcLoadEntry gives the number of load steps as text,
		' which Val converts. Without unloading, exactly one load step is run. The inner loop
		' still fetches entry 1 for it.
		If flgUnload = True Then
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar4 への オブジェクト objRar4 の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
			gobjRar4.RcLoadEntry(mstrRef, mstrSeri, mintCyl, 0, strTmp) '2000.12.8
			LoadN = Val(strTmp)
		Else
			LoadN = 1
		End If
		
		'Sys-2360
		intTmp = RpmN * TcN * TeN * LoadN
		' Both result arrays are sized to the product of the four counts. For example, RpmN = 3,
		' TcN = 2, TeN = 4 and LoadN = 1 gives 24, so rows 0 to 24 exist and this loop fills rows
		' 1 to 24. The product is computed in Short, so a grid above 32767 points raises an
		' overflow.
		ReDim msngResult(intTmp, 51)
		ReDim msngResultmsg(intTmp, 1)
		' The counter restarts at 0 and is incremented before each store, so the first result goes
		' to row 1.
		mintCalcCount = 0 'RIM007
		
		' Speeds step linearly from RpmS. For example, RpmS = 1000, RpmD = 200 and RpmN = 3 give
		' 1000, 1200 and 1400. A count of 0 skips the loops entirely, and the output is still
		' written.
		For intRpmCount = 0 To RpmN - 1 'RM00304
			msngRpm = RpmS + RpmD * intRpmCount
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.txtRpm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
			txtRpm.Text = Str(msngRpm)
			
			For intTcCount = 0 To TcN - 1 'RM00304
				' Condensing pressure is derived from the refrigerant and Tc through Zpres. Both
				' values are shown in the chosen units, because the calculation step below works
				' from the form's current values.
				msngTc = TcS + TcD * intTcCount
				'UPGRADE_WARNING: frmRecipW.frmRecipW.msngPc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				'UPGRADE_WARNING: Lineq.Lineq.Zpres の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				msngPc = gobjRefrigerant.Zpres((mstrRef), msngTc)
				'UPGRADE_WARNING: frmRecipW.frmRecipW.txtTc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcUnit, msngTc), "Off", strTcUnit)
				'UPGRADE_WARNING: frmRecipW.frmRecipW.txtPc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
				
				'UPGRADE_WARNING: frmRecipW.frmRecipW.TeN の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				For intTeCount = 0 To TeN - 1 'RM00304
					'UPGRADE_WARNING: frmRecipW.frmRecipW.msngTe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					msngTe = TeS + TeD * intTeCount
					'UPGRADE_WARNING: frmRecipW.frmRecipW.msngPe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					'UPGRADE_WARNING: Lineq.Lineq.Zpres の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					msngPe = gobjRefrigerant.Zpres((mstrRef), msngTe)
					'UPGRADE_WARNING: frmRecipW.frmRecipW.txtTe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeUnit, msngTe), "Off", strTeUnit)
					'UPGRADE_WARNING: frmRecipW.frmRecipW.txtPe の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
					
					' Load steps run from 1 to LoadN. Each step's entry text becomes both mintLoad
					' (through Val, so non-numeric text gives 0) and the visible cboLoad text.
					For LoadCount = 1 To LoadN
						'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar4 への オブジェクト gobjRar4.RcLoadEntry の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
						gobjRar4.RcLoadEntry(mstrRef, mstrSeri, mintCyl, LoadCount, strTmp) '2000.12.8
						mintLoad = Val(strTmp)
						cboLoad.Text = strTmp
						
						' The order is fixed: frmReplaceArray, then CompNidan on Inouts, then
						' frmReplaceValue. The values shown below (msngRT, msngKw, msngTm, msngPm)
						' are read only after all three have run for this point.
						Call frmReplaceArray()
						'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar1 への オブジェクト Inouts の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
						gobjRar1.CompNidan(Inouts) 'N-1301
						
						Call frmReplaceValue()
						
						' The row index equals the number of points calculated so far. Storing
						' before this increment would overwrite the previous row.
						mintCalcCount = mintCalcCount + 1            'RM00304
						Call frmResultArraySetting(mintCalcCount)
						
						'UPGRADE_WARNING: frmRecipW.frmRecipW.lblRTIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
						lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
						'UPGRADE_WARNING: UNIT の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
						'UPGRADE_WARNING: frmRecipW.frmRecipW.lblKwIndi の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
						lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKwUnit, msngKw), "Off", strKwUnit)
						' The indicator labels are overwritten on every pass, so after the loops
						' they show only the last grid point. The full set is in msngResult.
						lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTmUnit, msngTm), "Off", strTmUnit)
						lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPmUnit, msngPm), "Off", strPmUnit)
						lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
					Next LoadCount
				Next intTeCount
			Next intTcCount
		Next intRpmCount
		
		' Output and the detail view are produced once, after all grid points. DetailResultLoad
		' receives this form instance.
		Call frmResultFileOut()
		System.Windows.Forms.Cursor.Current = Cursors.Default
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.DetailResultLoad に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
		Call DetailResultLoad(Me)
	End Sub
	
	''' <summary>
	''' Checks the refrigerant, series and cylinder count against the init file through
	''' RcRefModelChk, which sets intflgerr. On 0, message 254 is shown only when gblnFlgRetrieve is
	''' set. Of the many ByRef parameters, only intflgerr is changed here.
	''' </summary>
	Public Sub mnuCalc_Click_sS_RefModelChk(ByRef intRpmCount As Short, ByRef intTcCount As Short, ByRef intTeCount As Short, ByRef intLoadCount As Short, ByRef strEntry As String, ByRef intTmp As Short, ByRef strRtUnit As String, ByRef strKwUnit As String, ByRef strPmUnit As String, ByRef strTmUnit As String, ByRef strTcUnit As String, ByRef strTeUnit As String, ByRef strPcUnit As String, ByRef strPeUnit As String, ByRef RpmS As Single, ByRef Rpmd As Single, ByRef RpmN As Short, ByRef TcS As Single, ByRef TcD As Single, ByRef TcN As Short, ByRef TeS As Single, ByRef TeD As Single, ByRef TeN As Short, ByRef LoadN As Short, ByRef intHorL As Short, ByRef flgUnload As Short, ByRef intflgerr As Short)
		
		gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intflgerr)
		If intflgerr = 0 Then
			If Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Keeps the check mark and gflgCalc in step. Other handlers in this form rerun cmdCalc_Click
	''' automatically only while gflgCalc is True.
	''' </summary>
	Public Sub mnuCbtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCbtn.Click
		
		If mnuCbtn.Checked = True Then
			mnuCbtn.Checked = False
			gflgCalc = False
		Else
			mnuCbtn.Checked = True
			gflgCalc = True
		End If
	End Sub
	
	
	''' <summary>
	''' modCoeffSetting updates msngEvCoeff and msngKwCoeff and the menu item. Results are cleared
	''' first because they no longer match the coefficients, then recalculated if automatic
	''' calculation is on.
	''' </summary>
	Public Sub mnuCoeff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCoeff.Click
		Call frmSelectFalse() 'RIM001
		Call frmResultFalse() 'RIM002
		Call modCoeffSetting(mnuCoeff, msngEvCoeff, msngKwCoeff)
		'UPGRADE_WARNING: frmRecipW.frmRecipW.cmdCalc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())
	End Sub
	''' <summary>
	''' A new customize dialog is created on each call and stored in the shared global, so the
	''' dialog never carries state from an earlier opening. Its item flags mirror this form's menus
	''' before it is shown modally.
	''' </summary>
	Public Sub MnuCustomize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnucustomize.Click
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'UPGRADE_WARNING: Lfmcompact.Lfmcompact の別の Form インスタンスを作成することを避けるには、'New Lfmcompact.Lfmcompact' を使用してください。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="72A4E4A9-CF15-4DBE-9EF3-4761ABED7286"' をクリックしてください。
		Common.basGlobal.dialogfrmCustomize = New Common.frmCustomize
		' The option B and C flags follow menu visibility, not check state.
		If mnuOptionB.Visible Then
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemB = True
		Else
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemB = False
		End If
		If mnuOptionC.Visible Then
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemC = True
		Else
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemC = False
		End If
		' The unit flag is inverted: a checked _mnuUnit_2 passes False, and an unchecked one
		' passes True.
		If _mnuUnit_2.Checked = True Then
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkMnuUnit = False
		Else
			Common.basGlobal.dialogfrmCustomize.mblnFlgChkMnuUnit = True
		End If
		Common.basGlobal.dialogfrmCustomize.SetRecipWCompStyle()
		
		Common.basGlobal.dialogfrmCustomize.TeType = 2 'Te Only
		Common.basGlobal.dialogfrmCustomize.ShowDialog()
		
		Me.Refresh()
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Resets input colours, then lets modDrPresSetting update the suction and discharge pressure
	''' drops and the Pc/Pe boxes. Outside select-model mode, modChkPd and modChkPs recheck
	''' discharge and suction against the model. Their last argument is the second digit of
	''' gintInitFile, for example 31 gives "1" and then 1, so gintInitFile needs at least two
	''' digits.
	''' </summary>
	Public Sub mnuDropPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDropPress.Click
		
		Call frmSelectFalse() 'RIM001
		Call frmResultFalse() 'RIM002
		'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
		Call frmTxtInitialize()
		
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modDrPresSetting に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
		Call modDrPresSetting(mnuDropPress, txtPc, txtPe, cboPc, cboPe, msngPe, msngPc, msngDrPs, msngDrPd) 'Update by 0000-31-09
		
		' In select-model mode no check or recalculation is done here. Results stay cleared until
		' the user selects again.
		If mnuSelectModel.Checked = False Then
			'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modChkPd に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
			modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1))) ' ADD 2000/05/13
			'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modChkPs に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
			modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1))) 'UPdate by 0000-31-09
			
			' Recalculates only when automatic calculation is on. Otherwise results stay cleared
			' after the pressure-drop change.
			If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' Toggles the check mark and the lblEdition visibility together, so the label is visible
	''' exactly when the item is checked.
	''' </summary>
	Public Sub mnuEdition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdition.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If mnuEdition.Checked = True Then
			mnuEdition.Checked = False
			'UPGRADE_WARNING: frmRecipW.frmRecipW.lblEdition の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
			lblEdition.Visible = False
		Else
			mnuEdition.Checked = True
			'UPGRADE_WARNING: frmRecipW.frmRecipW.lblEdition の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
			lblEdition.Visible = True
		End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Flips the check mark and rewrites the output. In select-model mode, modSelModelString parses
	''' the selected combo text into mstrSeri, mintCyl and msngRpm. If that yields "Select" or 0
	''' cylinders, nothing is written. After writing, series and cylinders are reset to "Select" and
	''' 0, so later handlers do not treat the parsed model as chosen.
	''' </summary>
	Public Sub mnuEv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEv.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If mnuEv.Checked = True Then
			mnuEv.Checked = False
		Else
			mnuEv.Checked = True
		End If
		
		If mnuSelectModel.Checked = True Then
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modSelModelString に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
			Call modSelModelString((cboSelectModel.Text), mstrSeri, mintCyl, msngRpm) ' ADD 0000-04-20 --->
			If mstrSeri = "Select" Or mintCyl = 0 Then
				Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
			
		Else 'ADD 0000-04-20 <---
			Call frmResultFileOut()
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Close raises FormClosed, which clears the refprop flags and closes the other forms. End then
	''' stops the whole application.
	''' </summary>
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		
		'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
		Me.Close()
		End
	End Sub
	''' <summary>
	''' Flips the gas cooler item and sets mflgGusCooler from it. The else branch assigns 0, which
	''' equals False. The cycle picture is redrawn, and msngShm and msngScm are shown as temperature
	''' differences in gstrTempUnit. A recalculation follows only when gflgCalc is True.
	''' </summary>
	Public Sub mnuGasCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGasCooler.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Call frmSelectFalse() 'RIM001
		Call frmResultFalse() 'RIM002
		
		If mnuGasCooler.Checked = True Then
			mnuGasCooler.Checked = False
		Else
			mnuGasCooler.Checked = True
		End If
		
		If mnuGasCooler.Checked = True Then
			mflgGusCooler = True
		Else
			mflgGusCooler = 0
		End If
		
		Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
		Me.Refresh()
		
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar3 への オブジェクト gobjRar3.RoundFormat の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: frmRecipW.frmRecipW.txtShm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar3 への オブジェクト gobjRar3.RoundFormat の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: frmRecipW.frmRecipW.txtScm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
		' ADD 2002.07.30
		' Re Calculate by change Cooler(Intをgasに)
		'UPGRADE_WARNING: frmRecipW.frmRecipW.cmdCalc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		' End Add
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Series SF, SFW and SFX are turned away with message 217 before any state changes. For the
	''' others, mstrSeri and mintCyl are copied to globals for the GD2 dialog. A checked item
	''' switches gblnFlgGD2 off. An unchecked item closes the default frmGD2 and shows it modally
	''' again, which can set gblnFlgGD2.
	''' </summary>
	Public Sub mnuGD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGD2.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If mstrSeri = "SF" Or mstrSeri = "SFW" Or mstrSeri = "SFX" Then
			If Common.basGlobal.gblnFlgRetrieve Then
				MsgBox(modWordReading(gstrMainWordFile, 217), MsgBoxStyle.OkOnly, "RECIPW")
			End If
			Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Sub
			
		End If
		Call frmSelectFalse() 'RIM001
		'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
		Call frmResultFalse() 'RIM002
		gstrSeri = mstrSeri
		gintCyl = mintCyl
		
		If mnuGD2.Checked = True Then
			gblnFlgGD2 = False
		Else
			If Common.basGlobal.gblnFlgRetrieve Then
				'UPGRADE_WARNING: Lfmcompact.Lfmcompact の既定インスタンスを作成しないようにする方法については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				My.Forms.frmGD2.Close()
				'UPGRADE_WARNING: Lfmcompact.Lfmcompact の既定インスタンスを作成しないようにする方法については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				My.Forms.frmGD2.ShowDialog()
			End If
		End If
		
		' The check mark is taken from gblnFlgGD2 rather than toggled, so it reflects whatever the
		' dialog decided, including when the dialog was not shown.
		If gblnFlgGD2 Then
			mnuGD2.Checked = True
		Else
			mnuGD2.Checked = False
		End If
		
		
		' Same select-model output pattern as in mnuEv_Click: parse, skip on "Select" or 0
		' cylinders, write, then reset series and cylinders.
		If mnuSelectModel.Checked = True Then
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modSelModelString に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
			Call modSelModelString((cboSelectModel.Text), mstrSeri, mintCyl, msngRpm) ' ADD 0000-04-20 --->
			If mstrSeri = "Select" Or mintCyl = 0 Then
				Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
			
		Else 'ADD 0000-04-20 <---
			Call frmResultFileOut()
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	''' <summary>
	''' Shows the common version dialog modally. The wait cursor covers only the dialog's loading.
	''' </summary>
	Public Sub mnuHelpVersionInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpVersionInfo.Click
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		'UPGRADE_WARNING: Lfmcompact.Lfmcompact の既定インスタンスを作成しないようにする方法については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		My.Forms.CalroLio_Common_frmVersion.ShowDialog()
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Sets gintInitFile to 31 before the init-file dialog, which is shown modally and disposed.
	''' modInitFileReading then updates lblEdition and returns a performance number. Values 0 to 4
	''' select the matching _mnuPerformance item through mnuPerformance_Click. Any other value
	''' leaves the performance selection unchanged.
	''' </summary>
	Public Sub mnuInitFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInitFile.Click
		
		Dim intPerformanceNum As Short
		
		Call frmSelectFalse() 'RIM001
		'UPGRADE_WARNING: フォームの既定インスタンスの破棄とその後再作成をしないようにしてください。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="7BA9D6F9-35DC-4BF9-AC4C-F50FC6132652"' をクリックしてください。
		Call frmResultFalse() 'RIM002
		gintInitFile = 31
		
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw の既定インスタンスを作成しないようにする方法については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		Dim frmIniFiledlg As New frmIniFile
		frmIniFiledlg.ShowDialog()
		frmIniFiledlg.Dispose()
		Call modInitFileReading(lblEdition, intPerformanceNum)
		If intPerformanceNum = 0 Then
			Call mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
		ElseIf intPerformanceNum = 1 Then 
			Call mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
		ElseIf intPerformanceNum = 2 Then 
			Call mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
		ElseIf intPerformanceNum = 3 Then 
			Call mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs())
		ElseIf intPerformanceNum = 4 Then 
			Call mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())
		End If
		
	End Sub
	
	''' <summary>
	''' Same flow as the gas cooler handler, applied to the intercooler flag: toggle, redraw, show
	''' msngShm and msngScm, then recalculate if gflgCalc is True.
	''' </summary>
	Public Sub mnuIntCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIntCooler.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Call frmSelectFalse() 'RIM001
		Call frmResultFalse() 'RIM002
		
		If mnuIntCooler.Checked = True Then
			mnuIntCooler.Checked = False
		Else
			mnuIntCooler.Checked = True
		End If
		
		If mnuIntCooler.Checked = True Then
			mflgIntCooler = True
		Else
			mflgIntCooler = False
		End If
		
		Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
		Me.Refresh()
		
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar3 への オブジェクト gobjRar3.RoundFormat の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: frmRecipW.frmRecipW.txtShm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
		'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.Rar3 への オブジェクト gobjRar3.RoundFormat の既定のプロパティの解決には、実行時の検索が必要です。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: frmRecipW.frmRecipW.txtScm の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
		' ADD 2002.07.30
		' Re Calculate by change Cooler(Intをgasに)
		'UPGRADE_WARNING: frmRecipW.frmRecipW.cmdCalc の既定プロパティを解決できませんでした。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		' End Add
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Stores the JHR choice as the text "on" or "off" rather than a Boolean, then rewrites the
	''' output with the same select-model pattern as mnuEv_Click.
	''' </summary>
	Public Sub mnuJHRf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJHRf.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If mnuJHRf.Checked = False Then
			mnuJHRf.Checked = True
			mstrJHR = "on"
		Else
			mnuJHRf.Checked = False
			mstrJHR = "off"
		End If
		' In select-model mode the output is written only for a parsed model, and series and
		' cylinders are reset afterwards.
		If mnuSelectModel.Checked = True Then
			'UPGRADE_WARNING: Lfmrecipw.Lfmrecipw.modSelModelString に frmRecipW.frmRecipW のインスタンスを渡す必要があるかもしれません。詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6929C1DA-75FA-4190-96F3-49C2F663E949"' をクリックしてください。
			Call modSelModelString((cboSelectModel.Text), mstrSeri, mintCyl, msngRpm) ' ADD 0000-04-20 --->
			If mstrSeri = "Select" Or mintCyl = 0 Then
				Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
		Else 'ADD 0000-04-20 <---
			Call frmResultFileOut()
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
End Class
End Namespace
