Imports System.Math
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form
#Region "Module Level Constant"
#End Region
#Region "Module Level Variable"
    '主成績書に使う変数
    'フラグ
    '冷媒種類
    '冷媒凝縮吐出き温度
    '冷媒吐出き過熱度
    'シリーズ
    'シリンダ
#End Region
    ''' <summary>
    ''' All row writers share this parameter list and each reads only the few arguments its row
    ''' needs. Each appends one row to strTotal, starting with strCRLF, so the break comes before
    ''' the row rather than after it. strItem and strValue are ByRef, so the caller sees them
    ''' overwritten with this row's label and values.
    ''' </summary>
    Public Sub frmResultFileOut_sRef(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label index 107 is looked up in gstrMainWordFile through modWordReading. The caption
        ' goes into the caller's strItem as well as into the row, because the parameter is ByRef.
        strItem = modWordReading(gstrMainWordFile, 107)
        ' No unit bracket and no per-calculation array: one text from mstrRef follows the tab, so
        ' this row holds one value however large mintCalcCount is. The same mstrRef feeds the
        ' model name in frmResultFileOut_sModel and the CO2 test in frmResultFileOut_sTc, so all
        ' three rows agree only while the field stays unchanged between calls.
        strTotal = strTotal & strCRLF & strItem & strTab & mstrRef
    End Sub

    ''' <summary>
    ''' Writes the model row. It looks up label 104, rebuilds the model name into the field
    ''' mstrModel through gobjRar4, and then appends that name followed by the option texts chained
    ''' from strOpt. Because mstrModel is overwritten on each call, the field afterwards holds the
    ''' name most recently written to the report.
    ''' </summary>
    Public Sub frmResultFileOut_sModel(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' The caption lookup and the model-name rebuild read nothing from each other, so their
        ' order here does not change the row text.
        strItem = modWordReading(gstrMainWordFile, 104)
        ' The model name is built from mstrRef, mintCyl, mstrSeri and mflgBooster. Those fields
        ' must be set before this row is written, or the report shows a name for stale values.
        mstrModel = gobjRar4.RcModelName(mstrRef, mintCyl, mstrSeri, mflgBooster)
        ' Like every array row here, strOpt is chained with mintCalcCount. Any change to that
        ' count changes this row's width together with the value rows that follow.
        strValue = modChainStrArray(strOpt, mintCalcCount)
        ' No tab or space is added between the model name and the option chain, so any separator
        ' must come from modChainStrArray.
        strTotal = strTotal & strCRLF & strItem & strTab & mstrModel & strValue
    End Sub

    ''' <summary>
    ''' Writes the booster row from the strBooster array, chained with the shared mintCalcCount.
    ''' This array is a parameter and is read separately from the field mflgBooster, which only the
    ''' model-name rebuild in frmResultFileOut_sModel uses.
    ''' </summary>
    Public Sub frmResultFileOut_sBooster(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label index 165 selects the caption. As in the other writers, the label is fetched
        ' before the values are chained, and after return both results remain in the caller's
        ' strItem and strValue.
        strItem = modWordReading(gstrMainWordFile, 165)
        ' The booster row has no unit bracket, so its values follow the tab directly.
        strValue = modChainStrArray(strBooster, mintCalcCount)
        ' Because strCRLF is put before the row rather than after it, a strTotal that is still
        ' empty when the first row is written starts with a line break instead of a label.
        strTotal = strTotal & strCRLF & strItem & strTab & strValue
    End Sub

    ''' <summary>
    ''' Writes the capacity row: label 108, the unit text from gstrCapaUnit in brackets, then the
    ''' values chained from strRt. For example, with gstrCapaUnit holding kW, the appended text is
    ''' strCRLF, the label, strTab, "[kW]" and whatever modChainStrArray returns for strRt.
    ''' </summary>
    Public Sub frmResultFileOut_sCapa(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        strItem = modWordReading(gstrMainWordFile, 108)
        ' No conversion or rounding happens here, unlike frmResultFileOut_sSh. The text in strRt
        ' is printed as given under the gstrCapaUnit bracket, so it must already be in that unit
        ' when this row is written.
        strValue = modChainStrArray(strRt, mintCalcCount)
        ' Capacity uses the user's chosen unit in gstrCapaUnit. The unit sits in brackets between
        ' the label and the values, the layout every row with a unit follows.
        strTotal = strTotal & strCRLF & strItem & strTab _
                & "[" & gstrCapaUnit & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the first ton-capacity row from strRtTon under the unit text in gstrCapatonUnit.
    ''' Apart from the array and the unit global it reads, it has the same layout as
    ''' frmResultFileOut_sCapa.
    ''' </summary>
    Public Sub frmResultFileOut_sCapTon(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        strItem = modWordReading(gstrMainWordFile, 109)
        ' This row uses the same label index as frmResultFileOut_sCapTonJ. In the report the two
        ' rows differ only by the unit text in brackets and by the array they chain.
        strValue = modChainStrArray(strRtTon, mintCalcCount)
        ' If gstrCapatonUnit and gstrCapatonUnitJ hold the same text, this row and the one from
        ' frmResultFileOut_sCapTonJ read the same up to their values, so only the array contents
        ' tell them apart in the report.
        strTotal = strTotal & strCRLF & strItem & strTab _
               & "[" & gstrCapatonUnit & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the second ton-capacity row, from strRtTonJ.
    ''' </summary>
    Public Sub frmResultFileOut_sCapTonJ(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label 109 is shared with frmResultFileOut_sCapTon. Changing the label here changes both
        ' rows.
        strItem = modWordReading(gstrMainWordFile, 109)
        ' strRtTonJ is chained here, and strRtTon in the sibling writer. Swapping the two arrays
        ' between the ton writers would print each set of values under the other unit text with no
        ' visible error.
        strValue = modChainStrArray(strRtTonJ, mintCalcCount)
        ' gstrCapatonUnitJ is kept separate from gstrCapatonUnit, so each ton row carries its own
        ' unit text.
        strTotal = strTotal & strCRLF & strItem & strTab _
                   & "[" & gstrCapatonUnitJ & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the power row from strKw under gstrPowerUnit. The caption depends on mstrSeri, and
    ''' the values and unit do not.
    ''' </summary>
    Public Sub frmResultFileOut_sPower(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' For the HT series the power row takes label 417 instead of 110. The unit and the values
        ' are the same for every series.
        If mstrSeri = "HT" Then
            ' mstrSeri must equal "HT" exactly for this branch to be taken. Any other series text
            ' falls through to label 110. The same test decides the layout of the condensing row
            ' in frmResultFileOut_sTc.
            strItem = modWordReading(gstrMainWordFile, 417)
        Else
            strItem = modWordReading(gstrMainWordFile, 110)
        End If
        ' Both branches converge here, so the HT switch changes only the caption text. strKw is
        ' chained with mintCalcCount the same way for every series.
        strValue = modChainStrArray(strKw, mintCalcCount)
        ' The power unit comes from gstrPowerUnit alone. Unlike the speed row, this bracket text
        ' does not depend on gstrUnitSystem.
        strTotal = strTotal & strCRLF & strItem & strTab _
                   & "[" & gstrPowerUnit & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the rotation-speed row. The label and values are built first, and gstrUnitSystem then
    ''' decides both whether the row is appended and which bracket text it carries.
    ''' </summary>
    Public Sub frmResultFileOut_sRpm(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        strItem = modWordReading(gstrMainWordFile, 113)
        strValue = modChainStrArray(strRpm, mintCalcCount)
        ' Only SI, GI and FI are matched. For any other unit system nothing is appended to
        ' strTotal, yet strItem and strValue are still overwritten above.
        Select Case gstrUnitSystem
            ' SI and GI both print min-1. Only FI prints Rpm.
            Case "SI"
                ' Example: with gstrUnitSystem "SI", the row reads label, tab, "[min-1]" and the
                ' strRpm chain. Since "GI" below produces exactly the same text, switching between
                ' SI and GI leaves this row unchanged.
                strTotal = strTotal & strCRLF & strItem & strTab _
                & "[min-1]" & strValue
            Case "GI"
                ' This branch repeats the SI text character for character. Changing the bracket
                ' for one of the two systems means editing only that Case.
                strTotal = strTotal & strCRLF & strItem & strTab _
                & "[min-1]" & strValue
            Case "FI"
                ' FI writes "[Rpm]" with this exact capitalisation. A new unit system needs its
                ' own Case here, or the speed row silently drops out of the report while the rest
                ' of the rows are still written.
                strTotal = strTotal & strCRLF & strItem & strTab _
                & "[Rpm]" & strValue
        End Select
    End Sub

    ''' <summary>
    ''' Writes the unloading row from strUnload, with a fixed percent bracket in place of a unit
    ''' global.
    ''' </summary>
    Public Sub frmResultFileOut_sUnload(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        strItem = modWordReading(gstrMainWordFile, 116)
        ' strUnload is chained as given. The percent bracket written next is only label text and
        ' does not scale or reformat these values.
        strValue = modChainStrArray(strUnload, mintCalcCount)
        ' Unloading is always shown in percent, whatever unit system is selected.
        strTotal = strTotal & strCRLF & strItem & strTab _
                & "[" & "%" & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the condensing-temperature row. Its form depends on mstrSeri and, for the HT series,
    ''' also on mstrRef and the field msngTc. Only the non-HT branch reads the strTc array.
    ''' </summary>
    Public Sub frmResultFileOut_sTc(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' For the HT series a condensing row appears only when the refrigerant is CO2 and msngTc
        ' exceeds 30.978. Every other HT case adds nothing to strTotal.
        If mstrSeri = "HT" Then
            ' msngTc is compared as it is stored in the field, with no unit conversion first.
            If mstrRef = "CO2" And msngTc > 30.978 Then
                ' Worked cases: HT with CO2 and msngTc at 35 writes the label, the temperature
                ' bracket, one tab and "  -". HT with CO2 and msngTc exactly 30.978 fails the
                ' strict greater-than and writes nothing. HT with any other mstrRef writes nothing
                ' whatever msngTc holds.
                strItem = modWordReading(gstrMainWordFile, 119)
                ' A single "  -" placeholder follows one extra tab, however large mintCalcCount
                ' is. strValue is not assigned on this path, so it keeps whatever value it held
                ' when the sub was called.
                strTotal = strTotal _
                    & strCRLF & strItem & strTab _
                    & "[" & gstrTempUnit & "]" & strTab _
                    & "  -"
            End If
        Else
            ' For series other than HT, the condensing row is written like the other temperature
            ' rows, from strTc in gstrTempUnit.
            strItem = modWordReading(gstrMainWordFile, 119)
            ' strTc is read only on this branch. For the HT series its contents never reach the
            ' report, even when a placeholder row is written.
            strValue = modChainStrArray(strTc, mintCalcCount)
            ' The unit bracket here is the same gstrTempUnit used by the HT placeholder, so both
            ' forms of the condensing row carry the same unit text.
            strTotal = strTotal & strCRLF & strItem & strTab _
               & "[" & gstrTempUnit & "]" & strValue
        End If
    End Sub

    ''' <summary>
    ''' Writes the evaporating-temperature row from strTe in gstrTempUnit.
    ''' </summary>
    Public Sub frmResultFileOut_sTe(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' The evaporating row is always written, with no series check, unlike the condensing row.
        strItem = modWordReading(gstrMainWordFile, 120)
        ' strTe is chained directly with no conversion, so its text must already be in
        ' gstrTempUnit. Only the superheat row converts a value itself before printing.
        strValue = modChainStrArray(strTe, mintCalcCount)
        ' The evaporating and condensing rows share gstrTempUnit, so both temperature brackets
        ' change together whenever that global changes.
        strTotal = strTotal & strCRLF & strItem & strTab _
                & "[" & gstrTempUnit & "]" & strValue
    End Sub

    ''' <summary>
    ''' Writes the superheat row. Unlike every other writer here, it converts and formats one stored
    ''' value itself instead of chaining text that was prepared earlier.
    ''' </summary>
    Public Sub frmResultFileOut_sSh(ByRef FileNo As Short, ByRef Count As Short, ByRef tmpStr As String, ByRef NL As String, ByRef strTotal As String, ByRef strItem As String, ByRef strValue As String, ByRef strCRLF As String, ByRef strTab As String, ByRef strErr As String, ByRef flgProtect As Short, ByRef flgErr As Short, ByRef flgBeltMsg As Short, ByRef flgPumpMsg As Short, ByRef flgHtypMsg As Short, ByRef flgBBMsg As Short, ByRef flg12KMsg As Short, ByRef flgHKMsg As Short, ByRef flgSpecErr As Short, ByRef sngTmpValue As Single, ByRef sngVd As Single, ByRef DisGasFlow As Single, ByRef SelectOsName As String, ByRef strBooster() As String, ByRef strOpt() As String, ByRef strRt() As String, ByRef strRtTon() As String, ByRef strRtTonJ() As String, ByRef strKw() As String, ByRef strRpm() As String, ByRef strUnload() As String, ByRef strTc() As String, ByRef strTe() As String, ByRef strTs() As String, ByRef strPs() As String, ByRef strPd() As String, ByRef strVth() As String, ByRef strTd() As String, ByRef strGL() As String, ByRef strQvs() As String, ByRef strQvd() As String, ByRef strQmd() As String, ByRef strCOP() As String, ByRef strOHR() As String, ByRef strTo() As String, ByRef strTb() As String, ByRef strToL() As String, ByRef strTbL() As String, ByRef strTu() As String, ByRef strTf() As String, ByRef strJHR() As String, ByRef strOilconsumption() As String, ByRef strGD2() As String, ByRef strOilaftersepa() As String, ByRef strRTh() As String, ByRef strCOPh() As String, ByRef strCOPt() As String, ByRef strGCOut() As String, ByRef strTpinch() As String, ByRef strTapro() As String, ByRef strTwIn() As String, ByRef strTwOut() As String, ByRef strEv() As String, ByRef strFlyWheel() As String)
        ' Label index 121 picks the caption. The lookup runs before the conversion, and strValue
        ' is then assigned twice below, so the caller sees only the final chained text.
        strItem = modWordReading(gstrMainWordFile, 121)
        ' Superheat comes from the single field msngSh, not from a per-calculation array. It is
        ' converted into gstrTempUnit with IndiUnitCh_dTemp and then rounded with the "Off" mode.
        strValue = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
        ' modChainStr receives the one formatted value together with mintCalcCount, where every
        ' other row passes an array to modChainStrArray.
        strValue = modChainStr(strValue, mintCalcCount)
        ' The bracket shows gstrTempUnit, the same unit passed to IndiUnitCh_dTemp and RoundFormat
        ' above. Changing the unit in one place but not the others would print a converted number
        ' under a mismatched label.
        strTotal = strTotal & strCRLF & strItem & strTab _
            & "[" & gstrTempUnit & "]" & strValue
    End Sub
End Class
End Namespace
