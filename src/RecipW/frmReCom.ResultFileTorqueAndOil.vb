' Builds rows of a text result report by appending them to the caller's accumulated string
' strTotal. Each routine starts its rows with strCRLF, and most rows then hold a label, strTab, a
' bracketed unit and a value string built from one per-calculation string array and the form's
' mintCalcCount. All routines share one long ByRef parameter list, but each reads only the few
' arrays it needs. Besides strTotal, they write only to strItem and strValue, except the torque
' routine, which also rewrites six global torque values. Row order is decided only by the order in
' which the caller invokes these routines, because strTotal grows by concatenation and nothing is
' inserted or removed. Some rows depend on menu check states, so the same data can give reports
' with different rows.
Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form
	
    '    Input parameters:Common
    '
    '               FileNo     : Output file no
    '               Count      : Count of system
    '               tmpStr      : The string of a real
    '               NL          : New line code
    '               strTotal    : The output string
    '               strItem     : Item
    '               strValue    : The output string
    '               strCRLF     : Item-wise new line characters
    '               strTab      : The string of strTab
    '               strErr      : The string of an error message
    '               flgProtect  : Check flag of executing compression protection
    '               flgErr      : Check flag of error
    '               flgBeltMsg  : Check flag of belt ratio message
    '               flgPumpMsg  : Check flag of pump index message
    '               flgHtypMsg  : Check flag of calculation type message
    '               flgBBMsg    : Check flag of obj B/B M/H calculation type message
    '               flgSpecErr  : Check flag of something error
    '
    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted torque of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System torque
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_ktrq(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Torque(To)
        strItem = modWordReading(gstrSubWordFile, 850)
        ' Adds the torque section heading as a bare line, with no tab, unit or values. The heading
        ' is entry 850 of gstrSubWordFile, not the main word file used by the other routines, and
        ' it comes before the six torque rows that follow.
        strTotal = strTotal & strCRLF & strItem
        ' Replaces the global gsngTo with its value converted by UNIT.modUnitChngTrq_Indi for
        ' gstrTrqUnit, then rounded by gobjRar3.RoundRadixPoint with the arguments 1 and "Off".
        ' The rounded result goes through Str and back through CSng so it can be stored as a
        ' Single again. The global is overwritten in place, so the converted value is what any
        ' later reader of gsngTo sees.
        gsngTo = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngTo), "Off")))
        ' Applies the same conversion and rounding, overwriting the global in place, to gsngTb,
        ' gsngToL, gsngTbL, gsngTu and gsngTf, one line each.
        gsngTb = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngTb), "Off")))
        gsngToL = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngToL), "Off")))
        gsngTbL = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngTbL), "Off")))
        gsngTu = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngTu), "Off")))
        gsngTf = CSng(Str(gobjRar3.RoundRadixPoint(1, UNIT.modUnitChngTrq_Indi(gstrTrqUnit, gsngTf), "Off")))
        'To
        strItem = "To"
        ' The printed torque values come from the strTo array, not from the globals converted
        ' above. Nothing later in this routine reads those globals. The column count is the form
        ' field mintCalcCount; the Count parameter is not used here.
        strValue = modChainStrArray(strTo, mintCalcCount)
        ' Every torque row has the same layout: strCRLF, the label, strTab, the torque unit in
        ' brackets, then strValue. strValue is appended directly after the closing bracket with no
        ' separator added here. For example, if gstrTrqUnit held "Nm", the row would read as a new
        ' line, "To", a tab, "[Nm]" and then whatever modChainStrArray returned for strTo.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue
        'Tb
        strItem = "Tb"
        ' strValue is reassigned for every row, so each row shows only its own array. A row never
        ' carries over text from the previous one.
        strValue = modChainStrArray(strTb, mintCalcCount)
        ' The Tb row shares its unit bracket with the To row, because all six torque rows take the
        ' same gstrTrqUnit.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue
        'ToL
        strItem = "ToL"
        ' The label for this row is the literal "ToL" rather than a word-file entry, as for the
        ' other torque rows.
        strValue = modChainStrArray(strToL, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue
        'TbL
        strItem = "TbL"
        ' The TbL values are built from strTbL with the same mintCalcCount column count as the
        ' other rows, which keeps the columns lined up across the torque block.
        strValue = modChainStrArray(strTbL, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue
        'Tu
        strItem = "Tu"
        ' The Tu row is built like the rows above it; only the label and the array change.
        strValue = modChainStrArray(strTu, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue
        'Tf
        strItem = "Tf"
        ' This is the last torque row. Because strItem and strValue are ByRef, the caller's
        ' variables still hold "Tf" and the Tf value string when the routine returns.
        strValue = modChainStrArray(strTf, mintCalcCount)
        ' Closes the torque block. strTotal is not followed by strCRLF, so the next routine's own
        ' leading strCRLF starts the next line.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTrqUnit & "]" & strValue

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the error message of the output of lower limit of the capacity of a compressor
    '               on the write file by the input event.
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:The Message
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_Limit(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Message
        strItem = mstrLimitMsg
        ' The limit message is added as its own line without a tab, unit or value columns.
        ' strValue is not assigned here, so it keeps whatever the previously called routine left
        ' in it. The message text comes entirely from the form field mstrLimitMsg.
        strTotal = strTotal & strCRLF & strItem

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted sJHR of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System JHR
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sJHR(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'JHR
        strItem = modWordReading(gstrMainWordFile, 168)
        ' The JHR values come from strJHR and use mintCalcCount for the number of columns, like
        ' every other value row in these routines.
        strValue = modChainStrArray(strJHR, mintCalcCount)
        ' The JHR row uses gstrCapaUnit, the same unit string as the RTh row in
        ' frmResultFileOut_sHC. Changing that global therefore changes both rows together.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted Oilconsumption of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System Oilconsumption
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sOilconsumption(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Oil consumption
        If mnuOilCon.Checked = True Then
            ' The oil rows appear only when the mnuOilCon menu item is checked; otherwise nothing
            ' is appended, not even a placeholder. A value of -1 in msngOilconsumption picks a
            ' placeholder row instead of the array values. For example, with the menu checked and
            ' msngOilconsumption = -1, the row ends in a tab and "  -".
            If msngOilconsumption = -1 Then
                strItem = modWordReading(gstrMainWordFile, 401)
                ' The placeholder row adds its own strTab before "  -". The value branch below
                ' adds no separator and relies on whatever strValue contains. The unit "[L/day]"
                ' is a fixed literal, not a global unit string.
                strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strTab & "  -"
            Else
                ' Same label entry, 401, as the placeholder branch, so both cases carry the same
                ' row name.
                strItem = modWordReading(gstrMainWordFile, 401)
                ' strValue is set only in this branch. In the placeholder branch it keeps the
                ' previous routine's text.
                strValue = modChainStrArray(strOilconsumption, mintCalcCount)
                ' Same layout as the placeholder row except for the value part, so the label and
                ' unit columns line up in both cases.
                strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strValue
            End If
        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted GD2 of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System GD2
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frm Result FileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sGD2(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'GD2
        If _mnuUnit_0.Checked Then
            ' The GD2 label depends on the _mnuUnit_0 menu check: entry 418 when it is checked and
            ' entry 404 otherwise. The unit bracket does not follow this choice; it always comes
            ' from gstrGD2Unit.
            strItem = modWordReading(gstrMainWordFile, 418)
        Else
            strItem = modWordReading(gstrMainWordFile, 404)
        End If
        ' The GD2 values are built from strGD2 with mintCalcCount, whichever label was chosen
        ' above.
        strValue = modChainStrArray(strGD2, mintCalcCount)
        ' The row has the standard layout: label, strTab, bracketed gstrGD2Unit, then the values.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrGD2Unit & "]" & strValue

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted Fly wheel of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System Fly wheel
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frm Result FileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sFlyWheel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Fly wheel
        strItem = modWordReading(gstrMainWordFile, 409)
        ' The fly wheel values come from strFlyWheel. Unlike the other value rows, this one has no
        ' unit bracket.
        strValue = modChainStrArray(strFlyWheel, mintCalcCount)
        ' strValue follows strTab directly with no bracketed unit, so this row has one field fewer
        ' than the others before its values.
        strTotal = strTotal & strCRLF & strItem & strTab & strValue

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted Oilaftersepa of the write file on the system at the input event
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System Oilaftersepa
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sOilaftersepa(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'Oil after separator
        If mnuOilCon.Checked = True Then
            ' This is gated like the oil consumption row: it needs mnuOilCon checked, and it also
            ' tests msngOilconsumption, not a separate field for this row. The two oil rows
            ' therefore switch between values and placeholder together. For example, when
            ' msngOilconsumption is -1, both rows print "  -".
            If msngOilconsumption = -1 Then
                strItem = modWordReading(gstrMainWordFile, 410)
                ' The placeholder row uses the fixed unit "[ppmwt%]" and adds its own strTab
                ' before "  -", as the oil consumption placeholder does.
                strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strTab & "  -"
            Else
                ' Same label entry, 410, in both branches, so only the value part differs between
                ' them.
                strItem = modWordReading(gstrMainWordFile, 410)
                ' The values are built from strOilaftersepa with mintCalcCount. This happens only
                ' when msngOilconsumption is not -1.
                strValue = modChainStrArray(strOilaftersepa, mintCalcCount)
                ' strValue is appended right after the fixed unit bracket, matching the oil
                ' consumption row's value branch.
                strTotal = strTotal & strCRLF & strItem & strTab & "[ppmwt%]" & strValue
            End If
        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    '   Purpose : Substitute the being outputted THR and COP on the system at the time of heating/cooling on the
    '             written file in the input event surely.
    '--------------------------------------------------------------------------------------------------------------
    '   Input parameters:System RTh
    '                   :System COPh
    '                   :System COPt
    '                   :The point of a table
    '
    '   Call procedure  :frmReCom.frmResultFileOut (txt)
    '                   :frmReCom.frmResultFileOut (xls)
    Public Sub frmResultFileOut_sHC(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String, ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String, ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String, ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String, ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String, ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String, ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String, ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String)

        'RTh
        strItem = modWordReading(gstrMainWordFile, 405)
        ' The three rows in this routine are appended with no menu check, so they always appear
        ' whenever it is called. Their order is RTh, then COPh, then COPt.
        strValue = modChainStrArray(strRTh, mintCalcCount)
        ' The RTh row uses gstrCapaUnit, the same unit as the JHR row.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue
        'COPh
        strItem = modWordReading(gstrMainWordFile, 406)
        ' The COPh values come from strCOPh, built with the same mintCalcCount as the other rows.
        strValue = modChainStrArray(strCOPh, mintCalcCount)
        ' Both COP rows use the fixed bracket "[-]" rather than a unit global, so a change to a
        ' unit setting does not alter them.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue
        'COPt
        strItem = modWordReading(gstrMainWordFile, 407)
        ' The COPt values come from strCOPt, built the same way as the COPh row.
        strValue = modChainStrArray(strCOPt, mintCalcCount)
        ' This is the last row in the routine. On return, strItem and strValue hold the COPt label
        ' and values in the caller's variables.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

    End Sub

End Class
End Namespace
