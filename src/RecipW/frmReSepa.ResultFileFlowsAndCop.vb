Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the intermediate pressure row, taking its values from strPm and its unit from
    ''' gstrPresUnit. The parameter list is identical across all the row writers in this class, so
    ''' one argument list serves every call.
    ''' </summary>
    Sub frmResultFileOut_sPm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The row label is entry 141 of the main word file. Its wording changes with the language
        ' file, not here.
        strItem = modWordReading(gstrMainWordFile, 141)
        ' strItem and strValue are ByRef and are overwritten, not appended to. After the call the
        ' caller sees this row's label and value text, and earlier rows survive only inside
        ' strTotal.
        strValue = modChainStrArray(strPm, mintCalcCount)
        ' The line break is put before the row, not after it. The first row therefore starts on a
        ' new line after whatever strTotal already held, and strTotal ends with the last row's
        ' values and no trailing break.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a gas volume row from strQvd, with its unit from gstrVolumeUnit.
    ''' </summary>
    Sub frmResultFileOut_sQvd(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 143 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 143)
        ' mintCalcCount is not in the parameter list, so it is read from outside the method. Every
        ' row writer in this class passes that same value to modChainStrArray. Rows written in one
        ' run therefore all get the same count, as long as nothing changes it between calls.
        ' strQvd is passed ByRef but is only read here. The array goes straight to
        ' modChainStrArray, and the returned text replaces whatever strValue still held from the
        ' row written before.
        strValue = modChainStrArray(strQvd, mintCalcCount)
        ' The Qvd, Qvm and Qvs rows all take gstrVolumeUnit. Changing that setting relabels all
        ' three together, and their values must already be in that unit.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a gas volume row from strQvm, with its unit from gstrVolumeUnit.
    ''' </summary>
    Sub frmResultFileOut_sQvm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 144 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 144)
        ' strValue must be assigned before the next line reads it. If the two lines were swapped,
        ' this row would carry the previous row's value text under the Qvm label. For example,
        ' when this writer is called right after the Qvd writer, the row would show the Qvd
        ' values. The same order matters for strItem, which is also set before the append in every
        ' writer here.
        strValue = modChainStrArray(strQvm, mintCalcCount)
        ' Worked example: say strTotal holds "A", strItem is "L", strTab is a tab character,
        ' gstrVolumeUnit is "U" and strValue is "V". Then strTotal becomes "A", then strCRLF, then
        ' "L", a tab, "[U]V". Nothing is placed between the closing bracket and strValue. Any
        ' separator before the first value must therefore already be at the start of the text that
        ' modChainStrArray returned.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a gas volume row from strQvs, with its unit from gstrVolumeUnit.
    ''' </summary>
    Sub frmResultFileOut_sQvs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 145 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 145)
        ' The Qvd, Qvm and Qvs writers differ only in the source array and the label entry number.
        ' A new row copied from one of them needs both changed: the array argument here and the
        ' entry number in the modWordReading call above. If only one is changed, the new row
        ' repeats an existing row's label or its values.
        strValue = modChainStrArray(strQvs, mintCalcCount)
        ' strCRLF and strTab come from the caller, so both separators are chosen outside this
        ' method: the one between rows and the one between label and unit. An empty strCRLF would
        ' join this row to the end of the previous row on the same line. An empty strTab would put
        ' the bracketed unit directly after the label text with no gap.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a refrigerant flow row from strGH, with its unit from gstrWeightUnit.
    ''' </summary>
    Sub frmResultFileOut_sGH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 143 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 143)
        ' The label above reads entry 143, the same entry the Qvd writer reads. The GH and Qvd
        ' rows therefore carry identical label text, and in the output only the bracketed unit
        ' tells them apart. Editing entry 143 in the word file renames both rows at once. The same
        ' pairing holds for GM with Qvm on entry 144, and for GL with Qvs on entry 145.
        strValue = modChainStrArray(strGH, mintCalcCount)
        ' The GH, GM and GL rows all take gstrWeightUnit. Changing that setting relabels all three
        ' together, and their values must already be in that unit.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a refrigerant flow row from strGM, with its unit from gstrWeightUnit.
    ''' </summary>
    Sub frmResultFileOut_sGM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 144 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 144)
        ' Nothing in this writer checks that strGM holds any entries or that mintCalcCount fits
        ' within its bounds. What happens with an empty array, or with a count beyond its upper
        ' bound, is decided inside modChainStrArray and not here. The writer only forwards both
        ' values and stores whatever text comes back.
        strValue = modChainStrArray(strGM, mintCalcCount)
        ' This method has no error handling. If modWordReading or modChainStrArray raises an
        ' error, control leaves before this line runs, so strTotal keeps its earlier content with
        ' no partial GM row. If the failure comes from modChainStrArray, strItem has already been
        ' overwritten with the new label while strValue still holds the previous row's text.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a refrigerant flow row from strGL, with its unit from gstrWeightUnit.
    ''' </summary>
    Sub frmResultFileOut_sGL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 145 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 145)
        ' Each writer appends at the end of strTotal, and none of them inserts or reorders text.
        ' The position of the GL row in the output is therefore set entirely by the order in which
        ' the caller invokes the writers. Calling the GL writer twice appends a second identical
        ' row rather than replacing the first.
        strValue = modChainStrArray(strGL, mintCalcCount)
        ' If gstrWeightUnit is empty, the bracket pair is still written. The row then shows "[]"
        ' between the tab and the values, so the unit column is present even when the setting has
        ' no text.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends an oil heat rejection row from strOHRH, with its unit from gstrCapaUnit.
    ''' </summary>
    Sub frmResultFileOut_sOHRH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 147 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 147)
        ' The OHRH and OHRL writers read entries 147 and 148, so each of these two rows gets its
        ' own label. This differs from the volume and weight rows, which share label entries in
        ' pairs. The high and low arrays are read independently, and nothing here compares them or
        ' requires them to hold the same number of entries.
        strValue = modChainStrArray(strOHRH, mintCalcCount)
        ' The OHRH, OHRL and RTM rows all take gstrCapaUnit. Changing that setting relabels all
        ' three together, and their values must already be in that unit.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends an oil heat rejection row from strOHRL, with its unit from gstrCapaUnit.
    ''' </summary>
    Sub frmResultFileOut_sOHRL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 148 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 148)
        ' strOHRL, like every source array in these writers, is passed ByRef but never modified.
        ' The writers therefore do not affect each other's data and may be called in any order.
        ' The only values they change are strTotal, strItem and strValue.
        strValue = modChainStrArray(strOHRL, mintCalcCount)
        ' gstrCapaUnit is read at the moment this line runs, not stored when the output starts. If
        ' the setting changes between two writer calls in the same run, rows in one strTotal end
        ' up labelled with different units. The values may then no longer match their labels.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a capacity row from strRTM, with its unit from gstrCapaUnit.
    ''' </summary>
    Sub frmResultFileOut_sRTM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 149 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 149)
        ' strRTM goes through modChainStrArray with the same mintCalcCount as every other row. The
        ' label and unit parts of the line do not depend on the array at all. Any difference in
        ' how many filled entries strRTM holds compared with the other arrays therefore shows only
        ' in this row's value text.
        strValue = modChainStrArray(strRTM, mintCalcCount)
        ' Trace: starting with an empty strTotal, calling the OHRH writer and then this one gives
        ' strCRLF, the entry 147 label, a tab, the bracketed capacity unit and the OHRH values.
        ' That is followed by strCRLF, the entry 149 label, a tab, the same bracketed unit and the
        ' RTM values. Both rows carry the same unit text because both read gstrCapaUnit.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the efficiency row from strCOP. This is the only row here whose unit is fixed text
    ''' rather than a global setting.
    ''' </summary>
    Sub frmResultFileOut_sCOP(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label is entry 162 of the main word file.
        strItem = modWordReading(gstrMainWordFile, 162)
        ' The COP value text is built the same way as in every other writer, so the only
        ' difference is the unit part on the next line. A new row with no unit can be copied from
        ' this writer. A row whose unit should follow a global setting should be copied from one
        ' of the other writers instead, so that it picks up that setting.
        strValue = modChainStrArray(strCOP, mintCalcCount)
        ' The unit is written as the literal "[-]" for a dimensionless value, so switching the
        ' pressure, volume, weight or capacity unit never changes this row.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

    End Sub
End Class
End Namespace
