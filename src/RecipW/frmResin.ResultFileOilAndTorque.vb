Option Strict Off
Option Explicit On

Imports ATLRar1071.Rar3
Imports ATLRar1071.Rar5
Imports CalroLio.Common.basUnit

Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' All frmResultFileOut_ routines share this parameter list. Each one appends one section to
	''' strTotal and leaves most parameters untouched. This one writes the outlet water temperature
	''' row, with one cell per column.
	''' </summary>
	Sub frmResultFileOut_sTwOut(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' The label is whatever modWordReading returns for entry 416 of gstrMainWordFile. strItem
        ' is ByRef, so the caller still sees this text after the routine returns.
        strItem = modWordReading(gstrMainWordFile, 416)
		
		' No tab is inserted between the unit bracket and this joined string. Any separator
		' between cells comes from modChainStrArray.
		strValue = modChainStrArray(strTwOut, mintCalcCount)
		
		' Each row starts with strCRLF instead of ending with it, so strTotal grows one whole line
		' at a time and this routine leaves no trailing line break. The layout is label, tab, unit
		' in brackets, then the joined cells. For a unit string U and three columns, the row reads
		' label, tab, [U], then the three cells exactly as modChainStrArray joined them.
		strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue
	End Sub
	
	
	''' <summary>
	''' Writes either a two-line superheat section or a single message line.
	''' </summary>
	Sub frmResultFileOut_sShIn(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Under Option Strict Off the Single converts to Boolean here, so 0 takes the Else branch
        ' and every other value takes this one.
        If msngShIn Then
            ' This first line is a heading with no unit or value. It is appended before the value
            ' row, so the heading always sits directly above it.
            strItem = modWordReading(gstrMainWordFile, 176)
            ' The heading goes in as its own line before strItem is reused for the value row's
            ' label, so that label cannot overwrite the heading text.
            strTotal = strTotal & strCRLF & strItem
            ' Entry 121 labels the value row that follows the heading.
            strItem = modWordReading(gstrMainWordFile, 121)
            ' One value covers all columns. Unlike the array rows, a tab is placed before it
            ' explicitly.
            strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShIn), "Off", gstrTempUnit)
            ' IndiUnitCh_dTemp is given gstrTempUnit and msngShIn, and its result is passed to
            ' RoundFormat, so msngShIn itself is not changed here. gstrTempUnit appears both
            ' inside the brackets and as RoundFormat's third argument, so the label and the
            ' formatted value follow the same unit setting.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strTab & strValue
        Else
            ' When msngShIn is 0, only this single message line is written, with no unit bracket
            ' and no value. The section is then one line long instead of two.
            strItem = modWordReading(gstrMainWordFile, 177)
            ' Nothing else is appended in this branch, so a later section starts right after this
            ' message.
            strTotal = strTotal & strCRLF & strItem
        End If
    End Sub


    ''' <summary>
    ''' Writes one oil cooler line. Without mflgWithOC the wording also depends on whether the
    ''' report has one column or several.
    ''' </summary>
    Sub frmResultFileOut_sOc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' The flags are compared only with 0 and -1, the value Visual Basic stores for True, so
        ' each test below matches those exact values and no others.
        If mflgWithOC = 0 Then
            ' mflgDXOC at -1 with mflgWOC at 0 selects the first pair of wordings.
            If mflgDXOC = -1 And mflgWOC = 0 Then
                ' A report with a single column uses different text from one with several columns.
                If mintCalcCount = 1 Then
                    ' Only a mintCalcCount of exactly 1 takes this entry. A count of 0 and every
                    ' count above 1 fall to the Else branch.
                    strItem = modWordReading(gstrMainWordFile, 178)
                Else
                    ' For example, mintCalcCount = 3 reads entry 197 here instead of 178.
                    strItem = modWordReading(gstrMainWordFile, 197)
                End If
            End If
            ' This is the reverse combination: mflgWOC at -1 and mflgDXOC at 0. It cannot match
            ' together with the test above, so at most one of the two sets strItem.
            If mflgDXOC = 0 And mflgWOC = -1 Then
                If mintCalcCount = 1 Then
                    ' Entry 179 is the single-column text for this combination. It is the same
                    ' entry the mflgWithOC branch uses.
                    strItem = modWordReading(gstrMainWordFile, 179)
                Else
                    ' For several columns, for example mintCalcCount = 2, entry 198 is read
                    ' instead.
                    strItem = modWordReading(gstrMainWordFile, 198)
                End If
            End If
            ' This case covers neither cooler kind being selected.
            If mflgDXOC = 0 And mflgWOC = 0 Then
                ' There is no mintCalcCount test here, so one wording serves a report with one
                ' column or many.
                strItem = modWordReading(gstrMainWordFile, 180)
            End If
        Else
            ' When mflgWithOC is set, the same wording is used whatever mintCalcCount is.
            If mflgDXOC = -1 And mflgWOC = 0 Then strItem = modWordReading(gstrMainWordFile, 178)
            ' This branch tests only the two single-flag combinations. Entries 178 and 179 are the
            ' same ones used for the single-column cases above.
            If mflgDXOC = 0 And mflgWOC = -1 Then strItem = modWordReading(gstrMainWordFile, 179)
        End If
        ' The oil cooler section is plain text. No tab, unit bracket or cells follow the label,
        ' unlike the value rows.
        strTotal = strTotal & strCRLF & strItem
    End Sub


    ''' <summary>
    ''' Writes the oil separator row. Every column gets exactly one tab-prefixed cell, either a
    ''' model name or a dash, so this row lines up with the others.
    ''' </summary>
    Sub frmResultFileOut_sOs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' The label comes from entry 157 of gstrMainWordFile. strItem keeps this text after the
        ' call.
        strItem = modWordReading(gstrMainWordFile, 157)
		' The unit is the literal [-]. Cells in this row are appended one at a time, each with its
		' own leading strTab, instead of coming from modChainStrArray.
		strTotal = strTotal & strCRLF & strItem & strTab & "[-]"
		' Count is the caller's variable, passed ByRef. After the loop it holds mintCalcCount + 1.
		' When mintCalcCount is 0, only the label and "[-]" are written.
		For Count = 1 To mintCalcCount
			' This test comes first, so Zsvol and the separator selection are never called for CO2
			' or for the HK series.
			If mstrRef = "CO2" Or mstrSeri = "HK" Then
				' Both dash branches append the same six-character string. A CO2 or HK report with
				' mintCalcCount = 3 therefore ends this row with three tab-prefixed dash cells.
				strTotal = strTotal & strTab & "------"
			ElseIf msngResult(Count, 11) <= msngResult(Count, 5) Then 
				' The comparison is inclusive. If entry 11 equals entry 5, say both are 1.5, the
				' column still gets a dash and Zsvol is not called.
				strTotal = strTotal & strTab & "------"
			Else
				' Entry 9 is passed in parentheses, which hands Zsvol a copy, so the call cannot
				' change msngResult through that argument.
				sngVd = gobjRefrigerant.Zsvol(mstrRef, msngResult(Count, 11), (msngResult(Count, 9)))
				' For example, entry 12 = 2.0 with sngVd = 0.05 gives DisGasFlow = 0.1.
				DisGasFlow = msngResult(Count, 12) * sngVd
				' sngVd, DisGasFlow and SelectOsName are ByRef. The caller is left with the values
				' from the last column computed.
				Call gobjRar5.clsOSselection(DisGasFlow, SelectOsName)
				' The cell text is whatever clsOSselection left in SelectOsName for this column's
				' DisGasFlow. It is appended after a tab, like the dash cells, so every column
				' adds exactly one cell.
				strTotal = strTotal & strTab & SelectOsName
			End If
		Next Count
	End Sub
	
	''' <summary>
	''' Writes the residual-oil row only while mnuOilcon is checked. Otherwise nothing at all is
	''' appended.
	''' </summary>
	Sub frmResultFileOut_sOilaftersepa(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Checked is read at the moment of the call, so the menu state when the report is built
        ' decides whether this row appears at all.
        If mnuOilcon.Checked Then
            ' The -1 case writes one dash cell, however many columns there are.
            If msngOilconsumption = -1 Then
                ' Both branches use entry 410 as the label. Only the unit suffix and cells differ.
                strItem = modWordReading(gstrMainWordFile, 410)
                ' The dash branch places its own tab after the unit, then two spaces and a dash.
                ' This forms a single cell under the first column only.
                strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strTab & "  " & "-"
            Else
                ' The label is read again here so that each branch sets strItem on its own.
                strItem = modWordReading(gstrMainWordFile, 410)
                ' Values come from the strOilaftersepa array, not from msngOilconsumption.
                strValue = modChainStrArray(strOilaftersepa, mintCalcCount)
                ' As in the outlet water row, no tab follows the unit here. Any separator between
                ' cells is part of the joined string.
                strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strValue
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes the torque block: a heading taken from the sub word file, then six rows labelled with
    ''' gstrTrqUnit.
    ''' </summary>
    Sub frmResultFileOut_ktrq(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' The heading comes from gstrSubWordFile, not gstrMainWordFile as in the other sections.
        strItem = modWordReading(gstrSubWordFile, 850)
        ' The heading is a line of its own, with no unit or cells, placed before the six torque
        ' rows.
        strTotal = strTotal & strCRLF & strItem

        ' Each global is replaced in place by its converted, rounded value passed through Str. Str
        ' always formats with a period as the decimal separator. The unconverted values are not
        ' kept.
        gsngTo = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTo), "Off"))
        ' The rounded value goes through Str and is stored back into the same global. A second
        ' call to this routine would take the already converted and rounded values as its input,
        ' so calling it more than once for a report changes these globals again.
        gsngTb = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTb), "Off"))
        gsngToL = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngToL), "Off"))
        gsngTbL = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTbL), "Off"))
        gsngTu = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTu), "Off"))
        ' All six globals use the same unit, gstrTrqUnit, and the same rounding arguments, 1 and
        ' "Off", so they stay consistent with one another.
        gsngTf = Str(gobjRar3.RoundRadixPoint(1, modUnitChngTrq_Indi(gstrTrqUnit, gsngTf), "Off"))


        ' These row labels are fixed text and are not read from a word file. The cells come from
        ' the strTo to strTf arrays.
        strItem = "To"
        ' Rows follow the fixed order To, Tb, ToL, TbL, Tu, Tf. Each uses the same layout as the
        ' outlet water row: label, tab, bracketed unit, joined cells.
        strValue = modChainStrArray(strTo, mintCalcCount)
        ' As elsewhere, no tab is added between the unit bracket and the joined cells.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

        strItem = "Tb"
        strValue = modChainStrArray(strTb, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

        strItem = "ToL"
        strValue = modChainStrArray(strToL, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

        strItem = "TbL"
        strValue = modChainStrArray(strTbL, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

        strItem = "Tu"
        strValue = modChainStrArray(strTu, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

        strItem = "Tf"
        ' Tf closes the block. Nothing is appended after this row, so the next section starts with
        ' its own strCRLF.
        strValue = modChainStrArray(strTf, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Writes the warning line only while flgHtypMsg is 0. Any other value, -1 included, suppresses
    ''' it. The pump and booster routines below follow the same rule.
    ''' </summary>
    Sub frmResultFileOut_sHtype(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
		' Only the value 0 writes the line. The flag is read but not changed here, so the caller
		' keeps its value.
		If flgHtypMsg = 0 Then
            ' Entry 188 of gstrMainWordFile is written as one line, with no unit or cells.
            strItem = modWordReading(gstrMainWordFile, 188)
			strTotal = strTotal & strCRLF & strItem
		End If
	End Sub
	
	''' <summary>
	''' This routine shares the parameter list with the other frmResultFileOut_ routines. It uses
	''' only flgPumpMsg, strItem, strCRLF and strTotal, and leaves the rest as they were.
	''' </summary>
	Sub frmResultFileOut_sPump(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
		If flgPumpMsg = 0 Then
            ' The message is entry 189 of gstrMainWordFile, appended as a bare line.
            strItem = modWordReading(gstrMainWordFile, 189)
			strTotal = strTotal & strCRLF & strItem
		End If
	End Sub
	
	''' <summary>
	''' This routine has the same shape as the pump routine. It is gated on flgBBMsg and reads entry
	''' 190.
	''' </summary>
	Sub frmResultFileOut_sBBtyp(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
		If flgBBMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 190)
			' Like the other routines here, it only appends to strTotal and does not use FileNo.
			' Writing the collected text out is left to the caller.
			strTotal = strTotal & strCRLF & strItem
		End If
	End Sub

End Class
End Namespace
