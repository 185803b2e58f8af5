' Builds part of a plain-text result report by appending labelled rows to the string strTotal,
' which the caller accumulates. Every routine takes the same long ByRef parameter list but reads
' or writes only strTotal, strItem, strValue, the separators strCRLF and strTab, and the result
' arrays it reports. A typical row is a line break, a label read by number from the word file
' named in gstrMainWordFile, a tab, a bracketed unit, then the per-case values joined by
' basRECIPW.modChainStrArray using mintCalcCount. Some rows appear only when a menu item is
' checked, so the report's layout depends on the form's menu state at call time. Rows appear in
' the output in the order the caller invokes these routines.
Option Strict Off
Option Explicit On

Namespace RecipW
Partial Class frmResin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the total heat rejection row. The label is word 168, the unit comes from
    ''' gstrCapaUnit, and the values come from strJHR. Because strItem and strValue are ByRef, they
    ''' still hold this row's label and value text when the routine returns.
    ''' </summary>
    Public Sub frmResultFileOut_sJHR(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        '総排熱量
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 168)
        ' mintCalcCount is passed along with the array, so the number of calculation cases on the
        ' row comes from that form field. The strJHR entries must already be filled before this
        ' call.
        strValue = basRECIPW.modChainStrArray(strJHR, mintCalcCount)
        ' No strTab is placed between the unit bracket and strValue, so any separation of the
        ' value columns comes from the chained text itself. Appending keeps every earlier row in
        ' strTotal.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the oil consumption row in L/day, but only while mnuOilcon is checked. If the item
    ''' is unchecked, strTotal, strItem and strValue are all left as they were.
    ''' </summary>
    Public Sub frmResultFileOut_sOilconsumption(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' This test wraps both branches, so an unchecked menu item leaves out the row completely,
        ' including the dash placeholder.
        If mnuOilcon.Checked = True Then
            ' A msngOilconsumption value of exactly -1 means there is no value to report. The row
            ' still appears, with its label and unit, but it shows a dash instead of the case
            ' values.
            If msngOilconsumption = -1 Then
                '油消費量
                strItem = basRECIPW.modWordReading(gstrMainWordFile, 401)
                ' Here a tab plus "  -" takes the place of the value columns. strValue is not
                ' assigned in this branch, so it keeps whatever text the previously called routine
                ' left in it.
                strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strTab & "  -"
            Else
                '油消費量
                strItem = basRECIPW.modWordReading(gstrMainWordFile, 401)
                ' Every msngOilconsumption value other than -1 takes this branch, including 0 and
                ' other negative numbers, and prints the strOilconsumption entries for each
                ' calculation case.
                strValue = basRECIPW.modChainStrArray(strOilconsumption, mintCalcCount)
                ' The unit is the fixed literal L/day, not a global unit string, so this row does
                ' not follow the unit settings used by the capacity and temperature rows.
                strTotal = strTotal & strCRLF & strItem & strTab & "[L/day]" & strValue
            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends the GD2 row. The label depends on the unit menu, and the bracketed unit text comes
    ''' from gstrGD2Unit.
    ''' </summary>
    Public Sub frmResultFileOut_sGD2(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        'GD2値
        If _mnuUnit_0.Checked = True Then
            ' With _mnuUnit_0 checked the label is word 418; otherwise it is word 404. Which
            ' word-file entry gets read therefore depends on the menu state at the moment of the
            ' call.
            strItem = basRECIPW.modWordReading(gstrMainWordFile, 418)
        Else
            strItem = basRECIPW.modWordReading(gstrMainWordFile, 404)
        End If
        ' The values come from strGD2 for the current number of cases, whichever label was chosen
        ' above.
        strValue = basRECIPW.modChainStrArray(strGD2, mintCalcCount)
        ' The label switches with the menu, but the unit is whatever gstrGD2Unit holds now. This
        ' routine does not set that value, so it must be assigned elsewhere before the report is
        ' built.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrGD2Unit & "]" & strValue

    End Sub
    ''' <summary>
    ''' Appends the required flywheel moment of inertia row, using label word 409 and the values in
    ''' strFlyWheel.
    ''' </summary>
    Public Sub frmResultFileOut_sFlyWheel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)


        '必要フライホイール慣性モーメント
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 409)
        ' Values are chained from strFlyWheel over mintCalcCount cases, in the same way as the
        ' other result rows.
        strValue = basRECIPW.modChainStrArray(strFlyWheel, mintCalcCount)
        ' No unit bracket is written on this row. The values follow the label's tab directly, so
        ' the row has one field fewer than rows that carry a unit.
        strTotal = strTotal & strCRLF & strItem & strTab & strValue

    End Sub
    ''' <summary>
    ''' Appends a "&lt;Remarks&gt;" heading line on its own line. The text is a fixed literal, not
    ''' read from the word file, and no values follow it.
    ''' </summary>
    Public Sub frmResultFileOut_sStrRemark(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        strTotal = strTotal & strCRLF & "<Remarks>"

    End Sub
    ''' <summary>
    ''' Appends the coefficient of performance row, using label word 162 and the values in strCOP.
    ''' </summary>
    Public Sub frmResultFileOut_sCOP(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        'CoP
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 162)
        ' strValue is replaced with the chained strCOP text, dropping whatever the previous
        ' routine left in it.
        strValue = basRECIPW.modChainStrArray(strCOP, mintCalcCount)
        ' "[-]" marks the values as dimensionless. Otherwise the row has the same layout as the
        ' capacity and temperature rows.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

    End Sub

    ''' <summary>
    ''' When mnuEv is checked, appends the capacity control efficiency row. A block of coefficient
    ''' percentages follows only when at least one of the two coefficients is not exactly 1.
    ''' </summary>
    Public Sub frmResultFileOut_sEv(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' The coefficient block is nested inside this test, so with mnuEv unchecked nothing at all
        ' is written, even if the coefficients differ from 1.
        If mnuEv.Checked = True Then
            '容量制御効率
            strItem = basRECIPW.modWordReading(gstrMainWordFile, 150)
            ' These per-case values come from strEv, unlike the coefficient rows below, which each
            ' show a single form-level number.
            strValue = basRECIPW.modChainStrArray(strEv, mintCalcCount)
            ' The unit is the fixed literal "[%]".
            strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

            ' This is an exact Single comparison with 1, so even 0.9999 triggers the block. If
            ' only one coefficient differs, both rows are still written, and the unchanged one
            ' shows 100. With both exactly 1, the heading and both rows are left out.
            If msngEvCoeff <> 1 Or msngKwCoeff <> 1 Then
                '**** 20040105 v2の時のみ追加 start **************
                '容量制御効率(制御時)
                strItem = basRECIPW.modWordReading(gstrMainWordFile, 195)
                ' This heading row carries only the label (word 195), with no tab, unit or value,
                ' so it reads as a title for the two rows below.
                strTotal = strTotal & strCRLF & strItem
                '軸動力
                strItem = basRECIPW.modWordReading(gstrMainWordFile, 154)
                ' This is one scalar, not a per-case array. For example, msngEvCoeff 0.85 is
                ' scaled to 85 and passed to gobjRar3.RoundFormat with "Off" and "%", which
                ' produces the text for this row. The label read just above is word 154.
                strValue = gobjRar3.RoundFormat(msngEvCoeff * 100.0, "Off", "%")
                ' An explicit strTab comes before this single value, unlike the chained rows,
                ' which append strValue straight after the unit bracket.
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue

                '回転数
                strItem = basRECIPW.modWordReading(gstrMainWordFile, 155)
                ' msngKwCoeff is formatted the same way under label word 155. For example, 1.2 is
                ' scaled to 120 before RoundFormat, and an unchanged coefficient of 1 shows as
                ' 100.
                strValue = gobjRar3.RoundFormat(msngKwCoeff * 100.0, "Off", "%")
                ' This row has the same layout as the previous one: label, tab, "[%]", tab, then
                ' the single formatted value.
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue

                '**** 20040105 end ********************
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends three rows in a row: strRTh in the capacity unit, then strCOPh and strCOPt as
    ''' dimensionless values, with labels from words 405, 406 and 407.
    ''' </summary>
    Public Sub frmResultFileOut_sHC(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        '実冷熱量
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 405)
        ' The first row follows the same capacity-unit pattern as the total heat rejection row,
        ' bracketing gstrCapaUnit before the chained strRTh values.
        strValue = basRECIPW.modChainStrArray(strRTh, mintCalcCount)
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrCapaUnit & "]" & strValue

        'Cop
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 406)
        ' strItem and strValue are overwritten for each of the three rows. After the routine
        ' returns, they hold only the last row's label (word 407) and the strCOPt text.
        strValue = basRECIPW.modChainStrArray(strCOPh, mintCalcCount)
        ' This row is unitless, like the plain COP row, but it takes its values from strCOPh.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

        'COPt
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 407)
        ' The last row of the group takes its values from strCOPt.
        strValue = basRECIPW.modChainStrArray(strCOPt, mintCalcCount)
        ' This closes the group. Nothing separates these three rows from the next routine's output
        ' except the usual strCRLF.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]" & strValue

    End Sub

    ''' <summary>
    ''' Appends a heading row with only a label (word 215), then the strGCOut value row under word
    ''' 408 in the temperature unit.
    ''' </summary>
    Public Sub frmResultFileOut_sGCPress(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' The heading's text comes from the word file, so its wording can change without changing
        ' this code.
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 215)
        ' This heading row has no tab, unit or value, which sets it apart from the data row that
        ' follows.
        strTotal = strTotal & strCRLF & strItem

        ' The label for the data row is word 408. It overwrites strItem, so after return the
        ' heading label is no longer held there.
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 408)
        ' The values come from strGCOut for the current number of cases.
        strValue = basRECIPW.modChainStrArray(strGCOut, mintCalcCount)
        ' The bracket is filled from gstrTempUnit, the same unit string used by the pinch and
        ' cooling water rows in this file.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends one row under label word 413, with the strTpinch values in the temperature unit.
    ''' </summary>
    Public Sub frmResultFileOut_sTpinch(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        ' The label is read from the word file by number, like every value row here, so the
        ' report's wording depends on the file named in gstrMainWordFile.
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 413)
        ' The values come from strTpinch over mintCalcCount cases.
        strValue = basRECIPW.modChainStrArray(strTpinch, mintCalcCount)
        ' The unit comes from gstrTempUnit, so this row changes unit together with the other
        ' temperature rows.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    ''' <summary>
    ''' Appends the minimum heat exchanger pinch row under label word 414, taking its values from
    ''' strTapro rather than strTpinch.
    ''' </summary>
    Public Sub frmResultFileOut_sTapro(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        '最低熱交ピンチ
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 414)
        ' Uses strTapro over mintCalcCount cases. The array must be filled before this call, like
        ' every other result array here.
        strValue = basRECIPW.modChainStrArray(strTapro, mintCalcCount)
        ' The unit comes from gstrTempUnit, the same as for the pinch row written by the previous
        ' routine.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

    '----------------------20070627------------------------------------
    Public Sub frmResultFileOut_sTwIn(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)

        '冷却水入口温度
        strItem = basRECIPW.modWordReading(gstrMainWordFile, 415)

        ' The cooling water inlet temperatures come from strTwIn, labelled with word 415, using
        ' the same chaining as the other temperature rows.
        strValue = basRECIPW.modChainStrArray(strTwIn, mintCalcCount)
        ' This last temperature row closes with gstrTempUnit and the chained values. Like every
        ' routine here, it adds no trailing line break; the next row's strCRLF separates it.
        strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrTempUnit & "]" & strValue

    End Sub

End Class
End Namespace
