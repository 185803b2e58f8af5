' Turns the numeric results of each calculation row into formatted text, and adds heading text to
' a report string that grows across calls. frmResultFileOut_sValStrChng reads row Count of the
' form-level matrix msngResult for each row from 1 to mintCalcCount. It converts each column into
' the user's chosen unit through the Common.basUnit helpers or the form's modUnitChng functions,
' rounds it with gobjRar3, and stores the text in the caller's matrix of the same row. The other
' two methods work only on the running text strTotal. frmResultFileOut_sTile appends to it, so the
' caller must set strTotal before calling.
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
    '----Result Table----

    Public Sub frmResultFileOut_sValStrChng(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Fills row Count of every output array for each Count from 1 to mintCalcCount. Slot 0 is
        ' never written. Each array needs an upper bound of at least mintCalcCount, and msngResult
        ' needs at least that many rows and columns 1 to 52. Count is passed ByRef, so the
        ' caller's variable is the loop counter. After a normal exit it holds mintCalcCount + 1.
        ' If mintCalcCount is below 1, the body never runs, no array is touched, and Count is left
        ' at 1.
        For Count = 1 To mintCalcCount
            ' Both option strings are reset to empty for every row, so values from an earlier run
            ' do not carry over.
            strOptH(Count) = ""
            strOptL(Count) = ""
            ' Column 1 is formatted three times, into the capacity unit, the ton unit and the ton
            ' unit J. The same number then shows in all three unit systems, and each RoundFormat
            ' call gets its own unit string to go with its converted value.
            strRt(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 1)), "Off", gstrCapaUnit)
            strRtTon(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapatonUnit, msngResult(Count, 1)), "Off", gstrCapatonUnit)
            strRtTonJ(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapatonUnitJ, msngResult(Count, 1)), "Off", gstrCapatonUnitJ)
            ' Columns 2 and 3 go through the form's own power conversion, modUnitChngPower_Indi,
            ' not a Common.basUnit helper. The unit string passed to RoundFormat must match the
            ' one used for the conversion.
            strKwH(Count) = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngResult(Count, 2)), "Off", gstrPowerUnit)
            strKwL(Count) = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngResult(Count, 3)), "Off", gstrPowerUnit)
            ' The speed columns skip unit conversion and RoundFormat. They are rounded by RoundS
            ' with argument 1, and the result goes through Str. Str puts a leading space before a
            ' value that is not negative, so these strings can start with a blank where the others
            ' may not.
            strRpmH(Count) = Str(gobjRar3.RoundS(1, msngResult(Count, 4)))
            strRpmL(Count) = Str(gobjRar3.RoundS(1, msngResult(Count, 5)))
            ' Columns 6 and 7 are passed straight to RoundFormat with a "%" label and no scaling.
            ' These two columns must already be stored as percentages. Compare them with columns
            ' 26 and 27 further down.
            strUnloadH(Count) = gobjRar3.RoundFormat(msngResult(Count, 6), "Off", "%")
            strUnloadL(Count) = gobjRar3.RoundFormat(msngResult(Count, 7), "Off", "%")
            ' Temperature columns 8, 9 and 10 use IndiUnitCh_Temp with gstrTempUnit. Columns 15 to
            ' 18 use the same pair.
            strTc(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 8)), "Off", gstrTempUnit)
            strTe(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 9)), "Off", gstrTempUnit)
            strTs(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 10)), "Off", gstrTempUnit)
            ' The pressure columns are not in array order. Ps comes from column 11 and Pd from
            ' column 12, but Pm comes from column 19 further down.
            strPs(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 11)), "Off", gstrPresUnit)
            strPd(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 12)), "Off", gstrPresUnit)
            ' Columns 13 and 14 are volume flows converted with IndiUnitCh_VolumeFlow_Vap. Columns
            ' 28 to 30 and 39 to 43 use the same helper and gstrVolumeUnit.
            strVthH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 13)), "Off", gstrVolumeUnit)
            strVthL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 14)), "Off", gstrVolumeUnit)
            strTm(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 15)), "Off", gstrTempUnit)
            strTsH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 16)), "Off", gstrTempUnit)
            strTdH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 17)), "Off", gstrTempUnit)
            strTdL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 18)), "Off", gstrTempUnit)
            strPm(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 19)), "Off", gstrPresUnit)
            ' The weight-flow arrays take their columns in reverse: GL from column 20, GM from 21,
            ' and GH from 22. The mapping depends on these column numbers, not on the order of the
            ' arrays.
            strGL(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 20)), "Off", gstrWeightUnit)
            strGM(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 21)), "Off", gstrWeightUnit)
            strGH(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 22)), "Off", gstrWeightUnit)
            ' Columns 23, 24 and 25 are heat values in gstrCapaUnit. The rest of the heat columns
            ' (32, 33, 44, 45 and 50) follow the same pattern.
            strOHRH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 23)), "Off", gstrCapaUnit)
            strOHRL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 24)), "Off", gstrCapaUnit)
            strRTM(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 25)), "Off", gstrCapaUnit)
            ' Columns 26 and 27 hold fractions and are scaled to percent before rounding. For
            ' example, a stored 0.82 becomes 82 and is then formatted with the "%" label. Columns
            ' 6 and 7 get no such scaling.
            strEvH(Count) = gobjRar3.RoundFormat(msngResult(Count, 26) * 100.0#, "Off", "%")
            strEvL(Count) = gobjRar3.RoundFormat(msngResult(Count, 27) * 100.0#, "Off", "%")
            strQvs(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 28)), "Off", gstrVolumeUnit)
            strQvm(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 29)), "Off", gstrVolumeUnit)
            strQvd(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 30)), "Off", gstrVolumeUnit)
            ' COP columns 31, 51 and 52 have no unit conversion and pass "-" as the unit label to
            ' RoundFormat.
            strCOP(Count) = gobjRar3.RoundFormat(msngResult(Count, 31), "Off", "-")
            strRTIC(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 32)), "Off", gstrCapaUnit)
            strRTGC(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 33)), "Off", gstrCapaUnit)
            ' Columns 34 to 38 are weights converted with modUnitChngWeight_Indi in
            ' gstrWeightUnit. They fill the Ic, Gc, DxOcH, DxOcL and SL arrays in that order.
            strGmIc(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 34)), "Off", gstrWeightUnit)
            strGmGc(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 35)), "Off", gstrWeightUnit)
            strGmDxOcH(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 36)), "Off", gstrWeightUnit)
            strGmDxOcL(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 37)), "Off", gstrWeightUnit)
            strGmSL(Count) = gobjRar3.RoundFormat(modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 38)), "Off", gstrWeightUnit)
            strQvIc(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 39)), "Off", gstrVolumeUnit)
            strQvGc(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 40)), "Off", gstrVolumeUnit)
            strQvDxOcH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 41)), "Off", gstrVolumeUnit)
            strQvDxOcL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 42)), "Off", gstrVolumeUnit)
            strQvSL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 43)), "Off", gstrVolumeUnit)
            strJHRH(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 44)), "Off", gstrCapaUnit)
            strJHRL(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 45)), "Off", gstrCapaUnit)
            ' Columns 46 and 47 go to RoundFormat with the fixed label "L/day" and no conversion.
            ' They must already be stored in that unit, and the user's unit settings do not change
            ' them.
            strOilconsumptionH(Count) = gobjRar3.RoundFormat(msngResult(Count, 46), "Off", "L/day")
            strOilconsumptionL(Count) = gobjRar3.RoundFormat(msngResult(Count, 47), "Off", "L/day")
            ' Columns 48 and 49 are also used as stored, with the fixed label "ppmwt%".
            strOilaftersepaH(Count) = gobjRar3.RoundFormat(msngResult(Count, 48), "Off", "ppmwt%")
            strOilaftersepaL(Count) = gobjRar3.RoundFormat(msngResult(Count, 49), "Off", "ppmwt%")
            strRTh(Count) = gobjRar3.RoundFormat(Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 50)), "Off", gstrCapaUnit)
            strCOPh(Count) = gobjRar3.RoundFormat(msngResult(Count, 51), "Off", "-")
            strCOPt(Count) = gobjRar3.RoundFormat(msngResult(Count, 52), "Off", "-")
            ' strBooster is the only array filled from msngResultmsg rather than msngResult. It
            ' takes column 1 of the same row, converted with CStr and not rounded or given a unit.
            strBooster(Count) = CStr(msngResultmsg(Count, 1))
        Next Count
    End Sub

    ''' <summary>
    ''' Gives the form's two coefficients, msngEvCoeff and msngKwCoeff, and the caller's running
    ''' text strTotal to basRECIPW.modTitlStrSetting. Of all the parameters, only strTotal is used
    ''' here.
    ''' </summary>
    Public Sub frmResultFileOut_sStrTitl(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' strTotal is handed on as the caller's variable. Whatever modTitlStrSetting does with it
        ' goes back through this method's ByRef parameter to the caller.
        basRECIPW.modTitlStrSetting(msngEvCoeff, msngKwCoeff, strTotal)
    End Sub

    ''' <summary>
    ''' Appends one heading line to strTotal and leaves that heading in strItem as well. Both are
    ''' ByRef, so the caller sees the new values in both.
    ''' </summary>
    Public Sub frmResultFileOut_sTile(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Entry 102 of the word file named by gstrMainWordFile is read through
        ' basRECIPW.modWordReading. The heading text comes from that file at run time.
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 102)
        ' strCRLF is added before the heading so that it starts after the existing text in
        ' strTotal. The separator is whatever the caller has put in strCRLF.
        strTotal = strTotal & strCRLF & strItem
    End Sub

End Class
End Namespace
