' Builds the text of a results file one row at a time: each Sub here appends a single labelled
' line to the running strTotal buffer that the caller passes in by reference. A row is made of a
' heading from modWordReading, a bracketed unit taken from a form-level unit string, and a value
' string from a chaining helper. Most rows chain a per-calculation result array, while DrPd
' converts and formats a single form field first. All the Subs share one identical ByRef parameter
' list, so the caller can invoke any of them with the same arguments, and each reads only a few of
' those arguments. Rows land in the file in the order the caller invokes these Subs, because each
' one appends at the end of strTotal.
#Region "Imports"
Imports VB = Microsoft.VisualBasic

Imports Newtone.ProtectKit.Win.Password
Imports System
Imports CalroLio.Common

#End Region

Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form

#Region "Output Data : Get DrPd Value"

    ''' <summary>
    ''' Writes the DrPd row. Unlike every other row in this file, its value comes from the scalar
    ''' form field msngDrPd rather than from a result array. It is converted and rounded here, then
    ''' passed to modChainStr together with mintCalcCount to form the value text. It reads strCRLF
    ''' and strTab, overwrites strItem and strValue, and extends strTotal. Because all three are
    ''' ByRef, the caller can see this row's heading and value after the call, until the next row
    ''' Sub overwrites them.
    ''' </summary>
    Public Sub frmResultFileOut_sDrPd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
 ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'DrPd
        strItem = modWordReading(gstrMainWordFile, 132)
        ' Converts msngDrPd into the pressure unit named by gstrPresUnit, then rounds and formats
        ' it in "Off" mode with that same unit. The same gstrPresUnit is used for the conversion,
        ' the formatting and the bracket in the row header. Because of that, the printed unit
        ' always matches the number. Changing only one of the three places would label a value
        ' with a unit it was not converted to.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngDrPd), "Off", gstrPresUnit)
        '----- [Changed] 12.February.2011 -----
        strValue = modChainStr(strValue, mintCalcCount)
        '----- [Changed] 12.February.2011 -----
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get VthH Value"

    ''' <summary>
    ''' Writes the VthH row from strVthH. Nothing is converted or rounded here: the array entries
    ''' are used as text that is already formatted. The unit in brackets is whatever gstrVolumeUnit
    ''' holds at the time of the call. If the array was filled in a different volume unit, the
    ''' heading and the numbers would disagree, so a unit change must refresh strVthH before this
    ''' Sub runs.
    ''' </summary>
    Public Sub frmResultFileOut_sVthH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'VthH
        strItem = modWordReading(gstrMainWordFile, 134)
        ' modChainStrArray turns the whole array into the value part of the row, with
        ' mintCalcCount passed along. How many entries appear, and how they are separated, is
        ' decided inside that helper, not here. The result is also left in strValue for the caller
        ' to inspect.
        strValue = modChainStrArray(strVthH, mintCalcCount)
        ' Example: with strTotal = "A", a heading "L", gstrVolumeUnit = "U" and a chained value
        ' "V", strTotal becomes "A" & strCRLF & "L" & strTab & "[U]V". Nothing is inserted between
        ' "]" and the value, so any spacing there must already be part of the chained string. If
        ' strTotal starts as Nothing, VB concatenation treats it as empty, and the buffer then
        ' begins with strCRLF.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get VthL Value"

    ''' <summary>
    ''' Writes the VthL row. It matches the VthH Sub except for its word index and its source array
    ''' strVthL. Because every row Sub builds its line with its own concatenation, a change to the
    ''' row layout must be repeated in each Sub to keep the file's rows uniform.
    ''' </summary>
    Public Sub frmResultFileOut_sVthL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'VthL
        strItem = modWordReading(gstrMainWordFile, 135)
        ' strVthL is an array reference passed through by reference, so this Sub reads the
        ' caller's own array in place rather than a private copy of it.
        strValue = modChainStrArray(strVthL, mintCalcCount)
        ' The header uses gstrVolumeUnit, the same unit string as the VthH, Qvd, Qvm and Qvs rows.
        ' Switching the volume unit therefore relabels all five rows together.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get Tm Value"

    ''' <summary>
    ''' Writes the Tm row, the first of four temperature rows here. The Tm, TsH, TdH and TdL Subs
    ''' differ only in their word index and source array, and all of them label their value with
    ''' gstrTempUnit.
    ''' </summary>
    Public Sub frmResultFileOut_sTm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Tm
        strItem = modWordReading(gstrMainWordFile, 136)
        ' This Sub has no separate branch for an empty strTm. It appends the row with its heading
        ' and unit around whatever text modChainStrArray returns for that case.
        strValue = modChainStrArray(strTm, mintCalcCount)
        ' Each row begins with strCRLF instead of ending with it. As a result, the buffer never
        ' ends in a line break after a row, and the caller's existing content sits directly before
        ' the first line break added.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get TsH Value"

    ''' <summary>
    ''' Writes the TsH row from strTsH, with the heading at word index 137. Like every row Sub here,
    ''' it returns nothing. Its output reaches the caller only through the ByRef strTotal, strItem
    ''' and strValue.
    ''' </summary>
    Public Sub frmResultFileOut_sTsH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'TsH
        strItem = modWordReading(gstrMainWordFile, 137)
        ' strValue is overwritten before strTotal is extended. That guarantees the value appended
        ' below is the one just chained, never a leftover from an earlier row Sub that shared the
        ' same strValue variable.
        strValue = modChainStrArray(strTsH, mintCalcCount)
        ' The bracket text is read from gstrTempUnit at call time. If the temperature unit changed
        ' between this call and the next temperature row, one file would carry mixed units.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get TdH Value"

    ''' <summary>
    ''' Writes the TdH row from strTdH. Its heading comes from index 139 of gstrMainWordFile through
    ''' modWordReading, and that index alone selects the heading. Cloning this Sub for a new row
    ''' therefore needs a new index as well as a new array.
    ''' </summary>
    Public Sub frmResultFileOut_sTdH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'TdH
        strItem = modWordReading(gstrMainWordFile, 139)
        ' Among the many arrays in the parameter list, this Sub reads only strTdH. Passing a
        ' different array in that position would change the numbers in this row but not its
        ' heading.
        strValue = modChainStrArray(strTdH, mintCalcCount)
        ' strTab separates the heading from the bracketed unit and the value. A reader of the file
        ' can therefore split each row at its first tab to separate the heading from the rest.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get TdL Value"

    ''' <summary>
    ''' Writes the TdL row, the last temperature row in this file, using word index 140 and the
    ''' strTdL array.
    ''' </summary>
    Public Sub frmResultFileOut_sTdL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'TdL
        strItem = modWordReading(gstrMainWordFile, 140)
        ' mintCalcCount is a form field read at call time, not a parameter. All rows written in
        ' one pass use the same count unless something changes it between calls.
        strValue = modChainStrArray(strTdL, mintCalcCount)
        ' Appends the TdL row directly after whatever the previous call left in strTotal. No blank
        ' line or section break is added between the temperature rows and the next row.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get Pm Value"

    ''' <summary>
    ''' Writes the Pm row. It uses gstrPresUnit like DrPd but, unlike DrPd, takes strPm as text that
    ''' is already formatted and does no conversion or rounding. strPm must therefore already be in
    ''' the pressure unit that gstrPresUnit names, or the header will be wrong.
    ''' </summary>
    Public Sub frmResultFileOut_sPm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Pm
        strItem = modWordReading(gstrMainWordFile, 141)
        ' Chains strPm against the same form-level mintCalcCount that the DrPd row passes to
        ' modChainStr. Both pressure rows are therefore built against one count.
        strValue = modChainStrArray(strPm, mintCalcCount)
        ' Example: with gstrPresUnit = "U" and a chained value "V", the appended text is strCRLF,
        ' the heading, strTab, then "[U]V". The unit goes inside brackets, with no gap before the
        ' value.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get Qvd Value"
    ''' <summary>
    ''' Writes the Qvd row from strQvd, with its heading read at word index 143 and the volume unit
    ''' in brackets. It follows the same three steps as the other array rows: read the heading,
    ''' chain the array, append to strTotal.
    ''' </summary>
    Public Sub frmResultFileOut_sQvd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Qvd
        strItem = modWordReading(gstrMainWordFile, 143)
        ' The chained strQvd text replaces strValue entirely. No part of the previous row's value
        ' carries over into this row.
        strValue = modChainStrArray(strQvd, mintCalcCount)
        ' The Qvd row shares gstrVolumeUnit with the other volume rows, so its numbers must be in
        ' that unit for the bracketed label to be accurate.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get Qvm Value"

    ''' <summary>
    ''' Writes the Qvm row from strQvm, with its heading at word index 144. Its layout is identical
    ''' to the Qvd and Qvs rows, so the three stay visually aligned in the output.
    ''' </summary>
    Public Sub frmResultFileOut_sQvm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Qvm
        strItem = modWordReading(gstrMainWordFile, 144)
        ' Chains strQvm using the same helper and count as the other array rows. Any difference in
        ' the number of values this row shows therefore comes from the array contents or the
        ' helper, not from this Sub.
        strValue = modChainStrArray(strQvm, mintCalcCount)
        ' Appends the Qvm row. Since the caller decides the call order, this row can appear before
        ' or after Qvd and Qvs depending on how the Subs are invoked.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get Qvs Value"

    ''' <summary>
    ''' Writes the Qvs row from strQvs, with its heading at word index 145. It is the last of the
    ''' volume rows in this file.
    ''' </summary>
    Public Sub frmResultFileOut_sQvs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Qvs
        strItem = modWordReading(gstrMainWordFile, 145)
        ' strValue now holds the chained strQvs text. A caller that reads strValue after this Sub
        ' returns sees this row's value, not the value of any earlier row.
        strValue = modChainStrArray(strQvs, mintCalcCount)
        ' Appends the Qvs row using gstrVolumeUnit. A change to that form-level string before this
        ' call changes the bracketed unit here, but it does not alter the strQvs numbers
        ' themselves.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub
#End Region

#Region "Output Data : Get GH Value"
    ''' <summary>
    ''' Writes the GH row from strGH. It is the only row in this file labelled with gstrWeightUnit,
    ''' so a weight-unit change affects this row alone.
    ''' </summary>
    Public Sub frmResultFileOut_sGH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String,
ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String,
 ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String,
 ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
 ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String,
 ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String,
 ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'GH
        strItem = modWordReading(gstrMainWordFile, 143)
        ' Chains strGH exactly as the other array rows do. Formatting, rounding and unit
        ' conversion are all expected to have happened before the array reached this Sub.
        strValue = modChainStrArray(strGH, mintCalcCount)
        ' Appends the GH row with the weight unit in brackets. As with every row here, the line
        ' starts with strCRLF and leaves strTotal without a trailing line break.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
    End Sub
#End Region

End Class
End Namespace
