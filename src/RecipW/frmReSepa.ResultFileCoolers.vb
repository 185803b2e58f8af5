' Appends the intermediate-cooler, gas-cooler, side-load, msngShIn and OcH sections of a text
' result report to the caller's strTotal, with one routine per section. Every routine takes the
' same long ByRef parameter list. The only parameters read are strTotal, strItem, strValue,
' strCRLF, strTab and the few value arrays each section prints. Labels come from modWordReading on
' gstrMainWordFile by index. Values come from modChainStrArray over a per-case array with
' mintCalcCount, or from a single form field passed through gobjRar3.RoundFormat. Menu check
' states and form fields decide which lines appear, and the caller decides the order in which
' sections land in strTotal.
Option Strict Off
Option Explicit On

Imports ATLRar1071
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
#Region "Definition"
    Inherits System.Windows.Forms.Form

#End Region
    ''' <summary>
    ''' Writes the intermediate-cooler block when its menu item is checked: a heading, then a volume
    ''' row, a weight row and a capacity row. When the item is unchecked it writes only the "none"
    ''' heading. strItem and strValue are ByRef, so the caller gets back whatever the last row
    ''' placed in them.
    ''' </summary>
    Public Sub frmResultFileOut_sIntCool(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '中間冷却器
        If mnuIntCooler.Checked = True Then
            ' Heading 170 is the checked case and 171 below is the unchecked one, so each call
            ' writes exactly one heading line.
            strItem = modWordReading(gstrMainWordFile, 170)

            ' Every append begins with strCRLF, so each line starts on a new line. strTotal must
            ' already hold the earlier report text, because nothing here clears it.
            strTotal = strTotal & strCRLF & strItem

            '送風量
            strItem = modWordReading(gstrMainWordFile, 163)

            ' The case count passed to modChainStrArray is the form's mintCalcCount, so the values
            ' joined into strValue follow the current calculation count.
            strValue = modChainStrArray(strQvIc, Me.mintCalcCount)
            '
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

            '送風量
            strItem = modWordReading(gstrMainWordFile, 163)

            ' Label 163 is reused for the weight row. Only the bracketed unit, gstrWeightUnit
            ' instead of gstrVolumeUnit, tells the two rows apart in the output.
            strValue = modChainStrArray(strGmIc, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

            '中間冷却器能力
            strItem = modWordReading(gstrMainWordFile, 164)

            ' The capacity values come from strRTIC, printed under label 164 with gstrCapaUnit.
            strValue = modChainStrArray(strRTIC, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue


        Else
            '中間冷却器無し
            strItem = modWordReading(gstrMainWordFile, 171)

            ' With the menu unchecked, this single line is the whole section, so no value rows
            ' follow it.
            strTotal = strTotal & strCRLF & strItem

        End If
    End Sub

    ''' <summary>
    ''' Writes the gas-cooler block in the same shape as the intermediate-cooler one, with its own
    ''' arrays strQvGc, strGmGc and strRTGC and headings 172 and 173.
    ''' </summary>
    Public Sub frmResultFileOut_sGasCool(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Only the Checked state of mnuGasCooler is read, so the section follows the menu at the
        ' moment the report is built.
        If mnuGasCooler.Checked = True Then
            strItem = modWordReading(gstrMainWordFile, 172)

            strTotal = strTotal & strCRLF & strItem

            '送風量
            strItem = modWordReading(gstrMainWordFile, 163)

            ' The volume row uses the gas-cooler array with the same mintCalcCount as every other
            ' chained row, so all rows list the same number of cases.
            strValue = modChainStrArray(strQvGc, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue


            '送風量
            strItem = modWordReading(gstrMainWordFile, 163)

            ' The weight row is again labelled 163 and is told apart only by gstrWeightUnit.
            strValue = modChainStrArray(strGmGc, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue


            ' The capacity label index 164 is the same one the intermediate-cooler block uses.
            strItem = modWordReading(gstrMainWordFile, 164)

            strValue = modChainStrArray(strRTGC, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

        Else
            ' In the unchecked case, heading 173 is written alone.
            strItem = modWordReading(gstrMainWordFile, 173)

            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub

    ''' <summary>
    ''' Writes the side-load block. Presence here is keyed on the form field msngCSL rather than on
    ''' a menu item, and its capacity row prints that single field instead of a per-case array.
    ''' </summary>
    Public Sub frmResultFileOut_sSidLoad(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Any nonzero msngCSL, negative values included, counts as present. A value of exactly
        ' zero selects heading 175 and no rows.
        If msngCSL <> 0 Then

            strItem = modWordReading(gstrMainWordFile, 174)

            strTotal = strTotal & strCRLF & strItem

            '送風量容量
            strItem = modWordReading(gstrMainWordFile, 163)

            ' The volume and weight rows still come from per-case arrays, strQvSL and strGmSL,
            ' chained over mintCalcCount.
            strValue = modChainStrArray(strQvSL, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue


            '送風量容量
            strItem = modWordReading(gstrMainWordFile, 163)

            strValue = modChainStrArray(strGmSL, Me.mintCalcCount)

            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue


            ' The capacity row uses label 153, not the 164 used by the cooler blocks.
            strItem = modWordReading(gstrMainWordFile, 153)
            ' msngCSL goes through IndiUnitCh_Heat with gstrCapaUnit and then through RoundFormat
            ' with the same unit and "Off". The printed figure therefore tracks the selected
            ' capacity unit, matching the bracketed unit on the line.
            strValue = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngCSL), "Off", gstrCapaUnit)
            ' A strTab sits before strValue here, whereas the chained rows append strValue
            ' directly after the unit. Any gap before the first chained value must therefore come
            ' from the string that modChainStrArray returns.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strTab & strValue


        Else
            strItem = modWordReading(gstrMainWordFile, 175)

            strTotal = strTotal & strCRLF & strItem

        End If


    End Sub

    ''' <summary>
    ''' Writes the block governed by msngShIn: a heading plus one value line when the field is
    ''' nonzero, otherwise a single "none" heading. No arrays are read.
    ''' </summary>
    Public Sub frmResultFileOut_sShIn(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' As with msngCSL, any nonzero value, including a negative one, counts as present. Only
        ' exactly zero takes the Else branch.
        If msngShIn <> 0 Then

            strItem = modWordReading(gstrMainWordFile, 176)

            strTotal = strTotal & strCRLF & strItem

            strItem = modWordReading(gstrMainWordFile, 121)
            ' The single value goes through IndiUnitCh_dTemp with gstrTempUnit, then RoundFormat
            ' with the same unit, so it prints in the chosen temperature unit.
            strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShIn), "Off", gstrTempUnit)
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strTab & strValue


        Else

            ' Heading 177 is written alone when msngShIn is zero.
            strItem = modWordReading(gstrMainWordFile, 177)

            strTotal = strTotal & strCRLF & strItem

        End If


    End Sub

    ''' <summary>
    ''' Writes the OcH block from three form flags. mflgwithOCH picks one of two branches, and the
    ''' pair mflgDXOCH and mflgWOCH picks which heading and rows appear. Only the DX case adds the
    ''' volume and weight rows from strQvDxOcH and strGmDxOcH.
    ''' </summary>
    Public Sub frmResultFileOut_sOcH(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' mflgwithOCH = 0 takes the branch that also reports the "no option" case and chooses
        ' headings by case count. Any other value takes the Else branch.
        If (mflgwithOCH = 0) Then
            ' In VB, -1 is the value of True, so this test means mflgDXOCH set and mflgWOCH clear.
            ' The flags are matched as exact pairs, so when both are -1 none of the three tests
            ' match and nothing is appended.
            If (mflgDXOCH = -1) And (mflgWOCH = 0) Then
                ' The heading depends on the case count. For example, mintCalcCount = 1 gives
                ' label 181, while 2 or 3 gives label 201. The W case below follows the same rule
                ' with 182 and 202.
                If (mintCalcCount = 1) Then
                    strItem = modWordReading(gstrMainWordFile, 181)
                Else
                    strItem = modWordReading(gstrMainWordFile, 201)
                End If
                strTotal = strTotal & strCRLF & strItem

                ''送風量
                strItem = modWordReading(gstrMainWordFile, 163)

                ' The chained rows are built exactly as in the cooler blocks, with label 163 for
                ' both rows and only the bracketed unit telling them apart.
                strValue = modChainStrArray(strQvDxOcH, Me.mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

                ''送風量
                strItem = modWordReading(gstrMainWordFile, 163)
                strValue = modChainStrArray(strGmDxOcH, Me.mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
            End If

            ' The W-only case writes just a heading and no value rows.
            If (mflgDXOCH = 0) And (mflgWOCH = -1) Then
                If (mintCalcCount = 1) Then
                    strItem = modWordReading(gstrMainWordFile, 182)
                Else
                    strItem = modWordReading(gstrMainWordFile, 202)
                End If
                strTotal = strTotal & strCRLF & strItem

            End If

            ' Both flags clear writes heading 183 alone. This case exists only when mflgwithOCH is
            ' 0.
            If (mflgDXOCH = 0) And (mflgWOCH = 0) Then
                ''オプション無し
                strItem = modWordReading(gstrMainWordFile, 183)
                strTotal = strTotal & strCRLF & strItem
            End If

        Else
            ' In this branch heading 181 is used whatever mintCalcCount is. There is also no test
            ' for both flags being 0, so that combination appends nothing to strTotal.
            If (mflgDXOCH = -1) And (mflgWOCH = 0) Then
                strItem = modWordReading(gstrMainWordFile, 181)
                strTotal = strTotal & strCRLF & strItem
                ''送風量
                strItem = modWordReading(gstrMainWordFile, 163)

                ' The DX rows here are identical to those in the first branch; only the heading
                ' choice differs.
                strValue = modChainStrArray(strQvDxOcH, Me.mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

                ''送風量
                strItem = modWordReading(gstrMainWordFile, 163)
                strValue = modChainStrArray(strGmDxOcH, Me.mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
            End If

            ' The W-only case again writes heading 182 alone, with no rows and no dependence on
            ' the case count.
            If (mflgDXOCH = 0) And (mflgWOCH = -1) Then
                strItem = modWordReading(gstrMainWordFile, 182)
                strTotal = strTotal & strCRLF & strItem
            End If

        End If

    End Sub

End Class
End Namespace
