' Builds the result-file text one labelled row at a time. Each method reads a caption by number
' from the word file and joins one result array with modChainStrArray, up to mintCalcCount
' entries. It then appends caption, tab, bracketed unit and values to the shared strTotal. Every
' method takes the same long ByRef parameter list, but each reads only a handful of them: strCRLF,
' strTab, strTotal and the array or form fields it prints. The cooler blocks depend on menu check
' marks and the suction-line blocks on whether a form field is nonzero. No method clears strTotal,
' so rows appear in the order the methods are run.
#Region "Option Definitions"
Option Strict Off
Option Explicit On
#End Region

Imports Newtone.ProtectKit
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "Class declaration"

#End Region

    ''' <summary>
    ''' Appends one row with caption 144 and the strGM values in the weight unit. Although every
    ''' parameter is ByRef, only strItem, strValue and strTotal are assigned. After return, strItem
    ''' and strValue still hold this row's caption and joined values until the next row method
    ''' overwrites them.
    ''' </summary>
    Public Sub frmResultFileOut_sGM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '[ID : 144]
        strItem = modWordReading(gstrMainWordFile, 144)
        ' The number of entries joined comes from the form-level mintCalcCount, not from the Count
        ' parameter, which this method never reads. An array shorter than that count is left to
        ' modChainStrArray to handle.
        strValue = modChainStrArray(strGM, mintCalcCount)
        ' Each row begins with strCRLF instead of ending with one, so strTotal does not end in a
        ' line break added here. Example: strTotal "H", caption "G", unit "U" and joined values
        ' "V" give "H", a line break, then "G", a tab, "[U]V". Nothing is inserted between the
        ' closing bracket and the values, so any separator before the first value must already be
        ' in strValue.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Same row layout as the strGM row, using caption 145, the strGL array and the weight unit.
    ''' </summary>
    Public Sub frmResultFileOut_sGL(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '[ID : 145]
        strItem = modWordReading(gstrMainWordFile, 145)
        ' Joins strGL entries under the same mintCalcCount limit as every other array row, so all
        ' rows print the same number of calculation columns.
        strValue = modChainStrArray(strGL, mintCalcCount)
        ' Uses gstrWeightUnit, read at the moment this runs, so changing that setting changes the
        ' bracket in both mass-flow rows together.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends caption 146 with the strOHR values. It is bracketed with gstrCapaUnit rather than a
    ''' weight unit, so it follows the capacity unit setting like the RTM and cooler capacity rows.
    ''' </summary>
    Public Sub frmResultFileOut_sOHR(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '[ID : 146]
        strItem = modWordReading(gstrMainWordFile, 146)
        ' Only strOHR is read here; the many other arrays in the parameter list pass through
        ' untouched.
        strValue = modChainStrArray(strOHR, mintCalcCount)
        ' Same layout as the mass-flow rows, with the capacity unit in the bracket.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends caption 149 with the strRTM values in the capacity unit, following the same
    ''' single-row pattern as the rows above it.
    ''' </summary>
    Public Sub frmResultFileOut_sRTM(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '[ID : 149]
        strItem = modWordReading(gstrMainWordFile, 149)
        ' The caption number and the array are chosen independently, so pairing a different
        ' caption with strRTM only needs the number changed above.
        strValue = modChainStrArray(strRTM, mintCalcCount)
        ' Ends the row without a trailing line break; the next appended row supplies its own
        ' leading strCRLF.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends caption 162 with the strCOP values. Unlike the other rows, its unit bracket is a
    ''' fixed literal rather than a unit setting.
    ''' </summary>
    Public Sub frmResultFileOut_sCOP(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        '[ID : 162 COP]
        strItem = modWordReading(gstrMainWordFile, 162)
        ' Joins strCOP exactly as the other arrays are joined, so COP columns line up with the
        ' capacity and flow columns for the same calculation count.
        strValue = modChainStrArray(strCOP, mintCalcCount)
        ' "[-]" is written literally, so this header stays the same whichever unit settings are
        ' active.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

    End Sub


    ''' <summary>
    ''' Writes the intercooler section: a full block with caption, flows and capacity when its menu
    ''' item is checked, or a single caption line otherwise.
    ''' </summary>
    Public Sub frmResultFileOut_sIntCool(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The branch follows the menu check mark at the moment this runs. strQvIc, strGmIc and
        ' strRTIC are read only in the checked branch, so their contents have no effect on the
        ' output when the item is unchecked.
        If (mnuIntCooler.Checked) Then

            '[ID : 170] ' 中間加冷却（IC ON）
            strItem = modWordReading(gstrMainWordFile, 170)
            ' The section caption is a row of its own, with no tab, unit or values after it.
            strTotal = strTotal & strCRLF & strItem

            '[ID : 163]
            strItem = modWordReading(gstrMainWordFile, 163)
            ' Volume flow for the intercooler comes from strQvIc and is bracketed with
            ' gstrVolumeUnit on the next line.
            strValue = modChainStrArray(strQvIc, mintCalcCount)
            ' Same layout as the other array rows, with the volume unit in the bracket.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

            ' Caption 163 is read a second time for the mass-flow row. The volume and weight rows
            ' therefore carry identical caption text and differ only in their bracketed unit and
            ' values.
            strItem = modWordReading(gstrMainWordFile, 163)
            ' strGmIc supplies the mass-flow values for the same calculations as the volume row
            ' above.
            strValue = modChainStrArray(strGmIc, mintCalcCount)
            ' Bracketed with gstrWeightUnit, so this row differs from the previous one only in
            ' unit and values.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

            '[ID : 164]
            strItem = modWordReading(gstrMainWordFile, 164)
            ' Caption 164 with the strRTIC values forms the intercooler capacity row, the last of
            ' the three rows in the checked block.
            strValue = modChainStrArray(strRTIC, mintCalcCount)
            ' Bracketed with the capacity unit, matching the OHR and RTM rows.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

        Else

            '[ID : 171]
            strItem = modWordReading(gstrMainWordFile, 171)
            ' Only one caption line is written in this branch: no unit and no values. strValue is
            ' not assigned, so it keeps whatever the previous row left in it.
            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub
    ''' <summary>
    ''' Writes the gas-cooler section with the same structure as the intercooler section, switched
    ''' by mnuGasCooler and fed from the Gc arrays.
    ''' </summary>
    Public Sub frmResultFileOut_sGasCool(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Only the checked branch reads strQvGc, strGmGc and strRTGC; when the item is unchecked,
        ' only caption 173 is printed.
        If (mnuGasCooler.Checked) Then

            '[ID : 172] ' 合流冷却(GC ON)
            strItem = modWordReading(gstrMainWordFile, 172)
            ' The GC section caption stands alone on its line before the three data rows.
            strTotal = strTotal & strCRLF & strItem

            '[ID : 163]
            strItem = modWordReading(gstrMainWordFile, 163)
            ' strQvGc supplies the volume flows, shown under caption 163 like the intercooler
            ' volume row.
            strValue = modChainStrArray(strQvGc, mintCalcCount)
            ' Volume unit in the bracket, same layout as the other array rows.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

            ' Caption 163 is reused here too, so the two flow rows are told apart only by unit.
            strItem = modWordReading(gstrMainWordFile, 163)
            ' strGmGc supplies the mass flows for the gas cooler.
            strValue = modChainStrArray(strGmGc, mintCalcCount)
            ' Weight unit in the bracket; otherwise identical to the volume row above.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

            '[ID : 164]
            strItem = modWordReading(gstrMainWordFile, 164)
            ' Caption 164 with strRTGC gives the gas-cooler capacity row.
            strValue = modChainStrArray(strRTGC, mintCalcCount)
            ' Capacity unit in the bracket, ending the checked block.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue
        Else

            '[ID : 173] ' 合流冷却(GC OFF)
            strItem = modWordReading(gstrMainWordFile, 173)
            ' A single caption line with no values, as in the intercooler off branch.
            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub

    ''' <summary>
    ''' Writes the suction-line load section. It prints flows and a single load figure when the form
    ''' field msngCSL is nonzero, and a single caption line otherwise.
    ''' </summary>
    Public Sub frmResultFileOut_sSidLoad(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Any nonzero msngCSL, including a negative one, selects the detailed block. Only exactly
        ' 0 prints caption 175 alone.
        If msngCSL <> 0 Then
            '[ID : 174] ' 吸入配管負荷
            strItem = modWordReading(gstrMainWordFile, 174)
            ' The section caption is appended on its own line before the data rows.
            strTotal = strTotal & strCRLF & strItem

            '[ID : 163]
            strItem = modWordReading(gstrMainWordFile, 163)
            ' strQvSL supplies the volume flows under caption 163.
            strValue = modChainStrArray(strQvSL, mintCalcCount)
            ' Same volume-row layout as in the cooler sections.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue

            ' Caption 163 is reused for the mass-flow row, as in the cooler blocks.
            strItem = modWordReading(gstrMainWordFile, 163)
            ' strGmSL supplies the mass flows for the same calculations.
            strValue = modChainStrArray(strGmSL, mintCalcCount)
            ' Weight unit in the bracket.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue

            ' Caption 153, not 164, labels the load row here, and its value is one figure from
            ' msngCSL rather than a joined array.
            strItem = modWordReading(gstrMainWordFile, 153)
            ' The parentheses around msngCSL make VB pass a copy, so the conversion cannot change
            ' the form field even if its parameter is ByRef. The value is converted to
            ' gstrCapaUnit by IndiUnitCh_Heat, then formatted by gobjRar3.RoundFormat with "Off"
            ' and the same unit.
            strValue = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, (msngCSL)), "Off", gstrCapaUnit)
            ' An explicit strTab sits between the bracket and this single value, whereas the array
            ' rows append strValue with nothing in between.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strTab & strValue

        Else

            '[ID : 175] ' 吸入配管負荷なし
            strItem = modWordReading(gstrMainWordFile, 175)
            ' Only caption 175 is written when msngCSL is 0, with no unit or value.
            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub


    ''' <summary>
    ''' Writes the suction-line superheat section: a caption and one converted value when msngShIn
    ''' is nonzero, or a single caption line when it is exactly 0.
    ''' </summary>
    Public Sub frmResultFileOut_sShIn(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' As with the load check, a negative msngShIn also counts as nonzero and prints the
        ' detailed lines.
        If msngShIn <> 0 Then

            '[ID : 176] ' 吸入配管圧力損失
            strItem = modWordReading(gstrMainWordFile, 176)
            ' The section caption gets its own line before the value row.
            strTotal = strTotal & strCRLF & strItem

            '[ID : 121]
            strItem = modWordReading(gstrMainWordFile, 121)
            ' msngShIn is passed in parentheses, so only a copy reaches IndiUnitCh_dTemp. It is
            ' converted to gstrTempUnit and formatted with RoundFormat in the same way as the
            ' suction-load figure.
            strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, (msngShIn)), "Off", gstrTempUnit)
            ' Same single-value layout as the load row: tab, temperature unit in brackets, another
            ' tab, then the formatted value.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strTab & strValue

        Else

            '[ID : 177] ' 吸入配管圧力損失なし
            strItem = modWordReading(gstrMainWordFile, 177)
            ' Only caption 177 is written when msngShIn is 0. strValue is left unchanged in this
            ' branch.
            strTotal = strTotal & strCRLF & strItem

        End If

    End Sub
End Class
End Namespace
