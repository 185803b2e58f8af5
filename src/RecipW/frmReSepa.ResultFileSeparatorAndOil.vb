' Builds rows of a tab-separated text report from calculation results held in form fields,
' appending each row to the caller's strTotal string. Every routine here takes the same long ByRef
' parameter list, so the caller can pass one shared set of variables to each routine in turn.
' strTotal accumulates across calls, and scratch values such as strItem, strValue, Count, sngVd,
' DisGasFlow and SelectPartName are written back to the caller. Most rows start with strCRLF, then
' a label read by modWordReading from gstrMainWordFile, then strTab, a bracketed unit and one cell
' per calculation column from 1 to mintCalcCount. The order in which the caller invokes these
' routines is the order of rows in the output, and the oil rows appear only while the mnuOilCon
' menu item is checked.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form

	'カスケード

	'オイルコンシャス

	'警告メッセージ

    'ファイル出力

    Public Sub frmResultFileOut_sOs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Label for the first of two rows. This row works from msngResult columns 17, 8, 12 and 22
        ' and the series mstrSeriH, while the second row uses columns 18, 15, 19 and 21 with
        ' mstrSeriL.
        strItem = modWordReading(gstrMainWordFile, 159)

		' The unit cell is a literal [-]. Each cell after it is appended with its own leading
		' strTab, so the cells line up under the label columns.
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]"

		' Count is the caller's ByRef variable, so after the loop it holds mintCalcCount + 1. When
		' mintCalcCount is 0 or less the body never runs, and the row ends right after [-].
		For Count = 1 To mintCalcCount
			' VB's Or evaluates both comparisons. Either a CO2 refrigerant or an HK series puts a
			' dash cell in every column without reading msngResult at all.
			If mstrRef = "CO2" Or mstrSeriH = "HK" Then
				strTotal = strTotal & strTab & "------"
			ElseIf msngResult(Count, 17) <= msngResult(Count, 8) Then 
				strTotal = strTotal & strTab & "------"
			Else
				' sngVd is ByRef, so the caller ends up with the value from the last column that
				' reached this branch. Columns that printed dashes leave it unchanged.
				sngVd = gobjRefrigerant.Zsvol(mstrRef, msngResult(Count, 17), msngResult(Count, 12))
				' Worked case: if Zsvol returns 0.2 and msngResult(Count, 22) is 3, DisGasFlow
				' becomes 0.6. That is the only numeric input handed to the selection call.
				DisGasFlow = msngResult(Count, 22) * sngVd
				' The cell text is whatever SelectPartName holds after this call. The same
				' variable is reused for every column and for the later rows.
				Call gobjRar5.clsOSselection(DisGasFlow, SelectPartName)
				' No number formatting is applied here, unlike the rows built through
				' modChainStrArray.
				strTotal = strTotal & strTab & SelectPartName
			End If
		Next Count

		' The second row mirrors the first. It reuses Count, sngVd, DisGasFlow and SelectPartName,
		' so the values left by the first row are overwritten.
		strItem = modWordReading(gstrMainWordFile, 158)

		' Same [-] unit cell as the first row, so both rows have the same column layout.
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]"

		' Count restarts from 1, so the final value left by the previous loop has no effect.
		For Count = 1 To mintCalcCount
			' The CO2 test is shared with the first row, so a CO2 refrigerant blanks both rows. HK
			' is checked per series and can blank just one of them.
			If mstrRef = "CO2" Or mstrSeriL = "HK" Then
				strTotal = strTotal & strTab & "------"
			ElseIf msngResult(Count, 18) <= msngResult(Count, 15) Then 
				strTotal = strTotal & strTab & "------"
			Else
				' sngVd is recomputed for this row from indices 18 and 19 rather than 17 and 12.
				sngVd = gobjRefrigerant.Zsvol(mstrRef, msngResult(Count, 18), msngResult(Count, 19))
				' In this row the Zsvol result is scaled by index 21 instead of index 22.
				DisGasFlow = msngResult(Count, 21) * sngVd
				Call gobjRar5.clsOSselection(DisGasFlow, SelectPartName)
				' As in the first row, the cell text is SelectPartName as it stands after the
				' call.
				strTotal = strTotal & strTab & SelectPartName
			End If
		Next Count
    End Sub

    ''' <summary>
    ''' Appends one row whose cells come from gobjRar5.clsSelectDXI, evaluated once per calculation
    ''' column with mstrSeriL and mintCylL.
    ''' </summary>
    Public Sub frmResultFileOut_sICselect(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)


        ' Single row labelled by entry 160. Unlike the two rows above, no column is ever replaced
        ' by a dash placeholder.
        strItem = modWordReading(gstrMainWordFile, 160)

		' The unit cell is the literal [-], as in the other selection rows.
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]"

		' Count is again the caller's variable and ends at mintCalcCount + 1.
		For Count = 1 To mintCalcCount

			' Arguments are positional: msngResult columns 15, 8, 20, 19, 5, 9 and 18 are
			' interleaved with the form fields msngScm, msngSc and msngShm. Reordering them
			' changes what the call receives.
			Call gobjRar5.clsSelectDXI(mstrRef, mstrSeriL, mintCylL, msngResult(Count, 15), msngScm, msngResult(Count, 8), msngSc, msngResult(Count, 20), msngResult(Count, 19), msngResult(Count, 5), msngResult(Count, 9), msngResult(Count, 18), msngShm, SelectPartName)

			' The cell text is SelectPartName as it stands after the call, appended with a leading
			' tab like the other cells.
			strTotal = strTotal & strTab & SelectPartName

		Next Count
    End Sub

    ''' <summary>
    ''' Appends the limit message as a bare line. No tab, unit or per-column cells follow it.
    ''' </summary>
    Public Sub frmResultFileOut_Limit(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		' The text comes from the form field mstrLimitMsg, so that field must be set before this
		' routine runs.
		strItem = mstrLimitMsg
		strTotal = strTotal & strCRLF & strItem

	End Sub

    ''' <summary>
    ''' Appends one row of values already held as text in strJHRH, labelled by entry 169 with the
    ''' capacity unit.
    ''' </summary>
    Public Sub frmResultFileOut_sJHRH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		strItem = modWordReading(gstrMainWordFile, 169)
		' modChainStrArray turns strJHRH and mintCalcCount into strValue. strValue is appended
		' straight after the closing bracket with no strTab of its own, so any separator before
		' the first cell has to come from that result.
		strValue = modChainStrArray(strJHRH, mintCalcCount)
		' The bracket shows whatever gstrCapaUnit holds when this runs, not anything stored with
		' the array.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

	End Sub

    ''' <summary>
    ''' Counterpart of the previous routine for strJHRL, labelled by entry 400 with the same
    ''' gstrCapaUnit unit.
    ''' </summary>
    Public Sub frmResultFileOut_sJHRL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		strItem = modWordReading(gstrMainWordFile, 400)
		strValue = modChainStrArray(strJHRL, mintCalcCount)
		' Layout is identical to the strJHRH row, so the two rows line up column for column.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

	End Sub

    ''' <summary>
    ''' Writes the oil-consumption row for the H values in litres per day, or writes nothing.
    ''' </summary>
    Public Sub frmResultFileOut_sOilconsumptionH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		' With the menu item unchecked, the routine returns without touching strTotal, strItem or
		' strValue. The row is then absent from the output, not blank.
		If mnuOilCon.Checked = True Then

			' A value of exactly -1 selects the placeholder form. The row then carries a single "
			' -" cell however many columns mintCalcCount gives, so it is shorter than the value
			' rows.
			If msngOilconsumptionH = -1 Then
				' The label is read in both branches, so entry 402 heads the row either way.
				strItem = modWordReading(gstrMainWordFile, 402)
				' The placeholder gets its own strTab here, because no chained array text follows.
				strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strTab & "  -"
			Else
				strItem = modWordReading(gstrMainWordFile, 402)
				' Otherwise the per-column texts come from strOilconsumptionH, joined through
				' modChainStrArray over mintCalcCount columns.
				strValue = modChainStrArray(strOilconsumptionH, mintCalcCount)
				strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strValue
			End If

		End If
    End Sub

    ''' <summary>
    ''' Same as the H routine, but using msngOilconsumptionL, entry 403 and strOilconsumptionL.
    ''' </summary>
    Public Sub frmResultFileOut_sOilconsumptionL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		' Gated on the same mnuOilCon check, so the H and L rows appear or vanish together.
		If mnuOilCon.Checked = True Then

			' The -1 test reads msngOilconsumptionL, independent of the H value, so one row can
			' show a dash while the other shows values.
			If msngOilconsumptionL = -1 Then
				strItem = modWordReading(gstrMainWordFile, 403)
				' Single-cell placeholder, identical in layout to the H row's.
				strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strTab & "  -"
			Else
				strItem = modWordReading(gstrMainWordFile, 403)
				' Value cells come from strOilconsumptionL over mintCalcCount columns.
				strValue = modChainStrArray(strOilconsumptionL, mintCalcCount)
				strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strValue
			End If

		End If
    End Sub

    ''' <summary>
    ''' Oil-after-separator row for the H values, in ppmwt%, labelled by entry 411 and written only
    ''' while the oil menu item is checked.
    ''' </summary>
    Public Sub frmResultFileOut_sOilaftersepaH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		If mnuOilCon.Checked = True Then
			' The placeholder decision reuses msngOilconsumptionH, so this row shows a dash
			' exactly when the H oil-consumption row does. The contents of strOilaftersepaH play
			' no part in that choice.
			If msngOilconsumptionH = -1 Then
				strItem = modWordReading(gstrMainWordFile, 411)
				' Same single-cell layout as the consumption placeholder, with the unit [ppmwt%].
				strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strTab & "  -"
			Else
				strItem = modWordReading(gstrMainWordFile, 411)
				' Values come from strOilaftersepaH, chained over mintCalcCount columns like the
				' other array rows.
				strValue = modChainStrArray(strOilaftersepaH, mintCalcCount)
				strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strValue
			End If
		End If
    End Sub

    ''' <summary>
    ''' Counterpart for the L values: entry 412 and strOilaftersepaL, with the same mnuOilCon gate.
    ''' </summary>
    Public Sub frmResultFileOut_sOilaftersepaL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

		If mnuOilCon.Checked = True Then
			' As in the H routine, the dash follows the L oil-consumption value rather than
			' anything in strOilaftersepaL.
			If msngOilconsumptionL = -1 Then
				strItem = modWordReading(gstrMainWordFile, 412)
				' One "  -" cell after the unit, whatever the column count.
				strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strTab & "  -"
			Else
				strItem = modWordReading(gstrMainWordFile, 412)
				' Value cells come from strOilaftersepaL over mintCalcCount columns, appended
				' right after the [ppmwt%] bracket.
				strValue = modChainStrArray(strOilaftersepaL, mintCalcCount)
				strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strValue
			End If
		End If
    End Sub

End Class
End Namespace
