' Builds a tab-separated result text one labelled row at a time by appending to the running string
' strTotal. Every routine takes the same long ByRef parameter list, so a caller can pass one set
' of arguments to each. Each routine reads a row label from gstrMainWordFile through
' modWordReading using a fixed index. It then builds a value part in one of two ways: from a
' per-case string array through modChainStrArray, or from a single form-level temperature through
' unit conversion, rounding and modChainStr. Finally it appends strCRLF, the label, strTab, a
' bracketed unit and the value part. The routines read shared state (mintCalcCount,
' gstrUnitSystem, gstrTempUnit, gobjRar3, form temperature fields and cooler menu items) that must
' be set beforehand, and because each call appends at the end, the caller's call order fixes the
' row order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ATLRar1071
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    'メニュー コントロールのオブジェクト定義をおこないます
    
#Region "表示・印刷・ＴＸＴファイル出力用サブルーチン"

    ''' <summary>
    ''' Appends the row for the array strRpmL, whose unit text depends on the unit system in use.
    ''' Like every routine here it returns nothing and works only through ByRef arguments. strTotal
    ''' grows by at most one row, and strItem and strValue are left holding this row's label and
    ''' value part. A caller that reuses those two variables between calls sees them overwritten.
    ''' </summary>
    Public Sub frmResultFileOut_sLrpm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                      ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                      ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                      ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                      ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                      ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                      ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                      ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                      ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                      ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                      ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                      ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                      ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                      ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                      ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                      ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                      ByRef strCOP() As String, _
                                      ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                      ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                      ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                      ByRef strGmSL() As String, _
                                      ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                      ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                      ByRef strQvSL() As String, _
                                      ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                      ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                      ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                      ByRef strEvH() As String, ByRef strEvL() As String, _
                                      ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' The caption comes from entry 115 of the word file named by gstrMainWordFile. Changing
        ' the index changes only the caption, not the value part or the unit text.
        strItem = modWordReading(gstrMainWordFile, 115)
        ' The value part is derived from the whole strRpmL array together with mintCalcCount, so
        ' the array is expected to hold entries for every case that count covers. It is built
        ' once, before the unit is chosen, and the same text is reused by whichever branch runs.
        strValue = modChainStrArray(strRpmL, mintCalcCount)
        ' Only the bracketed unit differs between branches. For example, gstrUnitSystem = "FI"
        ' appends strCRLF, the label, strTab, "[Rpm]" and the value part, while "SI" or "GI"
        ' writes "[min-1]" in the same position. If gstrUnitSystem holds any other value, no Case
        ' matches and strTotal is left unchanged, even though strItem and strValue have already
        ' been overwritten above.
        Select Case gstrUnitSystem
            Case "SI"
                ' Nothing is inserted between the closing bracket and strValue, so any spacing
                ' between the unit and the values must come from the value part itself.
                strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
            Case "GI"
                strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
            ' FI is the only system here with different unit text. The strings in strRpmL are not
            ' converted on any branch, so they are written exactly as stored whichever label is
            ' chosen.
            Case "FI"
                strTotal = strTotal & strCRLF & strItem & strTab & "[Rpm]" & strValue
        End Select
    End Sub

    ''' <summary>
    ''' Appends the row for the array strUnloadH under label entry 117 with a fixed "[%]" unit. The
    ''' unit does not depend on gstrUnitSystem or gstrTempUnit, so unlike the speed row this one is
    ''' appended on every call. The value part reaches strTotal unchanged from the form it has in
    ''' the array.
    ''' </summary>
    Public Sub frmResultFileOut_sHunload(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                      ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                      ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                      ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                      ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                      ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                      ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                      ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                      ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                      ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                      ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                      ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                      ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                      ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                      ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                      ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                      ByRef strCOP() As String, _
                                      ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                      ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                      ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                      ByRef strGmSL() As String, _
                                      ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                      ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                      ByRef strQvSL() As String, _
                                      ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                      ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                      ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                      ByRef strEvH() As String, ByRef strEvL() As String, _
                                      ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '単効用容量増量制御
        '高段
        strItem = modWordReading(gstrMainWordFile, 117)
        ' The strings in strUnloadH go to modChainStrArray as stored, with no conversion or
        ' rounding here, so any number formatting must already be present in the array.
        ' mintCalcCount decides how many cases the value part covers.
        strValue = modChainStrArray(strUnloadH, mintCalcCount)
        ' The row shape matches the other rows: line break first, then caption, tab, unit and
        ' values. Because the break comes before each row, strTotal does not end with a break
        ' added by these routines.
        strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

    End Sub

    ''' <summary>
    ''' Companion to the strUnloadH routine. It is identical except that it reads strUnloadL and
    ''' label entry 118. The two rows appear in whatever order the caller invokes the two routines,
    ''' not in the order their label indices suggest.
    ''' </summary>
    Public Sub frmResultFileOut_sLunload(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                      ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                      ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                      ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                      ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                      ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                      ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                      ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                      ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                      ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                      ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                      ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                      ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                      ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                      ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                      ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                      ByRef strCOP() As String, _
                                      ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                      ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                      ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                      ByRef strGmSL() As String, _
                                      ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                      ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                      ByRef strQvSL() As String, _
                                      ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                      ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                      ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                      ByRef strEvH() As String, ByRef strEvL() As String, _
                                      ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)


        '単効用容量増量制御
        strItem = modWordReading(gstrMainWordFile, 118)
        ' mintCalcCount is passed unchanged. This row covers the same number of cases as every
        ' other row built in the same sequence, as long as the count is not changed between calls.
        strValue = modChainStrArray(strUnloadL, mintCalcCount)
        ' The unit is again the fixed "[%]". No branch depends on gstrUnitSystem, so strTotal
        ' always grows by exactly one row here.
        strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the row for the array strTc under label entry 119. The unit text is read from
    ''' gstrTempUnit at call time rather than fixed, so changing the temperature unit setting
    ''' relabels this row without any change here.
    ''' </summary>
    Public Sub frmResultFileOut_sTc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                    ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                    ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                    ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                    ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                    ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                    ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                    ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                    ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                    ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                    ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                    ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                    ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                    ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                    ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                    ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                    ByRef strCOP() As String, _
                                    ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                    ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                    ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                    ByRef strGmSL() As String, _
                                    ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                    ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                    ByRef strQvSL() As String, _
                                    ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                    ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                    ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                    ByRef strEvH() As String, ByRef strEvL() As String, _
                                    ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        '凝縮温度
        '高段
        strItem = modWordReading(gstrMainWordFile, 119)
        ' The strings in strTc are used as stored; gstrTempUnit only labels them. The array must
        ' therefore already hold values expressed in the unit that gstrTempUnit names when this
        ' routine runs.
        strValue = modChainStrArray(strTc, mintCalcCount)
        ' The bracket text is exactly the current gstrTempUnit. Every temperature row in this file
        ' builds its label the same way, so all of them change unit label together.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Same pattern as the strTc routine but reads the array strTe and label entry 120. Its row
    ''' appears wherever the caller places this call relative to the others.
    ''' </summary>
    Public Sub frmResultFileOut_sTe(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                    ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                    ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                    ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                    ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                    ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                    ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                    ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                    ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                    ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                    ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                    ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                    ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                    ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                    ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                    ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                    ByRef strCOP() As String, _
                                    ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                    ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                    ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                    ByRef strGmSL() As String, _
                                    ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                    ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                    ByRef strQvSL() As String, _
                                    ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                    ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                    ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                    ByRef strEvH() As String, ByRef strEvL() As String, _
                                    ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        '蒸発温度
        '高段
        strItem = modWordReading(gstrMainWordFile, 120)
        ' As with strTc, the array strings pass through without conversion, so they must already
        ' be in the unit that gstrTempUnit names.
        strValue = modChainStrArray(strTe, mintCalcCount)
        ' Only strTotal is extended. strItem and strValue keep this row's caption and value part
        ' and are available to the caller after return.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub


    ''' <summary>
    ''' Appends a temperature row built from the single form-level value msngSh instead of a
    ''' per-case array, under label entry 122. The one number is converted, rounded to text, and
    ''' then passed with mintCalcCount to modChainStr. The whole value part therefore derives from
    ''' that single formatted string.
    ''' </summary>
    Public Sub frmResultFileOut_sSh(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                    ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                    ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                    ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                    ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                    ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                    ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                    ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                    ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                    ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                    ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                    ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                    ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                    ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                    ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                    ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                    ByRef strCOP() As String, _
                                    ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                    ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                    ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                    ByRef strGmSL() As String, _
                                    ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                    ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                    ByRef strQvSL() As String, _
                                    ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                    ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                    ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                    ByRef strEvH() As String, ByRef strEvL() As String, _
                                    ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '空気スプレー温度出口
        strItem = modWordReading(gstrMainWordFile, 122)
        ' Two steps in a required order: IndiUnitCh_dTemp converts msngSh into the unit named by
        ' gstrTempUnit, then gobjRar3.RoundFormat turns the converted number into text for that
        ' unit using the "Off" argument. Conversion has to come first because the formatted result
        ' is a string and is not converted again.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
        ' strValue is both input and output here. The single formatted temperature is expanded
        ' into the value part for mintCalcCount cases, so it can be appended the same way as the
        ' array-based rows.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The continuation only splits the expression. The row has the same layout as the other
        ' temperature rows: strCRLF, caption, strTab, bracketed gstrTempUnit, then the value part.
        strTotal = strTotal & strCRLF & strItem & strTab _
                            & "[" & gstrTempUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the row for the form-level value msngShm under label entry 123. It writes a dash
    ''' instead of the temperature when neither cooler option is checked in the menu. The unit label
    ''' is written in both cases.
    ''' </summary>
    Public Sub frmResultFileOut_sShM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                     ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                     ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                     ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                     ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                     ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                     ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                     ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                     ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                     ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                     ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                     ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                     ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                     ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                     ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                     ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                     ByRef strCOP() As String, _
                                     ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                     ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                     ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                     ByRef strGmSL() As String, _
                                     ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                     ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                     ByRef strQvSL() As String, _
                                     ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                     ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                     ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                     ByRef strEvH() As String, ByRef strEvL() As String, _
                                     ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        '空気スプレー温度出口上流
        strItem = modWordReading(gstrMainWordFile, 123)
        ' The conversion and rounding run on every call, even when the check below will discard
        ' the result. This keeps the formatting path identical to the msngSh row.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
        ' The temperature is kept if at least one of mnuGasCooler or mnuIntCooler is checked.
        ' Example: gas cooler checked and intercooler unchecked gives False And True = False, so
        ' the formatted value stays. Both unchecked gives True And True = True, so strValue
        ' becomes "-". And does not short-circuit, so both Checked properties are read every time.
        If mnuGasCooler.Checked = False And mnuIntCooler.Checked = False Then
            strValue = "-"
        End If
        ' The dash replaces the value before modChainStr runs. The placeholder therefore goes
        ' through the same expansion for mintCalcCount cases that a real temperature would.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The bracketed gstrTempUnit is still written when the value is a dash, so the row keeps
        ' its caption and unit column in either case.
        strTotal = strTotal & strCRLF & strItem & strTab _
                            & "[" & gstrTempUnit & "]" & strValue

    End Sub
    ''' <summary>
    ''' Appends the row for the form-level value msngScm under label entry 125. The value depends on
    ''' one menu item only: it is shown when mnuIntCooler is checked and replaced by a dash
    ''' otherwise.
    ''' </summary>
    Public Sub frmResultFileOut_sScM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                     ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                     ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                     ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                     ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                     ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                     ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                     ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                     ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                     ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                     ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                     ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                     ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                     ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                     ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                     ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                     ByRef strCOP() As String, _
                                     ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                     ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                     ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                     ByRef strGmSL() As String, _
                                     ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                     ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                     ByRef strQvSL() As String, _
                                     ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                     ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                     ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                     ByRef strEvH() As String, ByRef strEvL() As String, _
                                     ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        '中間冷却器冷却水出口
        strItem = modWordReading(gstrMainWordFile, 125)
        ' Conversion to gstrTempUnit and rounding mirror the other scalar temperature rows. They
        ' run whether or not the result is replaced afterwards.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
        ' Unlike the msngShm row, mnuGasCooler is not consulted. With the gas cooler checked and
        ' the intercooler unchecked, this row prints "-" while the msngShm row prints a
        ' temperature.
        If mnuIntCooler.Checked = False Then
            strValue = "-"
        End If
        ' As in the msngShm row, the placeholder is set before expansion, so it passes through
        ' modChainStr exactly like a formatted value.
        strValue = modChainStr(strValue, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab _
                            & "[" & gstrTempUnit & "]" & strValue

    End Sub


    ''' <summary>
    ''' Appends the row for the form-level value msngSc under label entry 124. It has no menu
    ''' condition, so the converted temperature is written on every call. Label indices here do not
    ''' follow the order of the routines (entry 125 belongs to the msngScm routine above), so the
    ''' caller's call order, not the index, decides where each row lands.
    ''' </summary>
    Public Sub frmResultFileOut_sSc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                     ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                     ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                     ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                     ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                     ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                     ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                     ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                     ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                     ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                     ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                     ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                     ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                     ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                     ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                     ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                     ByRef strCOP() As String, _
                                     ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                     ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                     ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                     ByRef strGmSL() As String, _
                                     ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                     ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                     ByRef strQvSL() As String, _
                                     ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                     ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                     ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                     ByRef strEvH() As String, ByRef strEvL() As String, _
                                     ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '凝縮器冷却水出口
        strItem = modWordReading(gstrMainWordFile, 124)
        ' Same two-step handling as msngSh: convert into gstrTempUnit first, then format the
        ' result as text with gobjRar3.RoundFormat.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)
        ' The formatted string, not the raw number, is expanded for mintCalcCount cases. Rounding
        ' is therefore applied once, before expansion.
        strValue = modChainStr(strValue, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab _
                            & "[" & gstrTempUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the row for the array strTs under label entry 128. It returns to the array-based
    ''' pattern used for strTc and strTe, where each case's text comes from the array rather than
    ''' from one form-level value.
    ''' </summary>
    Public Sub frmResultFileOut_sTsL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, _
                                     ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, _
                                     ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, _
                                     ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, _
                                     ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, _
                                     ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, _
                                     ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, _
                                     ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, _
                                     ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, _
                                     ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, _
                                     ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, _
                                     ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, _
                                     ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, _
                                     ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, _
                                     ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, _
                                     ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, _
                                     ByRef strCOP() As String, _
                                     ByRef strRTIC() As String, ByRef strRTGC() As String, _
                                     ByRef strGmIc() As String, ByRef strGmGc() As String, _
                                     ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, _
                                     ByRef strGmSL() As String, _
                                     ByRef strQvIc() As String, ByRef strQvGc() As String, _
                                     ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, _
                                     ByRef strQvSL() As String, _
                                     ByRef strJHRH() As String, ByRef strJHRL() As String, _
                                     ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, _
                                     ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, _
                                     ByRef strEvH() As String, ByRef strEvL() As String, _
                                     ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '過冷却温度 低段
        strItem = modWordReading(gstrMainWordFile, 128)
        ' strTs is used as stored. Unlike the scalar rows, no conversion happens on this path, so
        ' the array must already hold values in the unit that gstrTempUnit names.
        strValue = modChainStrArray(strTs, mintCalcCount)
        ' The unit text is the same bracketed gstrTempUnit as the other temperature rows, so all
        ' of them change label together when the temperature unit setting changes.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub


#End Region

End Class
End Namespace
