' Two methods of the form add text blocks to the result accumulator strTotal, which is passed by
' reference and grows with each call. The first adds three labelled value rows: each label comes
' from the main word file and each value is chained from a per-calculation string array. The
' second adds three lines that have a label only. Both need the caller to set strCRLF and strTab
' first. Most of the parameters in the shared signature are not used here.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Reads only strTotal, strCRLF, strTab and the arrays strRTh, strCOPh and strCOPt. It uses
	''' strItem and strValue as scratch and extends strTotal, so after it returns strItem and
	''' strValue still hold the pieces of the last row.
	''' </summary>
	Public Sub frmResultFileOut_sHC(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Word entries 405, 406 and 407 give the three row labels in order. Changing an index
		' changes the printed label, and nothing else checks it.
		strItem = modWordReading(gstrMainWordFile, 405)
		' The chained text goes straight after the unit tag, and no separator is added here. Any
		' spacing between values therefore comes from modChainStrArray.
		strValue = modChainStrArray(strRTh, mintCalcCount)
		' Each row starts with strCRLF rather than ending with it, so the row sits on a new line
		' after the previous content and leaves no trailing break. For example, with strTotal "A",
		' strItem "X", gstrCapaUnit "kW" and strValue "V", the result is "A" & strCRLF & "X" &
		' strTab & "[kW]V".
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue
		strItem = modWordReading(gstrMainWordFile, 406)
		strValue = modChainStrArray(strCOPh, mintCalcCount)
		' The last two rows use the fixed tag "[-]" in place of the capacity unit.
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue
		strItem = modWordReading(gstrMainWordFile, 407)
		strValue = modChainStrArray(strCOPt, mintCalcCount)
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue
	End Sub

	''' <summary>
	''' Takes the same signature as the method above but touches only strItem and strTotal. It reads
	''' no arrays and no counts, so its output does not depend on mintCalcCount.
	''' </summary>
	Public Sub frmResultFileOut_Reference(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		'試験条件、機種選定
		strItem = modWordReading(gstrMainWordFile, 281)
		' Each label becomes its own line, with no tab or value after it.
		strTotal = strTotal & strCRLF & strItem
		strItem = modWordReading(gstrMainWordFile, 218)
		strTotal = strTotal & strCRLF & strItem
		strItem = modWordReading(gstrMainWordFile, 219)
		strTotal = strTotal & strCRLF & strItem
	End Sub

End Class
End Namespace
