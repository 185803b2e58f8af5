Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    'プロシージャ名称   : ファイル出力
    '機能               : ファイル出力
    '戻り値　　　　　　 : すべて外部変数
    '-------------------------------------------------------------------------------
    Public Sub frmResultFileOut_sOc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                   ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                   ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                   ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                   ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                   ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                   ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                   ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                   ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                   ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                   ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                   ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                   ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                   ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                   ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                   ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                   ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                   ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                   ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Only three flag combinations write anything. When both flags are -1, this section adds
        ' nothing. The flow and weight lines appear only when mflgDXOC is -1 and mflgWOC is 0.
        If mflgDXOC = -1 And mflgWOC = 0 Then
            ' Labels are looked up by number in gstrMainWordFile. The number identifies the report
            ' line, so changing it changes the text printed.
            strItem = modWordReading(gstrMainWordFile, 178)
            ' Each addition starts with strCRLF instead of ending with one, so every section
            ' begins on its own line, whatever order the caller appends them in.
            strTotal = strTotal & strCRLF & strItem
            ' strItem is reassigned for every row instead of being reused, so each label is
            ' fetched fresh even when its number matches the row before. Because strItem is passed
            ' ByRef, the caller gets back whichever label this method fetched last.
            strItem = modWordReading(gstrMainWordFile, 163)
            ' modChainStrArray joins the first mintCalcCount entries into one string, so the row
            ' has one value per calculation case.
            strValue = modChainStrArray(strQvDxOc, mintCalcCount)
            ' The unit comes from gstrVolumeUnit, so the bracket follows whatever unit setting the
            ' report was built with.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrVolumeUnit & "]" & strValue
            ' The number 163 is fetched a second time here, so this row prints the same text as
            ' the volume row. Changing only this number would give the weight row its own label
            ' and leave the volume row as it is.
            strItem = modWordReading(gstrMainWordFile, 163)
            ' Both arrays are joined with the same mintCalcCount. Cell n of the weight row
            ' therefore sits under cell n of the volume row, as long as the caller filled
            ' strQvDxOc and strGmDxOc in the same case order.
            strValue = modChainStrArray(strGmDxOc, mintCalcCount)
            ' This line shares label 163 with the volume line above. Only the unit in brackets
            ' tells the two rows apart.
            strTotal = strTotal & strCRLF & strItem & strTab & "[" & gstrWeightUnit & "]" & strValue
        End If

        ' With mflgDXOC at 0 and mflgWOC at -1, only heading 179 is written, with no value rows.
        ' strValue is not touched, so the caller keeps the value it passed in.
        If mflgDXOC = 0 And mflgWOC = -1 Then
            ' Label 179 is read from the same word file as every other label in this method, so it
            ' switches language or wording along with the rest of the report.
            strItem = modWordReading(gstrMainWordFile, 179)
            ' Only the heading goes into strTotal here. There is no tab, unit or joined value
            ' after it, so this line holds no per-case cells.
            strTotal = strTotal & strCRLF & strItem
        End If

        ' The three conditions test separate flag pairs, so one call adds text from at most one
        ' branch. Any value other than 0 or -1 in either flag matches none of them and adds
        ' nothing.
        If mflgDXOC = 0 And mflgWOC = 0 Then
            ' Label 180 is the single line written when both flags are 0. Like the 179 branch, it
            ' has no unit and no values.
            strItem = modWordReading(gstrMainWordFile, 180)
            ' This branch leaves strValue unchanged as well, so only strItem and strTotal differ
            ' from what the caller passed in.
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' Adds the unit type note. It reads only flgHtypMsg and changes only strItem and strTotal.
    ''' </summary>
    Public Sub frmResultFileOut_sHtype(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                       ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                       ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                       ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                       ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                       ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                       ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                       ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                       ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                       ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                       ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                       ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                       ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                       ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                       ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                       ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                       ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                       ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                       ByRef strCOPh() As String, ByRef strCOPt() As String)


        ' Note 188 is written only when flgHtypMsg is 0. Any other value leaves strTotal
        ' unchanged.
        If flgHtypMsg = 0 Then
            ' Nothing here checks whether strTotal already holds note 188. Calling this method
            ' twice with flgHtypMsg at 0 therefore appends the note twice.
            strItem = modWordReading(gstrMainWordFile, 188)
            ' The leading strCRLF puts the note on its own line, the same way every other note in
            ' this file is placed.
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' Adds the pump note. It reads only flgPumpMsg and changes only strItem and strTotal.
    ''' </summary>
    Public Sub frmResultFileOut_sPump(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                      ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                      ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                      ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                      ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                      ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                      ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                      ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                      ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                      ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                      ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                      ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                      ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                      ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                      ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                      ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                      ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                      ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                      ByRef strCOPh() As String, ByRef strCOPt() As String)

        '定回転数モード
        If flgPumpMsg = 0 Then
            ' Note 189 is written only when flgPumpMsg is 0. Any other value adds nothing.
            strItem = modWordReading(gstrMainWordFile, 189)
            ' When the note is written, strItem is left holding the text of note 189. Any label
            ' the caller had in strItem before the call is replaced.
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' Adds the drive note. It reads only flgBeltMsg and changes only strItem and strTotal.
    ''' </summary>
    Public Sub frmResultFileOut_sBelt(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                   ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                   ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                   ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                   ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                   ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                   ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                   ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                   ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                   ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                   ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                   ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                   ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                   ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                   ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                   ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                   ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                   ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                   ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Note 191 is written only when flgBeltMsg is 0. Any other value adds nothing.
        If flgBeltMsg = 0 Then
            ' Notes 188, 189 and 191 each sit in a separate method with its own flag. The order
            ' they take in the report is the order in which the caller runs those methods, and any
            ' of them can be missing.
            strItem = modWordReading(gstrMainWordFile, 191)
            ' As with the other single notes, only strItem and strTotal change. The flag is read
            ' but not reset, so a second call with the same flag writes the note again.
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub


    ''' <summary>
    ''' Adds the protection notes. It reads only the two menu items and mflgTotalErr, never the
    ''' flgProtect argument.
    ''' </summary>
    Public Sub frmResultFileOut_sProtect(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                         ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                         ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                         ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                         ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                         ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                         ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                         ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                         ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                         ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                         ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                         ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                         ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                         ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                         ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                         ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                         ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                         ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                         ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' mnuProtect.Checked is read at the moment this method runs, so the note follows the menu
        ' state at output time. The flgProtect argument has no effect on this branch.
        If mnuProtect.Checked Then
            ' Note 192 always comes before note 193 because note 193 is nested inside the same
            ' branch. Protection turned off suppresses both notes whatever mflgTotalErr holds.
            strItem = modWordReading(gstrMainWordFile, 192)
            ' Notes 192 and 193, when present, take the two lines just before this one, because
            ' all three are appended in this fixed order.
            strTotal = strTotal & strCRLF & strItem
            ' Note 193 is written only when protection is on and mflgTotalErr is 0. With any other
            ' mflgTotalErr value, only note 192 appears.
            If mflgTotalErr = 0 Then
                ' mflgTotalErr is a form-level value, not an argument, so its value comes from
                ' whatever last set it on this form and not from the flgErr the caller passes in.
                strItem = modWordReading(gstrMainWordFile, 193)
                strTotal = strTotal & strCRLF & strItem
            End If
        End If

        ' This check is independent of mnuProtect, so note 194 can appear alone or after notes 192
        ' and 193.
        If mnuOutFormProtect.Checked Then
            ' When this branch runs, strItem is left holding note 194. Otherwise it holds whatever
            ' the earlier branch or the caller left in it.
            strItem = modWordReading(gstrMainWordFile, 194)
            ' This is the last append in the method, so note 194 always ends this group of
            ' protection notes when it is written.
            strTotal = strTotal & strCRLF & strItem
        End If

    End Sub

    ''' <summary>
    ''' Adds the high and low volumetric efficiency rows, then the correction factors when a
    ''' correction is set. Nothing is written unless mnuEv is checked.
    ''' </summary>
    Public Sub frmResultFileOut_sEv(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                   ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                   ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                   ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                   ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                   ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                   ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                   ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                   ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                   ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                   ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                   ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                   ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                   ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                   ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                   ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                   ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                   ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                   ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' With mnuEv unchecked, the whole block is skipped, including the coefficient rows.
        ' Coefficients that differ from 1 then leave no trace in the report.
        If mnuEv.Checked Then
            ' Label 151 pairs with strEvH and label 152 below pairs with strEvL. Swapping either
            ' number would print the high values under the low label.
            strItem = modWordReading(gstrMainWordFile, 151)
            ' The high efficiency values are joined with the same mintCalcCount as every other
            ' per-case row, so their cells line up column by column with the rest of the report.
            strValue = modChainStrArray(strEvH, mintCalcCount)
            ' Efficiency values are printed in percent with the unit in brackets ahead of the
            ' joined per-case values.
            strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue
            ' This row mirrors the row above and differs only in its label number and source
            ' array.
            strItem = modWordReading(gstrMainWordFile, 152)
            ' strValue is overwritten here, so after the method returns it holds the joined
            ' low-efficiency text unless the coefficient branch below replaces it.
            strValue = modChainStrArray(strEvL, mintCalcCount)
            ' No tab is placed after "[%]" on the two per-case rows. Any gap before their first
            ' cell must come from the joined string itself.
            strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strValue

            ' This is an exact Single comparison with 1. Any other stored value of either
            ' coefficient prints the heading and both factors, including the one that is still 1.
            If msngEvCoeff <> 1 Or msngKwCoeff <> 1 Then
                ' Heading 195 is written once before the two factor rows and carries no unit or
                ' value of its own.
                strItem = modWordReading(gstrMainWordFile, 195)
                ' The heading and both factor rows are written together or not at all, because
                ' they share one condition.
                strTotal = strTotal & strCRLF & strItem

                ' Label 154 goes with msngEvCoeff and label 155 below goes with msngKwCoeff.
                ' Swapping the numbers would put each factor under the other's name.
                strItem = modWordReading(gstrMainWordFile, 154)
                ' The coefficient is held as a fraction and scaled to percent before formatting,
                ' so 0.95 is written as 95.
                strValue = gobjRar3.RoundFormat(msngEvCoeff * 100.0, "Off", "%")
                ' These rows hold a single value rather than one per case, so an explicit strTab
                ' separates the unit from the value. The per-case rows above have no such tab.
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue

                ' The power factor row is built the same way as the efficiency factor row, and it
                ' also ends with strValue holding the formatted text.
                strItem = modWordReading(gstrMainWordFile, 155)
                ' The same rounding arguments are used as for the efficiency factor, so both
                ' factors print alike. A stored 1.05 is scaled to 105 before formatting.
                strValue = gobjRar3.RoundFormat(msngKwCoeff * 100.0, "Off", "%")
                ' This is the last row of the method when correction factors are present, so the
                ' power factor always comes directly after the efficiency factor.
                strTotal = strTotal & strCRLF & strItem & strTab & "[%]" & strTab & strValue
            End If
        End If


    End Sub


    ''' <summary>
    ''' Adds two oil separator rows, one under label 158 and one under label 159, each with one
    ''' tab-separated cell per calculation case. With mintCalcCount at 0 only the labels and "[-]"
    ''' are written. Besides strTotal, this method overwrites the caller's Count, sngVd, DisGasFlow
    ''' and SelectPartName, which keep the values of the last case that reached a selection.
    ''' </summary>
    Public Sub frmResultFileOut_sOs(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                   ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                   ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                   ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                   ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                   ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                   ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                   ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                   ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                   ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                   ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                   ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                   ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                   ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                   ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                   ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                   ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                   ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                   ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' The label row has no menu or flag test in front of it, so this method writes both
        ' separator rows whenever it is called.
        strItem = modWordReading(gstrMainWordFile, 158)
        ' After "[-]", each cell is appended with its own leading strTab. The row is therefore
        ' label, unit and then one cell per loop pass.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]"
        '負荷段
        For Count = 1 To mintCalcCount
            ' CO2 and the HK series never get a separator here. Every case writes dashes, so the
            ' row still has one cell per case and stays aligned with the other rows.
            If mstrRef = "CO2" Or mstrSeri = "HK" Then
                ' mstrRef and mstrSeri do not change inside the loop. For a given model, either
                ' every case takes this branch or none does.
                strTotal = strTotal & strTab & "------"
            Else
                ' A separator is chosen only when column 12 is strictly greater than column 15 for
                ' that case. Equal or lower values write dashes and skip the Zsvol call and the
                ' selection.
                If msngResult(Count, 12) <= msngResult(Count, 15) Then
                    ' A dash cell here means the column test failed for this case. In that case
                    ' sngVd, DisGasFlow and SelectPartName keep their values from an earlier case
                    ' or from the caller.
                    strTotal = strTotal & strTab & "------"
                Else

                    ' The flow handed to clsOSselection is column 17 times the value Zsvol returns
                    ' for columns 12 and 16. For example, 0.5 and 0.04 give 0.02.
                    sngVd = gobjRefrigerant.Zsvol(mstrRef, msngResult(Count, 12), msngResult(Count, 16))
                    ' msngResult is indexed by the loop counter first, so row Count of the result
                    ' table supplies both the Zsvol inputs and the multiplier for this cell.
                    DisGasFlow = msngResult(Count, 17) * sngVd

                    ' The line after this call appends whatever SelectPartName holds once the call
                    ' returns. If the call leaves it unchanged, the name from an earlier case or
                    ' the caller's value is written.
                    Call gobjRar5.clsOSselection(DisGasFlow, SelectPartName)
                    strTotal = strTotal & strTab & SelectPartName
                End If
            End If
        Next Count

        ' The second row restarts Count at 1, so the first loop's final value is discarded. For a
        ' mintCalcCount of 0 or more, the caller's Count ends at mintCalcCount + 1.
        strItem = modWordReading(gstrMainWordFile, 159)
        ' This row has the same "[-]" unit and the same one-cell-per-pass layout as the row above,
        ' so the two rows stay aligned column by column.
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]"
        '低段
        For Count = 1 To mintCalcCount

            ' The CO2 and HK test is repeated for this row, so both rows skip the selection for
            ' the same models.
            If mstrRef = "CO2" Or mstrSeri = "HK" Then
                ' As in the first row, one dash cell is written per case, so the column count
                ' matches the other per-case rows.
                strTotal = strTotal & strTab & "------"
            Else
                ' The second row makes the same test with columns 14 and 5. When it passes, the
                ' flow is column 19 times the Zsvol value for columns 14 and 9.
                If msngResult(Count, 14) <= msngResult(Count, 5) Then
                    ' Only the column pair differs from the first row, 14 against 5 here and 12
                    ' against 15 above. A column 14 equal to column 5 still writes dashes.
                    strTotal = strTotal & strTab & "------"
                Else

                    ' Zsvol gets the same mstrRef as in the first row, but with columns 14 and 9.
                    ' For example, a Zsvol result of 0.05 and a column 19 value of 0.4 give a flow
                    ' of 0.02.
                    sngVd = gobjRefrigerant.Zsvol(mstrRef, msngResult(Count, 14), msngResult(Count, 9))
                    DisGasFlow = msngResult(Count, 19) * sngVd

                    ' The same selection routine serves both rows, so the rows differ only in the
                    ' flow they pass in and the columns that gate the call.
                    Call gobjRar5.clsOSselection(DisGasFlow, SelectPartName)
                    strTotal = strTotal & strTab & SelectPartName
                End If
            End If

        Next Count

    End Sub

    ''' <summary>
    ''' Adds one intercooler cell per calculation case. Unlike the separator rows, there is no
    ''' refrigerant, series or column test here, so every case calls clsSelectDXI and writes what is
    ''' left in SelectPartName. The caller's Count ends at mintCalcCount + 1.
    ''' </summary>
    Public Sub frmResultFileOut_sICselect(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                         ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                         ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                         ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                         ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                         ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                         ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                         ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                         ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                         ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                         ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                         ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                         ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                         ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                         ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                         ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                         ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                         ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                         ByRef strCOPh() As String, ByRef strCOPt() As String)

        ' Label 160 heads the intercooler row, which uses the same "[-]" unit and leading-tab cell
        ' layout as the separator rows.
        strItem = modWordReading(gstrMainWordFile, 160)
        strTotal = strTotal & strCRLF & strItem & strTab & "[-]"
        '負荷段
        For Count = 1 To mintCalcCount
            ' The arguments are positional. Model data (mstrRef, mstrSeri, mintCyl, msngScm,
            ' msngSc, msngShm) is interleaved with this case's result columns 12, 5, 17, 16, 3, 6
            ' and 15, so the order must match clsSelectDXI exactly.
            Call gobjRar5.clsSelectDXI(mstrRef, mstrSeri, mintCyl, msngResult(Count, 12), msngScm, msngResult(Count, 5), msngSc, msngResult(Count, 17),
                                        msngResult(Count, 16), msngResult(Count, 3), msngResult(Count, 6), msngResult(Count, 15), msngShm, SelectPartName)
            ' No case writes dashes here, so each cell's text comes entirely from the selection
            ' routine. If SelectPartName is not set, the previous case's part would appear again
            ' in this column.
            strTotal = strTotal & strTab & SelectPartName
        Next Count
    End Sub
    ''' <summary>
    ''' Appends the trial-version notice unconditionally. Whether a report gets it depends only on
    ''' whether the caller runs this method.
    ''' </summary>
    Public Sub frmResultFileOut_sTrial(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String,
                                     ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String,
                                     ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short,
                                     ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flgSpecErr As Short,
                                     ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectPartName As String,
                                     ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String,
                                     ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String,
                                     ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPm() As String,
                                     ByRef strPd() As String, ByRef strVthH() As String, ByRef strVthL() As String, ByRef strTm() As String,
                                     ByRef strTsH() As String, ByRef strTdH() As String, ByRef strTdL() As String, ByRef strGH() As String,
                                     ByRef strGM() As String, ByRef strGL() As String, ByRef strRTM() As String, ByRef strOHR() As String,
                                     ByRef strEvH() As String, ByRef strEvL() As String, ByRef strQvs() As String, ByRef strQvm() As String,
                                     ByRef strQvd() As String, ByRef strCOP() As String, ByRef strRTIC() As String, ByRef strRTGC() As String,
                                     ByRef strGmIc() As String, ByRef strGmGc() As String, ByRef strGmDxOc() As String, ByRef strGmSL() As String,
                                     ByRef strQvIc() As String, ByRef strQvGc() As String, ByRef strQvDxOc() As String, ByRef strQvSL() As String,
                                     ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String,
                                     ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String,
                                     ByRef strGD2() As String, ByRef strFlyWheel() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String,
                                     ByRef strCOPh() As String, ByRef strCOPt() As String)


        ' The label number is fixed and nothing is tested first. After the call, strItem holds the
        ' notice text for the caller.
        strItem = modWordReading(gstrMainWordFile, 204)
        ' The notice is appended after whatever the caller has built so far, so its place in the
        ' report depends only on when this method runs in the caller's sequence.
        strTotal = strTotal & strCRLF & strItem

    End Sub
End Class
End Namespace
