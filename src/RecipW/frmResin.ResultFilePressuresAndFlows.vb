' Builds a plain-text result report one row at a time by appending to the caller's strTotal. Each
' Sub handles one quantity and follows the same three steps: it reads a row label from
' gstrMainWordFile by a fixed index, builds the value text, and appends a line break, the label, a
' tab, the unit in square brackets and the value text. Most rows pass a string array that the
' caller has already filled to modChainStrArray. The rows for msngSc, msngDrPs and msngDrPd
' instead convert one form-level Single into the selected unit, format it with
' gobjRar3.RoundFormat and pass it to modChainStr. Every Sub takes the same long ByRef parameter
' list, so the caller decides which rows appear and in what order by choosing which Subs to call
' and in what sequence.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    '레진코드 계산
    'SHELL & TUBE------------------------------------------

    '------------------------------------------------------------------------------------------------
    'EvaluatorType(쉘)
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sSc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Unlike the array-based rows below, this row starts from the single form-level value
        ' msngSc rather than from a prepared string array. It reads the label at word index 124
        ' and leaves the label in the caller's strItem, because the parameter is ByRef.
        strItem = modWordReading(gstrMainWordFile, 124) ' Evaporating Temperature
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)
        ' The one formatted value is handed to modChainStr together with mintCalcCount, and the
        ' result overwrites strValue. mintCalcCount is the same count the array rows pass to
        ' modChainStrArray, so a scalar row is built against the same count as the array rows in
        ' the same report.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The row starts with strCRLF rather than ending with it, so even the first row added to
        ' an empty strTotal begins on a new line. For example, with strTotal = "A", label L,
        ' gstrTempUnit = "C" and value text V, the result is "A" & strCRLF & L & strTab & "[C]" &
        ' V. No separator is added between "]" and V beyond whatever the value text itself starts
        ' with.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue


    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sTs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Array-based row: strTs must already hold the suction temperature strings for this run
        ' before the call, because this Sub does no conversion or rounding of its own. It takes
        ' the label from word index 127.
        strItem = modWordReading(gstrMainWordFile, 127) ' Suction Temperature
        ' modChainStrArray receives the whole strTs array and mintCalcCount, and its result
        ' replaces strValue, which the caller also sees through ByRef.
        strValue = modChainStrArray(strTs, mintCalcCount)
        ' The bracketed unit is gstrTempUnit, the same unit used by the sSc row, so the strings in
        ' strTs are expected to be in that unit already. This line only prints the unit label and
        ' does not check it against the values.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sPs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Suction pressure row, using label index 129. Like the other array rows, it trusts strPs
        ' to be formatted already, so changing the pressure unit means regenerating strPs, not
        ' editing this Sub.
        strItem = modWordReading(gstrMainWordFile, 129) ' Suction Pressure
        ' The array is passed by reference to modChainStrArray and is only read here, so strPs
        ' keeps its contents for any later row or output that reuses it.
        strValue = modChainStrArray(strPs, mintCalcCount)
        ' The unit label comes from gstrPresUnit. The three pressure rows in this file (sPs, sPd
        ' and the scalar sDrPs/sDrPd rows) all bracket this same global, so they agree on the unit
        ' as long as it is not changed between calls.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue

    End Sub


    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sPd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Discharge pressure row, using label index 130, built in the same way as sPs but from
        ' strPd.
        strItem = modWordReading(gstrMainWordFile, 130) ' Discharge Pressure
        ' strPd is combined by modChainStrArray with the shared count mintCalcCount. If
        ' mintCalcCount does not match how strPd was filled, the mismatch shows up in this row's
        ' text, not here.
        strValue = modChainStrArray(strPd, mintCalcCount)
        ' The row is appended with the same CRLF, tab and bracketed-unit layout as the other rows,
        ' so every line of strTotal has the pattern label, tab, [unit], values.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'EvaluatorType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sDrPs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Scalar row using the form field msngDrPs and label index 131. The trailing comment reads
        ' DrOP, the same wording as the sDrPd row, but the two Subs read different indexes (131
        ' and 132), so they can carry different labels.
        strItem = modWordReading(gstrMainWordFile, 131) ' DrOP
        ' msngDrPs is a Single in the form's working units. IndiUnitCh_Pres converts it into
        ' gstrPresUnit before RoundFormat, which keeps this row in the same unit as the
        ' array-based pressure rows.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngDrPs), "Off", gstrPresUnit)
        ' As with sSc, the one formatted string is passed to modChainStr with mintCalcCount, so
        ' this scalar row is laid out against the same count as the array rows.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The bracketed unit is gstrPresUnit, the same variable passed to the conversion and
        ' formatting calls two lines above, so the label and the figure stay in step.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue


    End Sub

    '------------------------------------------------------------------------------------------------
    'EvaluatorType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sDrPd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Companion of sDrPs for msngDrPd, reading label index 132. Only the source field and the
        ' word index differ between the two Subs, so a change to one usually belongs in the other
        ' as well.
        strItem = modWordReading(gstrMainWordFile, 132) ' DrOP
        ' The value is converted into gstrPresUnit by IndiUnitCh_Pres and then rounded by
        ' RoundFormat with "Off" and the same unit, exactly as for msngDrPs.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngDrPd), "Off", gstrPresUnit)
        ' The converted and formatted value replaces strValue through modChainStr, with
        ' mintCalcCount controlling the call in the same way as for every other row in this file.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The row is appended to strTotal, so the order in which the caller invokes sDrPs and
        ' sDrPd decides which of the two lines comes first in the report.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue


    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sVth(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Array row for strVth, using label index 133. It is the first of the rows bracketed with
        ' gstrVolumeUnit; sQvs and sQvd use the same unit variable.
        strItem = modWordReading(gstrMainWordFile, 133) ' Theoretical per Flow Rate
        ' The strings in strVth are taken as they are. This Sub applies no volume conversion, so
        ' they must already be expressed in gstrVolumeUnit.
        strValue = modChainStrArray(strVth, mintCalcCount)
        ' Because the unit label comes from a global that is read at call time, changing
        ' gstrVolumeUnit after the arrays are built would relabel the figures without converting
        ' them.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sTd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Discharge temperature row, using label index 138 and the strTd array, laid out the same
        ' way as the suction temperature row sTs.
        strItem = modWordReading(gstrMainWordFile, 138) ' Discharge Temperature
        ' modChainStrArray combines strTd using mintCalcCount, and the result replaces the
        ' strValue left behind by any earlier row.
        strValue = modChainStrArray(strTd, mintCalcCount)
        ' The bracketed unit is gstrTempUnit, shared with sSc and sTs, so all three temperature
        ' rows print the same unit text.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sQvs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Suction volume row from strQvs. It reads word index 142, which is also the index sGL
        ' uses, so both rows carry the same label text and editing that entry changes both.
        strItem = modWordReading(gstrMainWordFile, 142) ' Suction Volume
        ' The strQvs strings go through modChainStrArray without any unit conversion, as in every
        ' array-based row here.
        strValue = modChainStrArray(strQvs, mintCalcCount)
        ' The row is bracketed with gstrVolumeUnit. The value strings in strQvs are expected to be
        ' in that unit already.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub


    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sQvd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Discharge volume row from strQvd. It reads word index 161, which sQmd also uses, so
        ' those two rows print identical labels.
        strItem = modWordReading(gstrMainWordFile, 161) ' Discharge Volume
        ' strQvd is combined with the shared count mintCalcCount, as the other volume rows do.
        strValue = modChainStrArray(strQvd, mintCalcCount)
        ' The row uses the volume unit, matching sVth and sQvs, and is appended after whatever
        ' rows the caller has already added.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub


    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sGL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Refrigerant flow row from strGL. It uses word index 142, the same index as sQvs, so its
        ' label is whatever text that entry holds, while its unit comes from gstrWeightUnit
        ' instead of the volume unit.
        strItem = modWordReading(gstrMainWordFile, 142) ' Refrigerant Flow Rate
        ' strGL is passed through modChainStrArray with mintCalcCount, and its entries are used as
        ' already formatted.
        strValue = modChainStrArray(strGL, mintCalcCount)
        ' gstrWeightUnit sets the bracketed label. This row and sQmd are the only rows in this
        ' file that use it.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'TwoStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sQmd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Flow row from strQmd, using word index 161, which it shares with sQvd. Both rows
        ' therefore get the same label, but this one is bracketed in the weight unit.
        strItem = modWordReading(gstrMainWordFile, 161) ' Refrigerant Flow Rate
        ' The strQmd array is combined in the same way as the other array rows, so its layout
        ' follows mintCalcCount.
        strValue = modChainStrArray(strQmd, mintCalcCount)
        ' The row is appended with gstrWeightUnit in brackets. Only the unit and the source array
        ' set it apart from sQvd.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    '------------------------------------------------------------------------------------------------
    'FourStageType
    '------------------------------------------------------------------------------------------------
    Sub frmResultFileOut_sOHR(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' Array row for strOHR, using label index 146. It is the only row in this file that uses
        ' gstrCapaUnit.
        strItem = modWordReading(gstrMainWordFile, 146) ' Refrigerating Capacity
        ' modChainStrArray builds the value text from strOHR with mintCalcCount. As with the other
        ' arrays, strOHR must already be filled in the capacity unit before the call.
        strValue = modChainStrArray(strOHR, mintCalcCount)
        ' The row is appended under gstrCapaUnit. Like every Sub here, it writes only strItem,
        ' strValue and strTotal, which leaves the row order entirely to the caller.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub


End Class

End Namespace
