' Builds a tab-separated results text one labelled row at a time, by appending to the shared ByRef
' accumulator strTotal. Each Sub reads its row label from gstrMainWordFile by a fixed word number.
' It then makes the value text in one of two ways: it passes a per-calculation string array to
' modChainStrArray, or it converts a single form-level number to the selected temperature or
' pressure unit, formats it with gobjRar3.RoundFormat and passes it to modChainStr. Every row is
' CRLF, label, tab, bracketed unit and values, so rows appear in the order callers invoke these
' Subs. All Subs share one long parameter list, but each reads only strCRLF, strTab, mintCalcCount
' and at most one array, and writes strItem, strValue and strTotal. The sShM and sScM rows print
' "-" instead of a number when their menu conditions are unmet.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ATLRar1071
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "フォーム変数宣言"

    'フォームに関係するグローバル変数

#End Region

#Region "プロパティー宣言"

#End Region

    '   A6  ｱﾝﾛｰﾄﾞ
    Public Sub frmResultFileOut_sUnload(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Of the long ByRef list, only strTotal, strItem, strValue, strCRLF, strTab and strUnload
        ' are touched here; FileNo, Count, the flag Shorts, sngVd and the other arrays pass
        ' through unused. Because strItem and strValue are ByRef and overwritten, the caller's
        ' variables hold this row's label and value text after return. Word number 116 picks the
        ' label from gstrMainWordFile, so the row text follows that file's layout rather than
        ' anything in this Sub.
        strItem = modWordReading(gstrMainWordFile, 116)  '圧縮機ｱﾝﾛｰﾄﾞ
        ' The array is handed over whole with mintCalcCount and is not indexed here, so how many
        ' entries appear and how bounds are handled is decided inside modChainStrArray.
        strValue = modChainStrArray(strUnload, mintCalcCount)
        ' The value text is appended directly after the bracket with no separator added here, so
        ' any spacing between values comes from the chain helper. With strItem "X", strTab a tab
        ' and strValue "V", this appends CRLF, "X", tab, "[%]", "V". The unit is a fixed literal
        ' here, unlike the temperature and pressure rows, which read gstrTempUnit or gstrPresUnit
        ' when called.
        strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue
    End Sub

    '   A7  吐出口温度
    Public Sub frmResultFileOut_sTc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 119 supplies the label; the label and the source array below are the only things
        ' that set this row apart from the neighbouring array rows.
        strItem = modWordReading(gstrMainWordFile, 119)  '吐出口温度(TDｰLDC)
        ' strTc is used as already-formatted text; no rounding or unit conversion is applied in
        ' this Sub.
        strValue = modChainStrArray(strTc, mintCalcCount)
        ' gstrTempUnit is read at call time, and nothing here converts the strTc entries, so the
        ' bracketed unit is only correct if the array text was produced in that same unit.
        ' Changing gstrTempUnit between row calls would label rows in the same output with
        ' different units.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A8  吸込口温度
    Public Sub frmResultFileOut_sTe(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 120 gives the label; the rest of the Sub repeats the strTc row's pattern, so a
        ' change to the line format has to be made in each Sub separately.
        strItem = modWordReading(gstrMainWordFile, 120)  '吸込口温度
        ' strTe goes through modChainStrArray unconverted, just as strTc does, so the same unit
        ' precondition holds for its text.
        strValue = modChainStrArray(strTe, mintCalcCount)
        ' The leading strCRLF means the row starts a new line; if strTotal was empty beforehand,
        ' the text begins with a line break rather than this label.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A9  蒸発器加熱度
    Public Sub frmResultFileOut_sSh(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 122 labels this row; it is the first row in this group built from one form-level
        ' number rather than from a per-calculation array.
        strItem = modWordReading(gstrMainWordFile, 122)  '蒸発器加熱度
        ' msngSh is first converted to the selected unit by IndiUnitCh_dTemp, then turned into
        ' text by RoundFormat. The same gstrTempUnit is passed to both calls and to the bracket
        ' below, so the number and its label agree.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
        ' Only one value exists, so the single formatted string plus mintCalcCount goes to
        ' modChainStr; strValue is reused, so its formatted text is replaced by the chained text.
        strValue = modChainStr(strValue, mintCalcCount)
        ' Unlike the array rows, the unit in the bracket is guaranteed to match the value, because
        ' the value was converted with the same gstrTempUnit two lines earlier.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A9-1    中間冷却器　蒸発器加熱度
    Public Sub frmResultFileOut_sShM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 123 differs from sSh's 122, so the two rows carry separate labels even though their
        ' code is otherwise parallel.
        strItem = modWordReading(gstrMainWordFile, 123)  '蒸発器加熱度
        ' msngShm is converted and formatted even when the gate below then discards the result, so
        ' this conversion runs on every call.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)

        ' The number is kept when at least one of mnuGasCooler or mnuIntCooler is checked. For
        ' example, with only mnuGasCooler checked the formatted value stays; with neither checked
        ' the row shows "-". The unit bracket is still written either way.
        If Not mnuGasCooler.Checked And Not mnuIntCooler.Checked Then
            strValue = "-"
        End If

        ' Chaining after the gate means the "-" placeholder goes to modChainStr with mintCalcCount
        ' just as a number would. Moving this line above the If would leave strValue as a bare "-"
        ' instead of chained text.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The bracket uses gstrTempUnit even when the value is "-", so the row keeps the same
        ' label layout as the numeric rows.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A10-1 中間冷却器器　吸込口温度
    Public Sub frmResultFileOut_sScM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 125 supplies the label; the gate in this Sub is narrower than in sShM.
        strItem = modWordReading(gstrMainWordFile, 125)  '中間冷却器吸込口温度
        ' msngScm is converted and rounded in the same way as msngShm, and this also runs on every
        ' call, before the gate is checked.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
        ' Only mnuIntCooler matters here. With just mnuGasCooler checked, this row shows "-" while
        ' sShM still prints its number; with mnuIntCooler checked, both rows show values.
        If Not mnuIntCooler.Checked Then
            strValue = "-"
        End If
        ' As in sShM, chaining comes after the gate, so a "-" placeholder is passed to modChainStr
        ' with the calculation count rather than written as a single bare dash.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The unit bracket is written whether or not the value was replaced, keeping the label
        ' column the same for numeric and "-" rows.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A10 吸込口温度
    Public Sub frmResultFileOut_sSc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 124 gives the label; this row has no menu gate, so msngSc is printed in every case.
        strItem = modWordReading(gstrMainWordFile, 124)  '吸込口温度
        ' The temperature is converted to gstrTempUnit by IndiUnitCh_dTemp before rounding, so the
        ' number agrees with the bracket on the last line.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)
        ' modChainStr receives one formatted string plus mintCalcCount, because only one msngSc
        ' value exists, not an array.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The appended text follows the same CRLF, label, tab, unit, value order as every other
        ' row, so the order of calls decides the row order.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A11 吐出口大気流量
    Public Sub frmResultFileOut_sTsL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 128 supplies the label shown for this row.
        strItem = modWordReading(gstrMainWordFile, 128)  '吐出口大気流量
        ' strTs is taken as preformatted text; nothing in this Sub rounds or converts its entries.
        strValue = modChainStrArray(strTs, mintCalcCount)
        ' The bracket uses gstrTempUnit, so the strTs text is labelled with the temperature unit
        ' selected when this Sub runs.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
    End Sub

    '   A12 吸込口圧力
    Public Sub frmResultFileOut_sPsL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 129 labels this row; from here on, rows are labelled with the pressure unit instead
        ' of the temperature unit.
        strItem = modWordReading(gstrMainWordFile, 129)  '吸込口圧力
        ' strPs is passed whole with mintCalcCount and is not converted here, so its text must
        ' already be in gstrPresUnit for the bracket to be right.
        strValue = modChainStrArray(strPs, mintCalcCount)
        ' gstrPresUnit is read when the Sub runs, so a unit change made before this call alters
        ' only this and later pressure rows, not rows already in strTotal.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue
    End Sub

    '   A13 吐出口圧力
    Public Sub frmResultFileOut_sPdH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 130 supplies the label; the Sub otherwise repeats the strPs row with a different
        ' array.
        strItem = modWordReading(gstrMainWordFile, 130)  '吐出口圧力
        ' strPd follows the same rule as strPs: no conversion here, so its text must already be in
        ' the selected pressure unit.
        strValue = modChainStrArray(strPd, mintCalcCount)
        ' This is appended after whatever strTotal already holds, so the caller controls where
        ' this row lands relative to the strPs row.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue
    End Sub


    '   A15 圧力損失
    Public Sub frmResultFileOut_sDrPs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Word 131 labels this row; it is the only pressure row in this group built from one
        ' form-level number instead of an array.
        strItem = modWordReading(gstrMainWordFile, 131)  '圧力損失
        ' msngDrPs is converted by IndiUnitCh_Pres rather than the temperature converter, and the
        ' same gstrPresUnit is passed to RoundFormat and to the bracket below, so value and label
        ' share one unit.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngDrPs), "Off", gstrPresUnit)
        ' One value plus mintCalcCount goes to modChainStr, matching the other single-value rows;
        ' strValue is overwritten with the chained text.
        strValue = modChainStr(strValue, mintCalcCount)
        ' As the last append here, it leaves strTotal ending with this row's values and no
        ' trailing line break; the next row's leading strCRLF starts the following line.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPresUnit & "]" & strValue
    End Sub

End Class
End Namespace
