' Moves the form's calculation state, plus a set of shared global flags and texts, to and from a
' flat string array with fixed slot positions. RecipwToProject resizes the array to 366 slots and
' blanks them all. It then writes each value with CStr into its own slot. ProjectToRecipw reads
' the same slots back with CSng, CShort, CBool or plain assignment. Both routines must keep the
' same index-to-variable map, so any new value needs a matching slot in each. Slots the map skips
' stay empty strings and are never read.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form

	' WOC Flags

	'Oil Flow

	'Calculated values

	Private Sub ProjectToRecipw(ByVal arrFileData() As String)

		' Expects an array of at least 366 elements, as RecipwToProject produces. A shorter array
		' raises IndexOutOfRangeException partway through, and every field before the failing slot
		' has already been overwritten by then. Numeric slots are parsed with the current culture,
		' and an empty or non-numeric string in any of them raises InvalidCastException.
		msngTc = CSng(arrFileData(0))
		msngTe = CSng(arrFileData(2))
		msngSh = CSng(arrFileData(3))
		msngSc = CSng(arrFileData(4))
		msngTs = CSng(arrFileData(9))
		' Slot 10 is read last, so its value is the one msngTs keeps. The writer puts the same
		' value into slots 9 and 10.
		msngTs = CSng(arrFileData(10))
		msngTd = CSng(arrFileData(12))
		msngToil = CSng(arrFileData(15))

		msngPd = CSng(arrFileData(17))
		msngPs = CSng(arrFileData(19))
		msngPe = CSng(arrFileData(20))

		msngDrPs = CSng(arrFileData(22))
		msngDrPd = CSng(arrFileData(23))

		msngEv = CSng(arrFileData(40))

		msngKw = CSng(arrFileData(45))

		msngRT = CSng(arrFileData(49))

		msngVTH = CSng(arrFileData(76))

		mstrRef = arrFileData(111)
		mstrSeri = arrFileData(115)

		' CShort raises OverflowException for values outside -32768 to 32767. Fractional text is
		' rounded to a whole number, with ties going to the even value.
		mintCyl = CShort(arrFileData(164))
		mintLoad = CShort(arrFileData(165))

		msngRpm = CSng(arrFileData(166))
		mstrModel = arrFileData(167)

		msngEvCoeff = CSng(arrFileData(168))
		msngKwCoeff = CSng(arrFileData(169))

		msngGcOut = CSng(arrFileData(170))
		msngShIn = CSng(arrFileData(171))

		' These flags are stored as Short numbers rather than Booleans, so their slots hold digits
		' instead of True or False.
		mflgWithOC = CShort(arrFileData(173))
		mflgDXOC = CShort(arrFileData(174))
		mflgWOC = CShort(arrFileData(175))
		mflgBooster = CShort(arrFileData(176))

		msngOHR = CSng(arrFileData(177))

		msngGL = CSng(arrFileData(178))

		msngQvs = CSng(arrFileData(179))
		msngQvd = CSng(arrFileData(180))

		msngCOP = CSng(arrFileData(181))

		gsngTo = CSng(arrFileData(182))
		gsngTb = CSng(arrFileData(183))
		gsngToL = CSng(arrFileData(184))
		gsngTbL = CSng(arrFileData(185))
		gsngTu = CSng(arrFileData(186))
		gsngTf = CSng(arrFileData(187))

		mflgTotalErr = CShort(arrFileData(188))
		mstrLimitMsg = arrFileData(189)

		' CBool accepts the True/False text that CStr writes for Booleans. It also accepts numeric
		' text, where zero gives False and any other number gives True.
		gblnFlgFatalErr = CBool(arrFileData(190))
		gintInitFile = CShort(arrFileData(191))
		' Assigns a shared global in another module, so loading changes the edition seen by every
		' reader of that global, not just this form.
		CalroLio.Common.basGlobal.gstrEdition = arrFileData(192)

		msngQmd = CSng(arrFileData(193))

		msngJHR = CSng(arrFileData(194))
		msngOilconsumption = CSng(arrFileData(195))
		msngGD2 = CSng(arrFileData(196))

		gflgFlyWheel = CShort(arrFileData(197))
		gstrFlyWheel = arrFileData(198)

		msngdTPinch = CSng(arrFileData(199))
		msngTwIn = CSng(arrFileData(200))
		msngTwOut = CSng(arrFileData(201))
		msngdTapro = CSng(arrFileData(202))


		msngRTh = CSng(arrFileData(203))

		msngCOPh = CSng(arrFileData(204))
		msngCOPt = CSng(arrFileData(205))

		gflgSuperCritical = CBool(arrFileData(206))
		gflgGCPinchTempInput = CBool(arrFileData(207))
		msngOilaftersepa = CSng(arrFileData(208))
		' The slot numbers jump from 208 to 251 and from 253 to 315. The slots in between are left
		' blank by the writer and ignored here.
		msngPc = CSng(arrFileData(251))
		gintRefpropFlg = CShort(arrFileData(252))

		gintRefpVer = CShort(arrFileData(253)) 'Added for REFPROP *94

		gblnFlgMnuDropPress = CBool(arrFileData(315))

		gblnFlgMnuGasCooler = CBool(arrFileData(316))
		gblnFlgMnuRTh = CBool(arrFileData(317))
		gblnFlgMnuJHRf = CBool(arrFileData(318))
		gblnFlgMnuGD2 = CBool(arrFileData(319))

		gintFlgOptType = CShort(arrFileData(320)) 'Oil cooler type
		gstrFlgFlyWheel = arrFileData(321)
		gsngFlgTxtTtlDeg = CSng(arrFileData(322))
		gintFlgSclShPc = CShort(arrFileData(323))

		gblnFlgMnuDetail = CBool(arrFileData(324))
		gblnFlgMnuProtect = CBool(arrFileData(325))
		gblnFlgMnuEv = CBool(arrFileData(326))
		gblnFlgMnuCoeff = CBool(arrFileData(327))
		gstrFlgTxtEvF = arrFileData(328)
		gstrTxtBKWF = arrFileData(329)

		gblnFlgMnuOldSeries = CBool(arrFileData(330))
		gintFlgMnuValve = CShort(arrFileData(331))
		gintFlgMnuPerformance = CShort(arrFileData(332))
		gblnFlgMnuEdition = CBool(arrFileData(333))
		gblnFlgMnuCbtn = CBool(arrFileData(334))

		gintFlgMnuOilCoolerType = CShort(arrFileData(335))

		gblnFlgOptiPd = CBool(arrFileData(336))
		gstrTxtTpinch = arrFileData(337)
		gstrTxtTapro = arrFileData(338)
		gstrTxtTWaterIn = arrFileData(339)
		gstrTWaterOut = arrFileData(340)

		gintRMnuUnit = CShort(arrFileData(341))
		gblnRMnuUSindi = CBool(arrFileData(342))
		gblnFlgRMnuSL = CBool(arrFileData(343))
		gblnFlgRMnuIntCooler = CBool(arrFileData(344))
		gblnFlgRMnuRef = CBool(arrFileData(345))
		gblnFlgRMnuRefprop = CBool(arrFileData(346))
		gblnFlgRMnuRefpropB = CBool(arrFileData(347))

		gblnfrmGD2 = CBool(arrFileData(348))
		gblnfrmGusCooler = CBool(arrFileData(349))
		gblnfrmOptionFactor = CBool(arrFileData(350))
		gblnfrmRstrq = CBool(arrFileData(351))
		gblnfrmShSetting = CBool(arrFileData(352))
		gblnFlgmnuSh = CBool(arrFileData(353))
		gblnFlgMnuSelectModel = CBool(arrFileData(354))
		gstrFlgTxtRequiredRT = arrFileData(355)
		gstrFlgcboRequiredRT = arrFileData(356)
		gstrFlgCboSelectModel = arrFileData(357)

		' The colour texts are copied as-is with no conversion, so any text, including an empty
		' string, loads without error.
		gstrFlgColorTxtPc = arrFileData(358)
		gstrFlgColorTxtSc = arrFileData(359)
		gstrFlgColorTxtTc = arrFileData(360)
		gstrFlgColorTxtShm = arrFileData(361)
		gstrFlgColorTxtSh = arrFileData(362)
		gstrFlgColorTxtTe = arrFileData(363)
		gstrFlgColorTxtPe = arrFileData(364)
		gstrFlgColorTxtScm = arrFileData(365)

	End Sub

	''' <summary>
	''' Builds the array from the current state. The parameter is ByRef and ReDim allocates a new
	''' array, so the caller's variable ends up pointing at a fresh 366-element array and whatever
	''' it held before is discarded.
	''' </summary>
	Private Sub RecipwToProject(ByRef arrFileData() As String)

		Dim LN As Integer
		ReDim arrFileData(365)
		' Each slot starts as an empty string rather than Nothing, so slots the map skips hold an
		' empty string.
		For LN = 0 To 365
			arrFileData(LN) = ""
		Next LN

		' CStr formats numbers with the current culture. This matches the parsing in
		' ProjectToRecipw only when both run under the same culture settings.
		arrFileData(0) = CStr(msngTc) 'Condensing temperature
		arrFileData(2) = CStr(msngTe) 'Evaporating temperature
		arrFileData(3) = CStr(msngSh) 'Superheat
		arrFileData(4) = CStr(msngSc) 'Subcooling
		' msngTs goes into both slot 9 and slot 10, so the two slots always carry the same text.
		arrFileData(9) = CStr(msngTs)
		arrFileData(10) = CStr(msngTs)
		arrFileData(12) = CStr(msngTd)
		arrFileData(15) = CStr(msngToil)
		arrFileData(17) = CStr(msngPd)
		arrFileData(19) = CStr(msngPs)

		arrFileData(20) = CStr(msngPe)
		arrFileData(22) = CStr(msngDrPs)
		arrFileData(23) = CStr(msngDrPd)

		arrFileData(40) = CStr(msngEv)

		arrFileData(45) = CStr(msngKw)

		arrFileData(49) = CStr(msngRT)

		arrFileData(76) = CStr(msngVTH)

		arrFileData(111) = CStr(mstrRef)
		arrFileData(115) = CStr(mstrSeri)
		arrFileData(164) = CStr(mintCyl)
		' Values from 65 to 67 inclusive are snapped to 66 before writing, and the field itself is
		' changed, so writing the array also alters the form's state. For example, 65 and 67
		' become 66, while 64 and 68 pass through unchanged. Both comparisons are always evaluated
		' because And does not short-circuit, which is harmless here.
		If mintLoad <= 67 And mintLoad >= 65 Then mintLoad = 66
		arrFileData(165) = CStr(mintLoad)
		arrFileData(166) = CStr(msngRpm)
		arrFileData(167) = CStr(mstrModel)

		arrFileData(168) = CStr(msngEvCoeff)
		arrFileData(169) = CStr(msngKwCoeff)

		arrFileData(170) = CStr(msngGcOut)
		arrFileData(171) = CStr(msngShIn)

		'WOC Flags
		arrFileData(173) = CStr(mflgWithOC)
		arrFileData(174) = CStr(mflgDXOC)
		arrFileData(175) = CStr(mflgWOC)
		arrFileData(176) = CStr(mflgBooster)

		arrFileData(177) = CStr(msngOHR)

		arrFileData(178) = CStr(msngGL)

		arrFileData(179) = CStr(msngQvs)
		arrFileData(180) = CStr(msngQvd)

		arrFileData(181) = CStr(msngCOP)

		arrFileData(182) = CStr(gsngTo)
		arrFileData(183) = CStr(gsngTb)
		arrFileData(184) = CStr(gsngToL)
		arrFileData(185) = CStr(gsngTbL)
		arrFileData(186) = CStr(gsngTu)
		arrFileData(187) = CStr(gsngTf)

		arrFileData(188) = CStr(mflgTotalErr)
		arrFileData(189) = CStr(mstrLimitMsg)

		' Booleans become the text True or False, which CBool reads back unchanged.
		arrFileData(190) = CStr(gblnFlgFatalErr)
		arrFileData(191) = CStr(gintInitFile)
		arrFileData(192) = CStr(CalroLio.Common.basGlobal.gstrEdition)

		arrFileData(193) = CStr(msngQmd)

		arrFileData(194) = CStr(msngJHR)
		arrFileData(195) = CStr(msngOilconsumption)
		arrFileData(196) = CStr(msngGD2)

		arrFileData(197) = CStr(gflgFlyWheel)
		arrFileData(198) = CStr(gstrFlyWheel)

		arrFileData(199) = CStr(msngdTPinch)
		arrFileData(200) = CStr(msngTwIn)
		arrFileData(201) = CStr(msngTwOut)
		arrFileData(202) = CStr(msngdTapro)

		arrFileData(203) = CStr(msngRTh)

		arrFileData(204) = CStr(msngCOPh)
		arrFileData(205) = CStr(msngCOPt)

		' These two Boolean globals are written as True or False text, while the Short flags
		' nearby are written as digits.
		arrFileData(206) = CStr(gflgSuperCritical)
		arrFileData(207) = CStr(gflgGCPinchTempInput)
		arrFileData(208) = CStr(msngOilaftersepa)
		' Slot 251 follows slot 208 directly, so slots 209 to 250 stay as the empty strings set by
		' the blanking loop.
		arrFileData(251) = CStr(msngPc)
		arrFileData(252) = CStr(gintRefpropFlg)
		arrFileData(253) = CStr(gintRefpVer) 'Added for REFPROP *94

		arrFileData(315) = CStr(gblnFlgMnuDropPress)
		arrFileData(316) = CStr(gblnFlgMnuGasCooler)
		arrFileData(317) = CStr(gblnFlgMnuRTh)
		arrFileData(318) = CStr(gblnFlgMnuJHRf)
		arrFileData(319) = CStr(gblnFlgMnuGD2)
		arrFileData(320) = CStr(gintFlgOptType) 'Oil cooler type

		arrFileData(321) = CStr(gstrFlgFlyWheel)
		arrFileData(322) = CStr(gsngFlgTxtTtlDeg)
		arrFileData(323) = CStr(gintFlgSclShPc)

		arrFileData(324) = CStr(gblnFlgMnuDetail)
		arrFileData(325) = CStr(gblnFlgMnuProtect)
		arrFileData(326) = CStr(gblnFlgMnuEv)
		arrFileData(327) = CStr(gblnFlgMnuCoeff)
		arrFileData(328) = CStr(gstrFlgTxtEvF)
		arrFileData(329) = CStr(gstrTxtBKWF)

		arrFileData(330) = CStr(gblnFlgMnuOldSeries)
		arrFileData(331) = CStr(gintFlgMnuValve)
		arrFileData(332) = CStr(gintFlgMnuPerformance)
		arrFileData(333) = CStr(gblnFlgMnuEdition)
		arrFileData(334) = CStr(gblnFlgMnuCbtn)

		arrFileData(335) = CStr(gintFlgMnuOilCoolerType)

		arrFileData(336) = CStr(gblnFlgOptiPd)
		arrFileData(337) = CStr(gstrTxtTpinch)
		arrFileData(338) = CStr(gstrTxtTapro)
		arrFileData(339) = CStr(gstrTxtTWaterIn)
		arrFileData(340) = CStr(gstrTWaterOut)

		arrFileData(341) = CStr(gintRMnuUnit)
		arrFileData(342) = CStr(gblnRMnuUSindi)
		arrFileData(343) = CStr(gblnFlgRMnuSL)
		arrFileData(344) = CStr(gblnFlgRMnuIntCooler)
		arrFileData(345) = CStr(gblnFlgRMnuRef)
		arrFileData(346) = CStr(gblnFlgRMnuRefprop)
		arrFileData(347) = CStr(gblnFlgRMnuRefpropB)

		arrFileData(348) = CStr(gblnfrmGD2)
		arrFileData(349) = CStr(gblnfrmGusCooler)
		arrFileData(350) = CStr(gblnfrmOptionFactor)
		arrFileData(351) = CStr(gblnfrmRstrq)
		arrFileData(352) = CStr(gblnfrmShSetting)
		arrFileData(353) = CStr(gblnFlgmnuSh)
		arrFileData(354) = CStr(gblnFlgMnuSelectModel)
		arrFileData(355) = CStr(gstrFlgTxtRequiredRT)
		arrFileData(356) = CStr(gstrFlgcboRequiredRT)
		arrFileData(357) = CStr(gstrFlgCboSelectModel)

		arrFileData(358) = CStr(gstrFlgColorTxtPc)
		arrFileData(359) = CStr(gstrFlgColorTxtSc)
		arrFileData(360) = CStr(gstrFlgColorTxtTc)
		arrFileData(361) = CStr(gstrFlgColorTxtShm)
		arrFileData(362) = CStr(gstrFlgColorTxtSh)
		arrFileData(363) = CStr(gstrFlgColorTxtTe)
		arrFileData(364) = CStr(gstrFlgColorTxtPe)
		' Slot 365 is the last index that ReDim allocates. Adding a value beyond it requires
		' raising the ReDim bound, the blanking loop's upper limit and the reader's indexes
		' together.
		arrFileData(365) = CStr(gstrFlgColorTxtScm)

	End Sub
End Class
End Namespace
