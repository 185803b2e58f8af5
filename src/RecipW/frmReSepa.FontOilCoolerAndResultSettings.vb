' Sets up fonts, oil-cooler flags, stored results and the reset state of the result display for
' the separation form. frmOilCoolerSetting fills the high-stage and low-stage flag triples from
' gobjRar4.RcStdOcSetting for mstrRef. The oil cooler type menu can then override those triples,
' and the two DX flags are combined into mflgDXOC. frmResultArraySetting uses mflgNotCalc to
' decide whether one row of msngResult receives the current module-level values or zeros.
' frmResultFalse blanks the indicator texts and disables the result controls.
Option Strict Off
Option Explicit On

Imports CalroLio.Common
Imports CalroLio.Common.basGlobal

Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form

	'F_No11 油冷却を使用しない機種
	
	Private Sub frmFontSetting()
		
		' The form goes first, then each listed control one at a time; controls left off this
		' list, such as lblKwIndiH or cboKW, are not passed to modCtrlFontNameSizeChange here.
		Call modFrmFontNameSizeChange(Me)
		Call modCtrlFontNameSizeChange(lblEdition)
		Call modCtrlFontNameSizeChange(cmdCalc)
		Call modCtrlFontNameSizeChange(lblSpecial)
		Call modCtrlFontNameSizeChange(fraComp)
		Call modCtrlFontNameSizeChange(lblModelH)
		Call modCtrlFontNameSizeChange(lblModelL)
		Call modCtrlFontNameSizeChange(lblSeri)
		Call modCtrlFontNameSizeChange(lblCyl)
		Call modCtrlFontNameSizeChange(lblRpm)
		Call modCtrlFontNameSizeChange(lblLoad)
		Call modCtrlFontNameSizeChange(lblRef)
		Call modCtrlFontNameSizeChange(lblResult)
		Call modCtrlFontNameSizeChange(_lblIndiH_0)
		Call modCtrlFontNameSizeChange(_lblIndiH_1)
		Call modCtrlFontNameSizeChange(_lblIndiL_0)
		Call modCtrlFontNameSizeChange(_lblIndiL_1)
		
		Call modCtrlFontNameSizeChange(lblModel)
		Call modCtrlFontNameSizeChange(lblOc)
		Call modCtrlFontNameSizeChange(lblOcIndiH)
		Call modCtrlFontNameSizeChange(lblOcIndiL)
		Call modCtrlFontNameSizeChange(lblKW)
		Call modCtrlFontNameSizeChange(lblRT)
		Call modCtrlFontNameSizeChange(lblTm)
		Call modCtrlFontNameSizeChange(cboTm)
		Call modCtrlFontNameSizeChange(lblPm)
		Call modCtrlFontNameSizeChange(cmdPrint)
		Call modCtrlFontNameSizeChange(cmdIndi)
		
		' When the first four characters of gstrEdition are "Eusa", lblEdition keeps the font set
		' above. Otherwise it gets the data font, which is then rebuilt from itself with only the
		' style changed to Underline.
		If (Mid(gstrEdition, 1, 4) = "Eusa") Then
		Else
			lblEdition.Font = New Font(gstrFontDataName, gsngFontDataSize, FontStyle.Regular)
			lblEdition.Font = New Font(lblEdition.Font, FontStyle.Underline)
		End If
		
	End Sub
	Private Sub frmOilCoolerSetting()
		
		'油冷却器の仕様が、DXか否か、油冷却器を使用するか否かの状態をmflg???に格納する
		
		'段数高段データ
		Call gobjRar4.RcStdOcSetting(mstrRef, mstrSeriH, mflgwithOCH, mflgDXOCH, mflgWOCH)
		
		' These checks run after RcStdOcSetting, so a checked menu item overrides its result. If
		' both items are checked, _mnuOilCoolerType_2 runs last and wins (DX False, W True). If
		' neither is checked, the returned values stay.
		If _mnuOilCoolerType_1.Checked = True Then
			'段数が２段で油冷却器が有るモデルの時
			mflgwithOCH = True
			mflgDXOCH = True
			mflgWOCH = False
		End If
		If _mnuOilCoolerType_2.Checked = True Then
			'油冷却器が有り、DX以外のモデルの時
			mflgwithOCH = True
			mflgDXOCH = False
			mflgWOCH = True
		End If
		
		'段数低段データ
		Call gobjRar4.RcStdOcSetting(mstrRef, mstrSeriL, mflgwithOCL, mflgDXOCL, mflgWOCL)
		
		' Same override rules as the high stage, applied to the flags returned for mstrSeriL.
		If _mnuOilCoolerType_1.Checked = True Then
			'段数が２段で油冷却器が有るモデルの時
			mflgwithOCL = True
			mflgDXOCL = True
			mflgWOCL = False
		End If
		If _mnuOilCoolerType_2.Checked = True Then
			'油冷却器が有り、DX以外のモデルの時
			mflgwithOCL = True
			mflgDXOCL = False
			mflgWOCL = True
		End If
		
		'油冷却有無のコントロール用のフラグをセット
		If mflgDXOCH = True Or mflgDXOCL = True Then
			' True when either stage has a DX oil cooler; for example, high True and low False
			' gives True.
			mflgDXOC = True
		Else
			mflgDXOC = False
		End If
		
	End Sub
	
	''' <summary>
	''' Count is only read, as the row index, even though it is passed ByRef. The row and columns 1
	''' to 52 must exist in msngResult, and column 1 must exist in msngResultmsg.
	''' </summary>
	Private Sub frmResultArraySetting(ByRef Count As Short)
		' Row Count is filled from the current module-level values only when mflgNotCalc is True.
		' Column 1 of msngResultmsg holds mflgBooster.
		If mflgNotCalc = True Then
			msngResult(Count, 1) = msngRT
			msngResult(Count, 2) = msngKwH
			msngResult(Count, 3) = msngKwL
			msngResult(Count, 4) = msngRpmH
			msngResult(Count, 5) = msngRpmL
			msngResult(Count, 6) = mintLoadH
			msngResult(Count, 7) = mintLoadL
			msngResult(Count, 8) = msngTc
			msngResult(Count, 9) = msngTe
			msngResult(Count, 10) = msngTs
			msngResult(Count, 11) = msngPs
			msngResult(Count, 12) = msngPd
			msngResult(Count, 13) = msngVTHH
			msngResult(Count, 14) = msngVTHL
			msngResult(Count, 15) = msngTm
			msngResult(Count, 16) = msngT2S
			msngResult(Count, 17) = msngT2
			msngResult(Count, 18) = msngT2L
			msngResult(Count, 19) = msngPm
			msngResult(Count, 20) = msngGL
			msngResult(Count, 21) = msngGM
			msngResult(Count, 22) = msngGH
			msngResult(Count, 23) = msngOHRH
			msngResult(Count, 24) = msngOHRL
			msngResult(Count, 25) = msngRTM
			msngResult(Count, 26) = msngEvH
			msngResult(Count, 27) = msngEvL
			msngResult(Count, 28) = msngQvs
			msngResult(Count, 29) = msngQvm
			msngResult(Count, 30) = msngQvd
			msngResult(Count, 31) = msngCOP
			msngResult(Count, 32) = msngRTIC
			msngResult(Count, 33) = msngRTGC
			msngResult(Count, 34) = msngGmIc
			msngResult(Count, 35) = msngGmGc
			msngResult(Count, 36) = msngGmDxOcH
			msngResult(Count, 37) = msngGmDxOcL
			msngResult(Count, 38) = msngGmSL
			msngResult(Count, 39) = msngQvIc
			msngResult(Count, 40) = msngQvGc
			msngResult(Count, 41) = msngQvDxOcH
			msngResult(Count, 42) = msngQvDxOcL
			msngResult(Count, 43) = msngQvSL
			msngResult(Count, 44) = msngJHRH
			msngResult(Count, 45) = msngJHRL
			msngResult(Count, 46) = msngOilconsumptionH
			msngResult(Count, 47) = msngOilconsumptionL
			msngResult(Count, 48) = msngOilaftersepaH
			msngResult(Count, 49) = msngOilaftersepaL
			msngResult(Count, 50) = msngRTh
			msngResult(Count, 51) = msngCOPh
			msngResult(Count, 52) = msngCOPt
			msngResultmsg(Count, 1) = mflgBooster
		Else
			' Columns 1 to 52 and msngResultmsg are zeroed here.
			Dim intCol As Short
			For intCol = 1 To 52
				msngResult(Count, intCol) = 0
			Next intCol
			msngResultmsg(Count, 1) = 0
		End If
	End Sub
	
	''' <summary>
	''' Only the result-area labels, combo boxes, cmdPrint and cmdIndi are affected. Font settings,
	''' oil-cooler flags and msngResult are left unchanged.
	''' </summary>
	Private Sub frmResultFalse()

		_lblIndiH_0.Enabled = False
		_lblIndiH_1.Enabled = False
		_lblIndiL_0.Enabled = False
		_lblIndiL_1.Enabled = False

		lblModel.Enabled = False
		lblModelIndiH.Text = ""
		lblModelIndiL.Text = ""
		lblModelIndiH.Enabled = False
		lblModelIndiL.Enabled = False

		lblOc.Enabled = False
		lblOcIndiH.Enabled = False
		lblOcIndiL.Enabled = False
		lblOcIndiH.Text = ""
		lblOcIndiL.Text = ""

		lblKW.Enabled = False
		lblKwIndiH.Enabled = False
		lblKwIndiL.Enabled = False
		lblKwIndiH.Text = ""
		lblKwIndiL.Text = ""
		cboKW.Enabled = False

		lblRT.Enabled = False
		lblRTIndi.Enabled = False
		lblRTIndi.Text = ""
		cboRT.Enabled = False

		lblTm.Enabled = False
		lblTmIndi.Enabled = False
		lblTmIndi.Text = ""
		cboTm.Enabled = False

		lblPm.Enabled = False
		lblPmIndi.Enabled = False
		lblPmIndi.Text = ""
		cboPm.Enabled = False

		' Sets the Pm indicator's text colour back to black, whatever colour it had before.
		lblPmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0) 'Black

		cmdPrint.Enabled = False
		cmdIndi.Enabled = False

	End Sub
End Class
End Namespace
