Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
	
	'****** Variable Part ******************************************************************
	
	'****************************************************************************************
	
	Public Sub frmResultFileOut_sValStrChng(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Count is passed ByRef, so when the loop ends the caller's variable holds mintCalcCount +
		' 1, or 1 when mintCalcCount is zero or less and nothing is filled. Every output array
		' must allow indexes up to mintCalcCount.
		For Count = 1 To mintCalcCount
			
			'運転状態
			strOpt(Count) = ""
			
			'1 Rt
			strRt(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 1)), "Off", gstrCapaUnit)
			
			'1 Rt
			strRtTon(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapatonUnit, msngResult(Count, 1)), "Off", gstrCapatonUnit)
			
			'1 Rt
			strRtTonJ(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapatonUnitJ, msngResult(Count, 1)), "Off", gstrCapatonUnitJ)
			
			'2 Power(kW)
			strKw(Count) = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngResult(Count, 2)), "Off", gstrPowerUnit)
			
			'3 Motor Speed(rpm)
			strRpm(Count) = Str(gobjRar3.RoundS(1, msngResult(Count, 3)))
			
			'4 Unload Rate(%)
			strUnload(Count) = gobjRar3.RoundFormat(msngResult(Count, 4), "Off", "%")
			
			'5 Condensing Temp.(C)
			strTc(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 5)), "Off", gstrTempUnit)
			
			'6 Evaporatng Temp.(C)
			strTe(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 6)), "Off", gstrTempUnit)
			
			'7 Suction Temp.(C)
			strTs(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 7)), "Off", gstrTempUnit)
			
			'8 Suction Pressure(MPa)
			strPs(Count) = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 8)), "Off", gstrPresUnit)
			
			'9 Discharge Pressure(MPa)
			strPd(Count) = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 9)), "Off", gstrPresUnit)
			
			' Columns 10 and 11 feed the high and low strings in that order, both in the
			' volume-flow unit.
			strVthH(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 10)), "Off", gstrVolumeUnit)
			
			strVthL(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 11)), "Off", gstrVolumeUnit)

            ' Column 12 is another temperature, so the result columns do not group by kind:
            ' temperatures sit in 5 to 7 and 12 to 15, and pressures in 8, 9 and 16. Each
            ' assignment reads its own column and writes its own array, so the order of these
            ' statements does not matter.
            strTm(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 12)), "Off", gstrTempUnit)

            ' Column 13 uses the same temperature conversion and unit string as strTc, strTe and
            ' strTs. A change to gstrTempUnit therefore moves all seven temperature columns
            ' together.
            strTsH(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 13)), "Off", gstrTempUnit)

            ' Column 14 fills the high discharge-temperature string before column 15 fills the low
            ' one. This is the reverse of the mass flows below, where the low value comes first.
            strTdH(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 14)), "Off", gstrTempUnit)

            ' Column 15 is the last temperature. Any new temperature column must also be converted
            ' with IndiUnitCh_Temp and labelled with gstrTempUnit, or its value and unit text will
            ' disagree.
            strTdL(Count) = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 15)), "Off", gstrTempUnit)

            ' Column 16 is a pressure, converted and labelled like strPs and strPd. The assignment
            ' sits after the temperatures only because it follows column order, not declaration
            ' order.
            strPm(Count) = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 16)), "Off", gstrPresUnit)

            ' Low, middle and high mass flows are read from columns 17, 18 and 19 in that order.
            strGL(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 17)), "Off", gstrWeightUnit)

            ' Column 18, the middle mass flow, is converted with the same weight routine and unit
            ' as strGL.
            strGM(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 18)), "Off", gstrWeightUnit)

            ' Column 19, the high mass flow, finishes the 17 to 19 run. Each of the three uses
            ' gstrWeightUnit for both the conversion and the unit text.
            strGH(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 19)), "Off", gstrWeightUnit)

            ' Column 20 feeds strOHR and column 21 feeds strRTM, both in the capacity unit.
            strOHR(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 20)), "Off", gstrCapaUnit)

            ' Column 21 is read after column 20, although strRTM comes before strOHR in the
            ' parameter list. The pairing of array and column is what matters, not the position of
            ' the argument.
            strRTM(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 21)), "Off", gstrCapaUnit)

            ' Efficiencies are stored as fractions and scaled here for display, for example 0.82
            ' becomes 82 %. Unload rate in column 4 is already a percentage and is not scaled.
            strEvH(Count) = gobjRar3.RoundFormat(msngResult(Count, 22) * 100.0, "Off", "%")

            ' Column 23 is scaled by 100 like column 22, so a stored 0.75 is passed to RoundFormat
            ' as 75 with "%" as its unit.
            strEvL(Count) = gobjRar3.RoundFormat(msngResult(Count, 23) * 100.0, "Off", "%")

            ' Columns 24 to 26 are three volume flows, all converted with
            ' IndiUnitCh_VolumeFlow_Vap and labelled with gstrVolumeUnit, the same unit as strVthH
            ' and strVthL.
            strQvs(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 24)), "Off", gstrVolumeUnit)

            ' Column 25 is the middle of the three volume flows that run from 24 to 26.
            strQvm(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 25)), "Off", gstrVolumeUnit)

            ' Column 26 closes the 24 to 26 volume-flow group.
            strQvd(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 26)), "Off", gstrVolumeUnit)

            ' COP is dimensionless, so it gets "-" as its unit label and no conversion.
            strCOP(Count) = gobjRar3.RoundFormat(msngResult(Count, 27), "Off", "-")

            ' Columns 28 and 29 are capacity values. They use gstrCapaUnit, the same unit as
            ' strRt, and not either of the ton units used for strRtTon and strRtTonJ.
            strRTIC(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 28)), "Off", gstrCapaUnit)

            ' Column 29 is the second value in the 28 and 29 capacity pair.
            strRTGC(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 29)), "Off", gstrCapaUnit)

            ' Columns 30 to 33 are four mass flows converted with modUnitChngWeight_Indi. They
            ' follow the same pattern as columns 17 to 19.
            strGmIc(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 30)), "Off", gstrWeightUnit)

            ' Column 31 uses the same weight conversion and unit as column 30.
            strGmGc(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 31)), "Off", gstrWeightUnit)

            ' Column 32 uses the same weight conversion and unit as column 30.
            strGmDxOc(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 32)), "Off", gstrWeightUnit)

            ' Column 33 is the last of the four mass flows that start at column 30.
            strGmSL(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 33)), "Off", gstrWeightUnit)

            ' Columns 34 to 37 are the volume-flow counterparts of the mass flows in columns 30 to
            ' 33, in the same order: Ic, Gc, DxOc, SL.
            strQvIc(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 34)), "Off", gstrVolumeUnit)

            ' Column 35 uses the same volume-flow conversion and unit as column 34.
            strQvGc(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 35)), "Off", gstrVolumeUnit)

            ' Column 36 uses the same volume-flow conversion and unit as column 34.
            strQvDxOc(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 36)), "Off", gstrVolumeUnit)

            ' Column 37 is the last volume flow in the 34 to 37 group.
            strQvSL(Count) = gobjRar3.RoundFormat(IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 37)), "Off", gstrVolumeUnit)

            ' Columns 38 to 43 are all torques and share the torque unit setting gstrTrqUnit.
            strTo(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 38)), "Off", gstrTrqUnit)

            ' Column 39 is converted with the same torque routine and unit as column 38.
            strTb(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 39)), "Off", gstrTrqUnit)

            ' Column 40 is converted with the same torque routine and unit as column 38.
            strToL(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 40)), "Off", gstrTrqUnit)

            ' Column 41 is converted with the same torque routine and unit as column 38.
            strTbL(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 41)), "Off", gstrTrqUnit)

            ' Column 42 is converted with the same torque routine and unit as column 38.
            strTu(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 42)), "Off", gstrTrqUnit)

            ' Column 43 is the last of the six torque columns.
            strTf(Count) = gobjRar3.RoundFormat(modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 43)), "Off", gstrTrqUnit)

            ' Column 44 is another capacity value in gstrCapaUnit. The loop then moves straight on
            ' to column 46 for oil consumption.
            strJHR(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 44)), "Off", gstrCapaUnit)

            ' Oil consumption is not unit-converted and is always shown in L/day, whatever units
            ' the user chose.
            strOilconsumption(Count) = gobjRar3.RoundFormat(msngResult(Count, 46), "Off", "L/day")

            ' Column 47 has its own unit setting, gstrGD2Unit, and its own conversion routine. It
            ' is not affected by the weight or torque units.
            strGD2(Count) = gobjRar3.RoundFormat(modUnitChngGD2_Indi(gstrGD2Unit, msngResult(Count, 47)), "Off", gstrGD2Unit)

            ' Oil carry-over after the separator is also shown in a fixed unit with no conversion.
            strOilaftersepa(Count) = gobjRar3.RoundFormat(msngResult(Count, 48), "Off", "ppmwt%")

            ' Column 49 is a capacity value shown in gstrCapaUnit, like columns 1 and 44.
            strRTh(Count) = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 49)), "Off", gstrCapaUnit)

            ' Columns 50 and 51 are dimensionless, like column 27. They are rounded with the "-"
            ' unit and are not converted.
            strCOPh(Count) = gobjRar3.RoundFormat(msngResult(Count, 50), "Off", "-")

            ' Column 51 is the last numeric column read in the loop. The flywheel string that
            ' follows comes from a separate array.
            strCOPt(Count) = gobjRar3.RoundFormat(msngResult(Count, 51), "Off", "-")

            ' The flywheel column takes message text from msngResultmsg, not a number from
            ' msngResult, so no rounding or unit change applies.
            strFlyWheel(Count) = msngResultmsg(Count, 1)

        Next Count
		
	End Sub
	
	''' <summary>
	''' Only the single case at index Count is marked. Unlike the fill loop, this does not iterate,
	''' so the caller must set Count first.
	''' </summary>
	Public Sub frmResultFileOut_sCalcResutNull(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' The operating-state text is blanked rather than set to strErr, unlike the value columns
		' below.
		strOpt(Count) = ""
		' strRtTonJ, strRpm, strUnload, strTc, strTe, strTs, strPs, strPm, strPd, strVthH,
		' strVthL, strJHR and strOilconsumption are not assigned here and keep whatever they held
		' before.
		strRt(Count) = strErr
		' The text written for a failed case is whatever the caller put in strErr. This routine
		' never builds error text itself.
		strRtTon(Count) = strErr
		' Power is marked as failed even though the motor speed from the same result row is left
		' as it was.
		strKw(Count) = strErr
		' Every one of the column 12 to 15 temperatures is marked, although the column 5 to 7
		' temperatures are not.
		strTm(Count) = strErr
		strTsH(Count) = strErr
		strTdH(Count) = strErr
		strTdL(Count) = strErr
		' The mass flows are marked high, middle, low. The fill loop writes them low, middle,
		' high, but each line is independent, so the order has no effect.
		strGH(Count) = strErr
		strGM(Count) = strErr
		strGL(Count) = strErr
		' strOHR is marked before strRTM, in the same order the fill loop uses.
		strOHR(Count) = strErr
		strRTM(Count) = strErr
		' strEvL is marked before strEvH here. As each array is written on its own, the order does
		' not matter.
		strEvL(Count) = strErr
		strEvH(Count) = strErr
		' All three volume flows from columns 24 to 26 are marked, unlike strVthH and strVthL.
		strQvs(Count) = strErr
		strQvm(Count) = strErr
		strQvd(Count) = strErr
		' COP gets strErr, so the "-" unit that the fill loop adds is absent for a failed case.
		strCOP(Count) = strErr
		' The capacity, mass-flow and volume-flow groups from columns 28 to 37 are all marked.
		strRTIC(Count) = strErr
		strRTGC(Count) = strErr
		strGmIc(Count) = strErr
		strGmGc(Count) = strErr
		strGmDxOc(Count) = strErr
		strGmSL(Count) = strErr
		strQvIc(Count) = strErr
		strQvGc(Count) = strErr
		strQvDxOc(Count) = strErr
		strQvSL(Count) = strErr
		' All six torque arrays are marked, so no torque value survives for a failed case.
		strTo(Count) = strErr
		strTb(Count) = strErr
		strToL(Count) = strErr
		strTbL(Count) = strErr
		strTu(Count) = strErr
		strTf(Count) = strErr
		' GD2 is marked, but oil consumption, which sits next to it in the fill order, is not.
		strGD2(Count) = strErr
		' In the fill loop this column holds message text from msngResultmsg. Here it is
		' overwritten with strErr.
		strFlyWheel(Count) = strErr
		' The oil-after-separator value is marked like the other fixed-unit columns that are not
		' converted.
		strOilaftersepa(Count) = strErr
		' The last three arrays are marked, so the columns 49 to 51 outputs also show strErr for
		' this case.
		strRTh(Count) = strErr
		strCOPh(Count) = strErr
		strCOPt(Count) = strErr
	End Sub
	
	''' <summary>
	''' Builds title text from the form's msngEvCoeff and msngKwCoeff fields. It takes the same long
	''' parameter list as the fill and failure routines, so one caller can pass a single set of
	''' variables to all three. strTotal is taken ByRef, so the caller's own variable is handed on
	''' to modTitlStrSetting. Nothing here reads or writes the result arrays or Count.
	''' </summary>
	Public Sub frmResultFileOut_sStrTitl(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Only the two coefficient fields and strTotal are passed on. The other parameters are
		' accepted but not used here.
		Call modTitlStrSetting(msngEvCoeff, msngKwCoeff, strTotal)
		
    End Sub
End Class
End Namespace
