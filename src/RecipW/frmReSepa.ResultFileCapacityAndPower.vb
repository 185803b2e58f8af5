' Assembles rows of a result text by appending to the ByRef string strTotal, and fills error
' placeholders for a calculation slot whose results are all missing. Every method takes the same
' long ByRef parameter list, yet each one reads or writes only a few of those parameters.
' frmResultFileOut_sCalcResutNull writes strErr, or an empty string, into the per-slot result
' arrays at index Count. Each row writer fetches a label through modWordReading, joins one array
' across mintCalcCount with modChainStrArray, and appends CRLF, label, tab, an optional bracketed
' unit and the joined values. Each writer appends to the end of strTotal, so the order of calls
' sets the order of rows, and a slot's placeholders must be written before the row that reads that
' array is built.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Newtone.ProtectKit.Win.Password
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form
	
	
	
	'******************************************************
	'カリキュレーションブースタシートと計算結果の連結処理関数一覧(通称 Ｐ関数群)
	'******************************************************
	
	'カリキュレーション結果が全てNullの時result_file作成処理関数
	Public Sub frmResultFileOut_sCalcResutNull(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Marks one slot, the one at index Count, as having no usable result, so the row writers
        ' below print placeholder text for it instead of numbers. Count must be a valid index in
        ' every array touched here. An out-of-range Count throws at the first assignment and
        ' leaves the remaining arrays unchanged. The two option arrays get an empty string rather
        ' than strErr, so the model row built from strOptL adds nothing visible for this slot.
        strOptH(Count) = ""
        strOptL(Count) = ""
        ' From here on, each listed result array receives the same strErr text at index Count. Any
        ' row later joined from one of these arrays by modChainStrArray over mintCalcCount
        ' therefore shows strErr in this slot's column, whatever value it held before.
        strRt(Count) = strErr
        strRtTon(Count) = strErr
        strKwH(Count) = strErr
        strKwL(Count) = strErr
        strTm(Count) = strErr
        strTsH(Count) = strErr
        strTdH(Count) = strErr
        strTdL(Count) = strErr
        strGH(Count) = strErr
        strGM(Count) = strErr
        strGL(Count) = strErr
        strOHRH(Count) = strErr
        strOHRL(Count) = strErr
        strRTM(Count) = strErr
        ' strEvL is written before strEvH, and the order has no effect. Each assignment targets a
        ' separate array at the same index and none reads another.
        strEvL(Count) = strErr
        strEvH(Count) = strErr
        strQvs(Count) = strErr
        strQvm(Count) = strErr
        strQvd(Count) = strErr
        strCOP(Count) = strErr
        strRTIC(Count) = strErr
        strRTGC(Count) = strErr
        strGmIc(Count) = strErr
        strGmGc(Count) = strErr
        strGmDxOcH(Count) = strErr
        strGmDxOcL(Count) = strErr
        strGmSL(Count) = strErr
        strQvIc(Count) = strErr
        strQvGc(Count) = strErr
        strQvDxOcH(Count) = strErr
        strQvDxOcL(Count) = strErr
        strQvSL(Count) = strErr
        ' The oil arrays follow the same rule as the rest: each becomes strErr for this slot only,
        ' and the other indices keep their values.
        strOilconsumptionH(Count) = strErr
        strOilconsumptionL(Count) = strErr
        strOilaftersepaH(Count) = strErr
        strOilaftersepaL(Count) = strErr
        strRTh(Count) = strErr
        strCOPh(Count) = strErr
        strCOPt(Count) = strErr
        ' strBooster is also set to strErr, so the booster row from frmResultFileOut_sBooster
        ' shows strErr for this slot. Several arrays are not assigned anywhere in this method,
        ' among them strRtTonJ, strRpmH, strRpmL, strJHRH and strJHRL. They keep whatever they
        ' held at Count, and rows built from them print that earlier value rather than strErr.
        strBooster(Count) = strErr
        
    End Sub
	
	'リマークの追記
	Public Sub frmResultFileOut_sStrRemark(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
        ' Appends only the remarks heading after a line break and no remark text. Whatever the
        ' caller appends to strTotal next lands directly under this heading, so remark lines have
        ' to be added after this call.
        strTotal = (strTotal & strCRLF & "<Remarks>")

	End Sub
	
	'機種名の表示
	Public Sub frmResultFileOut_Lmodel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 106 is passed to modWordReading together with gstrMainWordFile. strItem and
		' strValue are ByRef, so the caller sees this row's label and joined values after the call
		' returns.
		strItem = modWordReading(gstrMainWordFile, 106)
		' Joins strOptL over mintCalcCount slots and ignores Count. One call of this writer
		' therefore covers every slot in a single row. A slot cleared by
		' frmResultFileOut_sCalcResutNull contributes an empty string here, not strErr.
		strValue = modChainStrArray(strOptL, mintCalcCount)
		' The model name mstrModelL sits between the tab and the joined option values, with no
		' unit bracket and no separator. With label A, model M and joined text V, the row appended
		' is CRLF, A, tab, M, then V.
		strTotal = strTotal & strCRLF & strItem & strTab & mstrModelL & strValue
		
	End Sub
	
	'ブースター仕様出力関数
	Public Sub frmResultFileOut_sBooster(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 167 is used for the booster row, which is read from gstrMainWordFile like
		' the others.
		strItem = modWordReading(gstrMainWordFile, 167)
		' The joined booster values include strErr for any slot that
		' frmResultFileOut_sCalcResutNull handled before this call.
		strValue = modChainStrArray(strBooster, mintCalcCount)
		' The row has no unit bracket. strValue follows the tab directly, so any separation
		' between slot columns must already be inside the joined string.
		strTotal = strTotal & strCRLF & strItem & strTab & strValue
		
	End Sub
	
	'能力
	Public Sub frmResultFileOut_sCapa(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 108 is the capacity row's heading text.
		strItem = modWordReading(gstrMainWordFile, 108)
		' Joins strRt across mintCalcCount slots. A slot cleared earlier contributes strErr.
		strValue = modChainStrArray(strRt, mintCalcCount)
		' The unit comes from gstrCapaUnit and is wrapped in square brackets right after the tab.
		' With label A, unit U and joined text V, the appended row is CRLF, A, tab, [U], V.
		' Nothing separates the closing bracket from V.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue
		
	End Sub
	
	'冷凍ton-J
	Public Sub frmResultFileOut_sCapTonJ(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Uses label index 109, the same index as frmResultFileOut_sCapTon. The two rows carry the
		' same label text and differ only in source array and unit variable.
		strItem = modWordReading(gstrMainWordFile, 109)
		' strRtTonJ is not assigned by frmResultFileOut_sCalcResutNull, so a slot without results
		' shows whatever this array already held there.
		strValue = modChainStrArray(strRtTonJ, mintCalcCount)
		' The unit text comes from gstrCapatonUnitJ, while the otherwise identical ton row uses
		' gstrCapatonUnit.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapatonUnitJ & "]" & strValue
		
	End Sub
	
	'冷凍ton
	Public Sub frmResultFileOut_sCapTon(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 109 repeats the one in frmResultFileOut_sCapTonJ, so only the unit bracket
		' tells the two rows apart in the output.
		strItem = modWordReading(gstrMainWordFile, 109)
		' strRtTon is reset to strErr by frmResultFileOut_sCalcResutNull, unlike strRtTonJ. For an
		' empty slot this row shows strErr while the ton-J row does not.
		strValue = modChainStrArray(strRtTon, mintCalcCount)
		' Built the same way as the capacity row: CRLF, label, tab, bracketed gstrCapatonUnit,
		' then the joined values with no added separator.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapatonUnit & "]" & strValue
		
	End Sub
	'標準軸動力
	Public Sub frmResultFileOut_sHpower(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 111 heads the standard shaft power row. The light-load row uses 112 with the
		' same unit variable.
		strItem = modWordReading(gstrMainWordFile, 111)
		' Joins strKwH over mintCalcCount slots. A slot cleared earlier appears as strErr.
		strValue = modChainStrArray(strKwH, mintCalcCount)
		' gstrPowerUnit supplies the bracketed unit and is shared with frmResultFileOut_sLpower.
		' Changing that variable changes both power rows.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPowerUnit & "]" & strValue
		
	End Sub
	'軽負荷軸動力
	Public Sub frmResultFileOut_sLpower(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 112 heads the light-load shaft power row, which otherwise mirrors the
		' standard power row.
		strItem = modWordReading(gstrMainWordFile, 112)
		' Joins strKwL rather than strKwH. Both arrays are set to strErr by
		' frmResultFileOut_sCalcResutNull for a failed slot.
		strValue = modChainStrArray(strKwL, mintCalcCount)
		' Same layout and unit as the standard power row, so only the label text differs between
		' the two lines.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrPowerUnit & "]" & strValue
		
	End Sub
	
	'回転数
	Public Sub frmResultFileOut_sHrpm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
		
		' Label index 114 heads the rotation speed row. The label and the joined values are
		' computed before the unit check, so they are overwritten even when no row is appended.
		strItem = modWordReading(gstrMainWordFile, 114)
		' Only strRpmH is joined here, and strRpmL is not used by this writer. strRpmH is not
		' reset by frmResultFileOut_sCalcResutNull, so an empty slot keeps its earlier text.
		strValue = modChainStrArray(strRpmH, mintCalcCount)
		' The unit bracket depends on gstrUnitSystem, and only the three listed values append a
		' row. For any other value, strTotal is left unchanged and the rotation row is silently
		' absent from the text.
		Select Case gstrUnitSystem
			Case "SI"
				' SI and GI produce exactly the same text, with the unit written as [min-1].
				strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
			Case "GI"
				strTotal = strTotal & strCRLF & strItem & strTab & "[min-1]" & strValue
			Case "FI"
				' FI writes the unit as [Rpm]. Otherwise the row layout is the same as in the SI
				' and GI cases: CRLF, label, tab, unit, joined values.
				strTotal = strTotal & strCRLF & strItem & strTab & "[Rpm]" & strValue
		End Select
	End Sub
	
End Class
End Namespace
