' Appends closing notes to a result text being built in strTotal: each method checks form fields,
' menu check marks or a flag argument and, when its condition holds, adds one or more lines, each
' preceded by strCRLF. Line texts come from modWordReading on gstrMainWordFile by entry number.
' Value lines add strTab, a unit in brackets and text that modChainStrArray builds from a per-case
' string array and mintCalcCount. All methods take the same long ByRef parameter list, though each
' reads only a handful; strTotal carries the result back, and strItem and strValue serve as
' scratch whose last assigned value the caller sees, left untouched when a condition fails. The
' methods share no state besides the form fields they read, so the order in which they are called
' sets the order of the notes in strTotal.
Option Strict Off
Option Explicit On
Imports ATLRar1071
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
#Region "Public Declarations"
#End Region
#Region "Private Declarations"

#End Region
    ''' <summary>
    ''' Picks the OCL note from form fields alone. mflgwithOCL selects one of two branches, and in
    ''' each the pair mflgDXOCL and mflgWOCL is matched against exact combinations of 0 and -1, the
    ''' value Visual Basic uses for True. The output depends only on these fields, mintCalcCount,
    ''' and the arrays strQvDxOcL and strGmDxOcL. A pair that matches no case, such as both -1 or
    ''' any value other than 0 and -1, adds nothing at all.
    ''' </summary>
    Public Sub frmResultFileOut_sOcL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        'Limit Error Comment on OCL****************************
        If mflgwithOCL = 0 Then
            ' DX set and W clear, with mflgwithOCL = 0: a heading line followed by two value
            ' lines, three new lines in all, each starting with strCRLF.
            If mflgDXOCL = -1 And mflgWOCL = 0 Then
                ' The heading depends on the number of calculation cases: exactly one case takes
                ' entry 184, and any other count, including 0, takes entry 199.
                If mintCalcCount = 1 Then
                    strItem = modWordReading(gstrMainWordFile, 184)
                Else
                    strItem = modWordReading(gstrMainWordFile, 199)
                End If
                ' The heading is appended on its own, with no tab, unit or value after it.
                strTotal = strTotal & strCRLF & strItem

                ' Both value lines below take their label from entry 163; only the unit in
                ' brackets sets the volume line apart from the weight line.
                strItem = modWordReading(gstrMainWordFile, 163)
                ' The value text is whatever modChainStrArray returns for strQvDxOcL and
                ' mintCalcCount; it is used as is, with no further formatting here.
                strValue = modChainStrArray(strQvDxOcL, mintCalcCount)
                ' Layout is label, tab, unit in brackets from gstrVolumeUnit, then the value text
                ' joined with no separator, so any spacing between the unit and the values has to
                ' come from the text modChainStrArray returns.
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

                strItem = modWordReading(gstrMainWordFile, 163)
                strValue = modChainStrArray(strGmDxOcL, mintCalcCount)
                ' Same layout with gstrWeightUnit; the weight line always comes right after the
                ' volume line.
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
            End If
            ' W set and DX clear: a heading only, with no value lines, again chosen by
            ' mintCalcCount, with entry 185 for a single case and 200 for any other count.
            If mflgDXOCL = 0 And mflgWOCL = -1 Then
                If mintCalcCount = 1 Then
                    strItem = modWordReading(gstrMainWordFile, 185)
                Else
                    strItem = modWordReading(gstrMainWordFile, 200)
                End If
                strTotal = strTotal & strCRLF & strItem
            End If
            ' Both clear: one fixed note from entry 186, whatever mintCalcCount is. This case is
            ' handled only in this branch; when mflgwithOCL is non-zero, the same pair adds
            ' nothing.
            If mflgDXOCL = 0 And mflgWOCL = 0 Then
                strItem = modWordReading(gstrMainWordFile, 186)
                strTotal = strTotal & strCRLF & strItem
            End If
        Else
            ' Taken for any non-zero mflgwithOCL, not only -1. The DX-only output matches the
            ' first branch, except that the heading is always entry 184; with mintCalcCount = 3,
            ' for example, the first branch would write 199 but this one still writes 184.
            If mflgDXOCL = -1 And mflgWOCL = 0 Then
                strItem = modWordReading(gstrMainWordFile, 184)
                strTotal = strTotal & strCRLF & strItem

                ' The two value lines are built exactly as in the first branch, so a change to
                ' their layout has to be made in both places to keep the outputs matching.
                strItem = modWordReading(gstrMainWordFile, 163)
                strValue = modChainStrArray(strQvDxOcL, mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

                strItem = modWordReading(gstrMainWordFile, 163)
                strValue = modChainStrArray(strGmDxOcL, mintCalcCount)
                strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
            End If
            ' The W-only heading is likewise always entry 185, regardless of the case count.
            If mflgDXOCL = 0 And mflgWOCL = -1 Then
                strItem = modWordReading(gstrMainWordFile, 185)
                strTotal = strTotal & strCRLF & strItem
            End If
        End If

    End Sub

    Public Sub frmResultFileOut_sHtype(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Adds the note from entry 188 only when flgHtypMsg is 0; any other value, not just -1,
        ' suppresses it. The flag is read here and never changed.
        If flgHtypMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 188)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    Public Sub frmResultFileOut_sPump(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' Same pattern with flgPumpMsg and entry 189: the note is added when the flag is 0 and
        ' skipped for every other value.
        If flgPumpMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 189)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    Public Sub frmResultFileOut_sBBtyp(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' flgBBMsg = 0 adds the note from entry 190; any other value leaves strTotal and strItem
        ' as they were.
        If flgBBMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 190)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    Public Sub frmResultFileOut_sBelt(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' flgBeltMsg = 0 adds the note from entry 191; otherwise nothing is appended and strItem
        ' keeps its previous value.
        If flgBeltMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 191)
            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub

    Public Sub frmResultFileOut_s16WB(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' This check uses form fields rather than a flag argument. The note from entry 203 is
        ' added when mintCylH or mintCylL equals exactly 16; both at 16 still add it once, and
        ' values such as 12 on both sides add nothing.
        If mintCylH = 16 Or mintCylL = 16 Then
            strItem = modWordReading(gstrMainWordFile, 203)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub
    Public Sub frmResultFileOut_s12K(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        ' flg12KMsg = 0 adds the note from entry 196; any other value skips it.
        If flg12KMsg = 0 Then
            strItem = modWordReading(gstrMainWordFile, 196)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub
    ''' <summary>
    ''' Adds up to three notes from two independent menu check marks. The possible results are
    ''' nothing, 192 alone, 192 then 193, 194 alone, or either of the 192 outcomes followed by 194;
    ''' 193 never appears without 192.
    ''' </summary>
    Public Sub frmResultFileOut_sProtect(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        '********** for software protect **********
        If mnuProtect.Checked = True Then
            ' Entry 192 is added whenever mnuProtect is checked, whatever the error state.
            strItem = modWordReading(gstrMainWordFile, 192)
            strTotal = strTotal & strCRLF & strItem
            ' Entry 193 needs both the mnuProtect check mark and the form field mflgTotalErr = 0;
            ' the flgProtect and flgErr arguments play no part in this test.
            If mflgTotalErr = 0 Then
                strItem = modWordReading(gstrMainWordFile, 193)
                strTotal = strTotal & strCRLF & strItem
            End If
        End If

        ' Checked apart from mnuProtect, so entry 194 can appear on its own; when both items are
        ' checked, it always comes after 192 and any 193.
        If mnuOutFormProtect.Checked = True Then
            strItem = modWordReading(gstrMainWordFile, 194)
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub
    ''' <summary>
    ''' Adds Ev lines only when the mnuEv menu item is checked. In that case the two value lines are
    ''' always written, and a coefficient block follows only when either coefficient differs from
    ''' exactly 1.
    ''' </summary>
    Public Sub frmResultFileOut_sEv(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef strLimitMsg As String, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strBooster() As String, ByRef strOptH() As String, ByRef strOptL() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strKwH() As String, ByRef strKwL() As String, ByRef strRtTonJ() As String, ByRef strRpmH() As String, ByRef strRpmL() As String, ByRef strUnloadH() As String, ByRef strUnloadL() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHRH() As String, ByRef strOHRL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOcH() As String, ByRef strGmDxOcL() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOcH() As String, ByRef strQvDxOcL() As String, ByRef strQvSL() As String, ByRef strJHRH() As String, ByRef strJHRL() As String, ByRef strOilconsumptionH() As String, ByRef strOilconsumptionL() As String, ByRef strOilaftersepaH() As String, ByRef strOilaftersepaL() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)
        'Output Ev COP if necessary
        If mnuEv.Checked Then
            ' The H line uses entry 151 and strEvH, and the L line uses entry 152 and strEvL. Both
            ' use the layout of the other value lines: label, tab, a literal [%], then the
            ' modChainStrArray text joined with no separator.
            strItem = modWordReading(gstrMainWordFile, 151)
            strValue = modChainStrArray(strEvH, mintCalcCount)
            strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

            strItem = modWordReading(gstrMainWordFile, 152)
            strValue = modChainStrArray(strEvL, mintCalcCount)
            strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

            ' This is an exact comparison with 1.0: a coefficient of exactly 1 passes, while any
            ' other value, even 0.99 or 1.01, counts as different. One differing coefficient is
            ' enough, and then both are printed, with the unchanged one shown as 100.
            If msngEvCoeff <> 1.0# Or msngKwCoeff <> 1.0# Then
                ' Entry 195 is a heading line written before the two coefficient lines.
                strItem = modWordReading(gstrMainWordFile, 195)
                strTotal = strTotal & strCRLF & strItem

                strItem = modWordReading(gstrMainWordFile, 154)
                ' The coefficient is scaled by 100 before formatting, so 1.0 becomes 100 and 0.95
                ' becomes about 95. A Single such as 0.95 is not exact in binary, so the product
                ' is near 95 but not exactly 95, and the printed text depends on the rounding
                ' RoundFormat applies.
                strValue = gobjRar3.RoundFormat(msngEvCoeff * 100.0#, "Off", "%")
                ' Here a strTab sits between [%] and the value, while the array value lines join
                ' modChainStrArray output directly after the bracket; keep this difference in mind
                ' when aligning columns.
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue

                strItem = modWordReading(gstrMainWordFile, 155)
                ' Same scaling and layout for msngKwCoeff under entry 155; this line always
                ' follows the Ev coefficient line.
                strValue = gobjRar3.RoundFormat(msngKwCoeff * 100.0#, "Off", "%")
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue
            End If
        End If

    End Sub


End Class
End Namespace
