' Builds a tab-separated results text, one row per call, by appending to the ByRef string
' strTotal. Each Sub looks up a caption through modWordReading with gstrMainWordFile and a fixed
' word number. A value row also turns one per-case string array into text with modChainStrArray,
' bounded by the form field mintCalcCount. It then appends strCRLF, the caption, strTab and the
' value. Rows appear in the order the caller invokes these Subs, and none of them checks or clears
' what strTotal already holds. strItem and strValue are scratch strings shared with the caller and
' overwritten per call, and the Model row also stores its name in the form field mstrModel.
Option Strict Off
Option Explicit On

Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Appends the literal "&lt;Data&gt;" marker as a new line. There is no caption lookup, so
	''' strItem and strValue keep whatever the previous call left in them. Example: strTotal "X"
	''' becomes "X" followed by strCRLF and "&lt;Data&gt;". Of the whole parameter list, only
	''' strTotal and strCRLF are read here.
	''' </summary>
	Public Sub frmResultFileOut_sStrData(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'--- < Data > ---
		strTotal = strTotal & strCRLF & "<Data>"
		
		
	End Sub
	
	
	''' <summary>
	''' Uses the same pattern as the Data marker but writes "&lt;Remarks&gt;". It adds only the
	''' marker line, so any remark rows under it have to be appended by later calls on the same
	''' strTotal.
	''' </summary>
	Public Sub frmResultFileOut_sStrRemark(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'--- < Remarks > ---
		strTotal = strTotal & strCRLF & "<Remarks>"
		
	End Sub
	
	''' <summary>
	''' Writes the caption with word number 101 as a line of its own, with no tab or value after it,
	''' unlike every other caption row in this class.
	''' </summary>
	Public Sub frmResultFileOut_sTile(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'--- < Tile > ---
		strItem = modWordReading(gstrMainWordFile, 101)
		
		' The separator goes before the new text, never after it. If strTotal is still empty when
		' this runs, the result therefore begins with strCRLF rather than with the caption.
		strTotal = strTotal & strCRLF & strItem
		
	End Sub
	
	
	
	''' <summary>
	''' Writes a three-column row: caption 156, then the globals gstrRecipwVersion and
	''' gstrRecipwDate, each preceded by strTab. Example: with caption "Ver", version "V" and date
	''' "D", strTotal gains strCRLF, "Ver", tab, "V", tab, "D".
	''' </summary>
	Public Sub frmResultFileOut_sVersion(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Overwrites strItem, so a caller that reads strItem after this call sees caption 156, not
		' the caption from an earlier row.
		strItem = modWordReading(gstrMainWordFile, 156)
		strTotal = strTotal & strCRLF & strItem & strTab & gstrRecipwVersion & strTab & gstrRecipwDate
		
	End Sub
	
	
	''' <summary>
	''' Writes a two-column row with caption 103 and the current date. The date is read from the
	''' system clock when the call runs, so two outputs made on different days differ in this row
	''' even when every other input is the same.
	''' </summary>
	Public Sub frmResultFileOut_sDate(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'-- Date
		
		strItem = modWordReading(gstrMainWordFile, 103)
		
		' DateString from Microsoft.VisualBasic returns the current date as month-day-year text
		' joined by hyphens. That format does not follow the user's regional date settings, so the
		' text is read the same way on any machine.
		strTotal = strTotal & strCRLF & strItem & strTab & DateString
	End Sub
	
	''' <summary>
	''' Writes the model row: caption 104, a tab, the model name, then the option strings from
	''' strOpt chained over mintCalcCount cases. This is the only Sub here that changes form state
	''' besides the ByRef strings.
	''' </summary>
	Public Sub frmResultFileOut_sModel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		
		'--- Model Name
		strItem = modWordReading(gstrMainWordFile, 104)
		
		' Recomputes the form field mstrModel from gobjRar4.RcModelName, passing mstrRef, mintCyl,
		' mstrSeri and a last argument of 0. Other members that read mstrModel after this call see
		' the value computed here, so the call order affects them too.
		mstrModel = gobjRar4.RcModelName(mstrRef, mintCyl, mstrSeri, 0)
		' The Model, Capa, CapTonJ, CapTon, Power and Rpm rows all pass the same form field
		' mintCalcCount rather than a parameter. Every value row is therefore built from the same
		' number of cases, and that field has to hold its final value before the first of these
		' Subs runs.
		strValue = modChainStrArray(strOpt, mintCalcCount)
		
		' The chained options follow mstrModel directly, with no strTab added here. Any separation
		' between the model name and the first option has to come from the text modChainStrArray
		' returned in strValue.
		strTotal = strTotal & strCRLF & strItem & strTab & mstrModel & strValue
		
	End Sub
	
	''' <summary>
	''' Writes a two-column row: caption 107, a tab, and mstrRef as a single value. No per-case
	''' array is used, so this row keeps two columns no matter how many cases mintCalcCount covers.
	''' </summary>
	Public Sub frmResultFileOut_sRef(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'-- Ref
		
		strItem = modWordReading(gstrMainWordFile, 107)
		strTotal = strTotal & strCRLF & strItem & strTab & mstrRef
		
	End Sub
	
	''' <summary>
	''' Writes the capacity row: caption 108, a tab, the unit text gstrCapaUnit in square brackets,
	''' then the strRt values. The bracketed unit sits in the same column as the value in the Ref
	''' and Date rows.
	''' </summary>
	Public Sub frmResultFileOut_sCapa(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'-- Capa
		
		strItem = modWordReading(gstrMainWordFile, 108)
		' strValue is rebuilt from strRt on each call. The text of the previous value row is
		' discarded, though its contents stay in strTotal.
		strValue = modChainStrArray(strRt, mintCalcCount)
		' Example: with caption "C", unit "U" and chained text S, strTotal gains strCRLF, "C",
		' tab, "[U]" and S. No tab is placed between "]" and S here.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue
		
	End Sub
	
	''' <summary>
	''' Writes a capacity row from strRtTonJ with the unit gstrCapatonUnitJ. Caption number 109 is
	''' shared with sCapTon, so the two rows carry the same label and differ only in the bracketed
	''' unit and the array used.
	''' </summary>
	Public Sub frmResultFileOut_sCapTonJ(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'--- Capatonj
		
		strItem = modWordReading(gstrMainWordFile, 109)
		' Reads strRtTonJ, not strRtTon. Swapping the two arrays between this Sub and sCapTon
		' would pair each set of values with the wrong unit label without any error.
		strValue = modChainStrArray(strRtTonJ, mintCalcCount)
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapatonUnitJ & "]" & strValue
		
	End Sub
	
	''' <summary>
	''' Mirrors sCapTonJ with the same caption 109, but reads its values from strRtTon and its unit
	''' from gstrCapatonUnit. If the caller runs both Subs, strTotal gains two rows whose first
	''' column is identical.
	''' </summary>
	Public Sub frmResultFileOut_sCapTon(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'--- Capaton
		
		strItem = modWordReading(gstrMainWordFile, 109)
		strValue = modChainStrArray(strRtTon, mintCalcCount)
		' The bracketed unit comes from a global read at call time. Changing gstrCapatonUnit
		' between two output runs changes the label while the numbers in strRtTon stay as given.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapatonUnit & "]" & strValue
		
	End Sub
	
	''' <summary>
	''' Writes the power row: caption 110, a tab, gstrPowerUnit in brackets, then the strKw values
	''' chained over mintCalcCount cases. It follows the same layout as the capacity rows.
	''' </summary>
	Public Sub frmResultFileOut_sPower(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		
		'--- Power
		strItem = modWordReading(gstrMainWordFile, 110)
		' strKw is taken as already-formatted text. No number parsing or unit conversion happens
		' in this Sub, so the values must already be in gstrPowerUnit.
		strValue = modChainStrArray(strKw, mintCalcCount)
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPowerUnit & "]" & strValue
	End Sub
	
	
	''' <summary>
	''' Writes the speed row. Unlike the other value rows, its unit label is chosen from
	''' gstrUnitSystem rather than read from a global unit string.
	''' </summary>
	Public Sub frmResultFileOut_sRpm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		'-- Rpm
		
		strItem = modWordReading(gstrMainWordFile, 113)
		' Computes strValue before the unit-system check. strValue and strItem are therefore
		' updated even in the case where no row ends up appended.
		strValue = modChainStrArray(strRpm, mintCalcCount)
		
		' Only the three literal values "SI", "GI" and "FI" append a row. For any other
		' gstrUnitSystem value, strTotal is left unchanged and no Case Else reports it, so the
		' output silently lacks a speed row.
		Select Case gstrUnitSystem
			' SI and GI produce identical text with the "[min-1]" label. The two branches differ
			' only in the value they match.
			Case "SI"
				strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
			Case "GI"
				strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
			' FI writes "[Rpm]" instead of "[min-1]". The strRpm values go in as given, because no
			' conversion is done in any branch.
			Case "FI"
				strTotal = strTotal & strCRLF & strItem & strTab & "[Rpm]" & strValue
		End Select
		
	End Sub
	
End Class
End Namespace
