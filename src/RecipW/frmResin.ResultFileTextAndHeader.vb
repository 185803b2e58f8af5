' Turns the results of a set of calculation runs into text, and builds the header lines of a
' result file for the frmResin form. sValStrChng walks each run from 1 to mintCalcCount. It reads
' the numeric columns of msngResult, converts each value to the display unit chosen in a global
' unit string, and stores rounded strings in the caller's per-run arrays. sCalcResutNull replaces
' one run's computed fields with the error text strErr. The other methods add header pieces to the
' shared text strTotal, each after strCRLF, using labels read by number from gstrMainWordFile.
' Every method takes the same long ByRef parameter list, so the caller passes one set of variables
' to each and sees every change to strTotal, strItem, Count and the array elements.
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each array needs an upper bound of at least mintCalcCount, and msngResult needs at least 32
    ''' columns per run, because index Count and columns 1 to 32 are read unchecked. Element 0 of
    ''' the arrays is never written here. Most fields follow one pattern: convert the stored value
    ''' into the unit named by a global unit string, then round and format it with
    ''' gobjRar3.RoundFormat using that same string, so the number and its unit label come from one
    ''' setting.
    ''' </summary>
    Public Sub frmResultFileOut_sValStrChng(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Count is ByRef and is also the loop counter, so after a full loop the caller's Count is
        ' mintCalcCount + 1, for example 4 after three runs. If mintCalcCount is 0, the body is
        ' skipped and Count is left at 1.
        For Count = 1 To mintCalcCount

            ' Column 1 is formatted three times, once in each capacity unit (gstrCapaUnit,
            ' gstrCapatonUnit, gstrCapatonUnitJ), so the same capacity can be printed in any of
            ' them without recalculating.
            strRt(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 1)), "Off", gstrCapaUnit)
            strRtTon(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapatonUnit, msngResult(Count, 1)), "Off", gstrCapatonUnit)
            strRtTonJ(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapatonUnitJ, msngResult(Count, 1)), "Off", gstrCapatonUnitJ)
            ' Power, weight, torque and GD2 go through UNIT.modUnitChng*_Indi, while heat,
            ' temperature, pressure and volume flow go through BasUnit.IndiUnitCh_*. A new field
            ' should use the converter its quantity already uses here.
            strKw(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(gstrPowerUnit, msngResult(Count, 2)), "Off", gstrPowerUnit)

            ' Speed gets no unit conversion. RoundS rounds it with argument 1, and Str turns it
            ' into text, which adds a leading space before a non-negative number, so this column
            ' is formatted differently from the RoundFormat columns.
            strRpm(Count) = Str(gobjRar3.RoundS(1, msngResult(Count, 3)))

            ' Column 4 is already a percentage and is only rounded; column 14, by contrast, is
            ' scaled by 100.
            strUnload(Count) = gobjRar3.RoundFormat(msngResult(Count, 4), "Off", "%")

            ' Columns 5, 6 and 7 are absolute temperatures converted with gstrTempUnit; columns 11
            ' and 31 take the same path.
            strTc(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 5)), "Off", gstrTempUnit)
            strTe(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 6)), "Off", gstrTempUnit)
            strTs(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 7)), "Off", gstrTempUnit)

            ' Columns 8 and 9 are the two pressures, both shown in gstrPresUnit.
            strPs(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 8)), "Off", gstrPresUnit)
            strPd(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Pres(gstrPresUnit, msngResult(Count, 9)), "Off", gstrPresUnit)

            ' Column 10, like columns 15 and 16, goes through the vapour volume flow conversion in
            ' gstrVolumeUnit.
            strVth(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 10)), "Off", gstrVolumeUnit)

            strTd(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 11)), "Off", gstrTempUnit)

            ' Columns 12 and 17 share gstrWeightUnit.
            strGL(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 12)), "Off", gstrWeightUnit)

            strOHR(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 13)), "Off", gstrCapaUnit)

            ' Column 14 is stored as a fraction and multiplied by 100 before rounding, so 0.85 is
            ' written as 85 with the % label.
            strEv(Count) = gobjRar3.RoundFormat(msngResult(Count, 14) * 100.0, "Off", "%")

            strQvs(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 15)), "Off", gstrVolumeUnit)
            strQvd(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_VolumeFlow_Vap(gstrVolumeUnit, msngResult(Count, 16)), "Off", gstrVolumeUnit)

            strQmd(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngWeight_Indi(gstrWeightUnit, msngResult(Count, 17)), "Off", gstrWeightUnit)

            ' Columns 18, 29 and 30 are not converted, and "-" is passed as their unit label.
            strCOP(Count) = gobjRar3.RoundFormat(msngResult(Count, 18), "Off", "-")
            ' Columns 19 to 24 are six torque values, each converted with gstrTrqUnit.
            strTo(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 19)), "Off", gstrTrqUnit)
            strTb(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 20)), "Off", gstrTrqUnit)
            strToL(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 21)), "Off", gstrTrqUnit)
            strTbL(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 22)), "Off", gstrTrqUnit)
            strTu(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 23)), "Off", gstrTrqUnit)
            strTf(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngTrq_Indi(gstrTrqUnit, msngResult(Count, 24)), "Off", gstrTrqUnit)

            strJHR(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 25)), "Off", gstrCapaUnit)
            ' Oil consumption is written as stored and labelled L/day with no conversion, so
            ' column 26 must already hold that unit.
            strOilconsumption(Count) = gobjRar3.RoundFormat(msngResult(Count, 26), "Off", "L/day")
            strGD2(Count) = gobjRar3.RoundFormat(UNIT.modUnitChngGD2_Indi(gstrGD2Unit, msngResult(Count, 27)), "Off", gstrGD2Unit)
            strRTh(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Heat(gstrCapaUnit, msngResult(Count, 28)), "Off", gstrCapaUnit)

            strCOPh(Count) = gobjRar3.RoundFormat(msngResult(Count, 29), "Off", "-")
            strCOPt(Count) = gobjRar3.RoundFormat(msngResult(Count, 30), "Off", "-")

            '///////// 2010.03.08
            strGCOut(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, msngResult(Count, 31)), "Off", gstrTempUnit)

            ' These four fields come from globals, not msngResult, so every run gets the same
            ' text. Pinch and approach go through IndiUnitCh_dTemp, not the IndiUnitCh_Temp used
            ' for absolute temperatures; keep that split when editing.
            strTpinch(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_dTemp(gstrTempUnit, gsngdTPinch), "Off", gstrTempUnit)
            strTapro(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_dTemp(gstrTempUnit, gsngdTapro), "Off", gstrTempUnit)

            ' Water inlet and outlet temperatures use the absolute temperature conversion, as the
            ' msngResult temperatures do.
            strTwIn(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, gsngTwIn), "Off", gstrTempUnit)
            strTwOut(Count) = gobjRar3.RoundFormat(BasUnit.IndiUnitCh_Temp(gstrTempUnit, gsngTwOut), "Off", gstrTempUnit)
            ' Column 32 is not converted and carries the literal label ppmwt%.
            strOilaftersepa(Count) = gobjRar3.RoundFormat(msngResult(Count, 32), "Off", "ppmwt%")

            ' Columns 1 and 2 of msngResultmsg are copied straight into the booster and flywheel
            ' arrays, with no rounding or unit handling.
            strBooster(Count) = msngResultmsg(Count, 1)
            strFlyWheel(Count) = msngResultmsg(Count, 2)
        Next
    End Sub

    ''' <summary>
    ''' Only the run at index Count is changed, so the caller must set Count first. sValStrChng
    ''' rewrites every run up to mintCalcCount, so these error markers survive only if this runs
    ''' after it. strRtTonJ, strRpm, strUnload, strTc, strTe, strTs, strPs, strPd, strVth,
    ''' strTpinch, strTapro, strTwIn and strTwOut keep whatever they held.
    ''' </summary>
    Public Sub frmResultFileOut_sCalcResutNull(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByVal strFlyWheel() As String)

        ' strOpt is cleared to an empty string rather than set to strErr.
        strOpt(Count) = ""

        ' From here on, each listed result field is overwritten with strErr, whatever text it held
        ' before.
        strRt(Count) = strErr
        strRtTon(Count) = strErr
        strKw(Count) = strErr

        strTd(Count) = strErr
        strGL(Count) = strErr
        strOHR(Count) = strErr

        strEv(Count) = strErr

        strQvs(Count) = strErr
        strQvd(Count) = strErr

        strQmd(Count) = strErr

        strCOP(Count) = strErr
        strTo(Count) = strErr
        strTb(Count) = strErr
        strToL(Count) = strErr
        strTbL(Count) = strErr
        strTu(Count) = strErr
        strTf(Count) = strErr

        strJHR(Count) = strErr
        strOilconsumption(Count) = strErr
        strGD2(Count) = strErr
        strRTh(Count) = strErr
        strCOPh(Count) = strErr
        strCOPt(Count) = strErr
        strGCOut(Count) = strErr
        strOilaftersepa(Count) = strErr

        strBooster(Count) = strErr
        ' strFlyWheel is ByVal here, unlike in the other methods. An array is a reference type, so
        ' setting an element still changes the caller's array; only reassigning strFlyWheel itself
        ' would stay local.
        strFlyWheel(Count) = strErr
    End Sub

    '//RecipeW 와드 운전 제목 및 필수 운전 조건 Review Call'

    Public Sub frmResultFileOut_sStrTitl(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' strTotal is passed by reference together with msngEvCoeff and msngKwCoeff, so whatever
        ' modTitlStrSetting writes into it becomes part of the result text.
        Call modTitlStrSetting(msngEvCoeff, msngKwCoeff, strTotal)

    End Sub
    Public Sub frmResultFileOut_sTile(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label 100 is read from gstrMainWordFile; because strItem is ByRef, the caller still
        ' holds this label after the call.
        strItem = modWordReading(gstrMainWordFile, 100)
        ' Each header method puts strCRLF before its piece, not after, so the break separates the
        ' new piece from whatever strTotal already holds.
        strTotal = strTotal & strCRLF & strItem

    End Sub
    Public Sub frmResultFileOut_sVersion(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label 156 heads the version line.
        strItem = modWordReading(gstrMainWordFile, 156)
        ' The line is label, tab, gstrRecipwVersion, tab, gstrRecipwDate, so splitting it on
        ' strTab gives three fields.
        strTotal = strTotal & strCRLF & strItem & strTab & gstrRecipwVersion & strTab & gstrRecipwDate
    End Sub
    Public Sub frmResultFileOut_sStrData(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Adds the fixed marker <Data> on a new line without a label lookup, so it does not depend
        ' on the word file.
        strTotal = strTotal & strCRLF & "<Data>"
    End Sub
    Public Sub frmResultFileOut_sDate(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label 103 heads the date line.
        strItem = modWordReading(gstrMainWordFile, 103)
        ' DateString returns the current system date as text in month-day-year form, so this
        ' records when the text is built, not a stored calculation date.
        strTotal = strTotal & strCRLF & strItem & strTab & DateString
    End Sub

End Class
End Namespace
