Imports CalroLio.Common
Imports CalroLio.UNIT
Imports CalroLio.BASPRG
Imports CalroLio.Satelite

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "出力設定Ⅱ"
    ''' <summary>
    ''' Builds a tab-separated report of all calculated cases and writes it to the file
    ''' datarres.tmp. It first sets gstrUnitSystem from the unit menu and calls modUnitSystemEntry
    ''' and frmResultFileOut_sValStrChng. It then checks each case from 1 to mintCalcCount against
    ''' the COP columns of msngResult and through modOutChkRecom, sending failing cases to
    ''' frmResultFileOut_sCalcResutNull and collecting messages in mstrLimitMsg. After the loop it
    ''' calls the section helpers in a fixed order, some only for certain menu, edition or
    ''' refrigerant settings, and adds line breaks to strData between groups. Each helper receives
    ''' the same list of locals, and the file gets strData as it stands after the last helper.
    ''' </summary>
    Private Sub frmResultFileOut()

        ' intI gets no value before FreeFile near the end, so every helper receives it as 0, the
        ' default for a Short local, unless one of the helpers changes it.
        Dim intI As Short
        ' i is the case number during the loop. It is still 0 when frmResultFileOut_sValStrChng
        ' runs, because that call comes before the loop.
        Dim i As Short
        ' strOrder, strFileName and strCheck are only ever set to an empty string in this sub and
        ' are otherwise just passed on to the helpers.
        Dim strOrder As String
        Dim strFileName As String
        ' strData is the text that ends up in datarres.tmp. It starts empty and is handed to each
        ' helper in turn, and this sub adds only line breaks to it between helper groups.
        Dim strData As String
        Dim strCheck As String
        ' strVersion is emptied at the start and given to frmResultFileOut_sVersion along with all
        ' the other helpers. Nothing else in this sub writes it.
        Dim strVersion As String
        ' strCrLf and strTab are held in locals and passed to each helper, so all sections share
        ' the same line break and column separator.
        Dim strCrLf As String
        Dim strTab As String
        Dim strTile As String
        ' intHB is first set inside the loop, so it is 0 when frmResultFileOut_sValStrChng runs.
        ' After the loop it keeps the last case's value. Example: with mnuOutFormProtect checked
        ' and three cases it is -1 for the helpers, and with zero cases it stays 0 even though the
        ' item is checked.
        Dim intHB As Short
        ' intCountNo gets no value in this sub, so the helpers receive 0 unless one of them
        ' changes it.
        Dim intCountNo As Short
        ' flgPsL, flgTsL and flgOil are still 0, their default, when frmResultFileOut_sValStrChng
        ' runs, because they are set to -1 only after that call.
        Dim flgPsL As Short
        Dim flgTsL As Short
        Dim flgOil As Short
        ' Like the other flags, flgReh is 0 for frmResultFileOut_sValStrChng and -1 from then on,
        ' unless a helper that receives it changes it.
        Dim flgReh As Short
        ' intLimitCont is 0 when frmResultFileOut_sValStrChng runs. After the loop it holds the
        ' last case's result. Example: case 1 fails and case 2 passes, so intLimitCont ends as
        ' case 2 left it while mflgTotalErr stays 0. With mintCalcCount at 0 it stays 0 for all
        ' later helpers.
        Dim intLimitCont As Short
        ' sngWork1 to sngWork3 get no value in this sub. They start at 0 and are only passed to
        ' the helpers.
        Dim sngWork1 As Single
        Dim sngWork2 As Single
        Dim sngWork3 As Single
        ' strMessage is emptied at the start and passed to the helpers. The limit messages built
        ' in the loop go into mstrLimitMsg instead, not here.
        Dim strMessage As String
        ' strLimitMsg is not initialized and not cleared between cases in this sub. It is filled
        ' through modOutChkRecom and appended to mstrLimitMsg after each call, and the & operator
        ' treats Nothing as an empty string. It is not passed to the section helpers.
        Dim strLimitMsg As String
        ' VArray1 to VArray54 are string arrays indexed by case number. Single elements of
        ' VArray1, 5, 6, 11, 12, 13, 18 and 19 go to modOutChkRecom one case at a time, and every
        ' array is passed whole to each helper.
        Dim VArray1() As String
        Dim VArray2() As String
        Dim VArray3() As String
        Dim VArray4() As String
        Dim VArray5() As String
        Dim VArray6() As String
        Dim VArray7() As String
        Dim VArray8() As String
        Dim VArray9() As String
        Dim VArray10() As String
        Dim VArray11() As String
        Dim VArray12() As String
        Dim VArray13() As String
        Dim VArray14() As String
        Dim VArray15() As String
        Dim VArray16() As String
        Dim VArray17() As String
        Dim VArray18() As String
        Dim VArray19() As String
        Dim VArray20() As String
        Dim VArray21() As String
        Dim VArray22() As String
        Dim VArray23() As String
        Dim VArray24() As String
        Dim VArray25() As String
        Dim VArray26() As String
        Dim VArray27() As String
        Dim VArray28() As String
        Dim VArray29() As String
        Dim VArray30() As String
        Dim VArray31() As String
        Dim VArray32() As String
        Dim VArray33() As String
        Dim VArray34() As String
        Dim VArray35() As String
        Dim VArray36() As String
        Dim VArray37() As String
        Dim VArray38() As String
        Dim VArray39() As String
        Dim VArray40() As String
        Dim VArray41() As String
        Dim VArray42() As String
        Dim VArray43() As String
        Dim VArray44() As String
        Dim VArray45() As String
        Dim VArray46() As String
        Dim VArray47() As String
        Dim VArray48() As String
        Dim VArray49() As String
        Dim VArray50() As String
        Dim VArray51() As String
        Dim VArray52() As String
        Dim VArray53() As String
        ' Any new array must be declared, sized with ReDim below and appended to every helper
        ' call, because all those calls pass the same positional argument list.
        Dim VArray54() As String

        ' These locals start empty, so every call builds its report from nothing.
        strOrder = String.Empty
        ' The file written at the end is the fixed name datarres.tmp, not this variable, so the
        ' empty value set here does not affect where the report goes.
        strFileName = String.Empty
        strData = String.Empty
        strCheck = String.Empty
        strVersion = String.Empty
        strMessage = String.Empty

        ' ReDim gives bounds 0 to mintCalcCount, one slot more than there are cases. Example: 3
        ' cases give indices 0 to 3, and the loop uses 1 to 3. With mintCalcCount at 0, each array
        ' has one element and the loop does not run.
        ReDim VArray1(mintCalcCount)
        ' ReDim without Preserve makes a new array whose elements are all Nothing. An element that
        ' no routine writes therefore stays Nothing, not an empty string.
        ReDim VArray2(mintCalcCount)
        ' A mintCalcCount of -1 gives zero-length arrays, and the loop from 1 then does not run.
        ReDim VArray3(mintCalcCount)
        ReDim VArray4(mintCalcCount)
        ReDim VArray5(mintCalcCount)
        ReDim VArray6(mintCalcCount)
        ReDim VArray7(mintCalcCount)
        ReDim VArray8(mintCalcCount)
        ReDim VArray9(mintCalcCount)
        ReDim VArray10(mintCalcCount)
        ReDim VArray11(mintCalcCount)
        ReDim VArray12(mintCalcCount)
        ReDim VArray13(mintCalcCount)
        ReDim VArray14(mintCalcCount)
        ReDim VArray15(mintCalcCount)
        ReDim VArray16(mintCalcCount)
        ReDim VArray17(mintCalcCount)
        ReDim VArray18(mintCalcCount)
        ReDim VArray19(mintCalcCount)
        ReDim VArray20(mintCalcCount)
        ReDim VArray21(mintCalcCount)
        ReDim VArray22(mintCalcCount)
        ReDim VArray23(mintCalcCount)
        ReDim VArray24(mintCalcCount)
        ReDim VArray25(mintCalcCount)
        ReDim VArray26(mintCalcCount)
        ReDim VArray27(mintCalcCount)
        ReDim VArray28(mintCalcCount)
        ReDim VArray29(mintCalcCount)
        ReDim VArray30(mintCalcCount)
        ReDim VArray31(mintCalcCount)
        ReDim VArray32(mintCalcCount)
        ReDim VArray33(mintCalcCount)
        ReDim VArray34(mintCalcCount)
        ReDim VArray35(mintCalcCount)
        ReDim VArray36(mintCalcCount)
        ReDim VArray37(mintCalcCount)
        ReDim VArray38(mintCalcCount)
        ReDim VArray39(mintCalcCount)
        ReDim VArray40(mintCalcCount)
        ReDim VArray41(mintCalcCount)
        ReDim VArray42(mintCalcCount)
        ReDim VArray43(mintCalcCount)
        ReDim VArray44(mintCalcCount)
        ReDim VArray45(mintCalcCount)
        ReDim VArray46(mintCalcCount)
        ReDim VArray47(mintCalcCount)
        ReDim VArray48(mintCalcCount)
        ReDim VArray49(mintCalcCount)
        ReDim VArray50(mintCalcCount)
        ReDim VArray51(mintCalcCount)
        ReDim VArray52(mintCalcCount)
        ReDim VArray53(mintCalcCount)
        ' All 54 arrays share the upper bound mintCalcCount, so any case index i that is valid in
        ' one array is valid in all of them.
        ReDim VArray54(mintCalcCount)

        ' strTile gets the fixed text XXXXX and is not changed later in this sub, so each helper
        ' receives that same text.
        strTile = "XXXXX"
        ' The report is tab-separated columns with Windows CR LF line breaks.
        strTab = vbTab
        ' Both separators are set before the first helper call, so even
        ' frmResultFileOut_sValStrChng sees them.
        strCrLf = vbCrLf

        '用語変更 2013/12/18
        If _mnuUnit_0.Checked = True Then                             'SI単位
            ' gstrUnitSystem is not declared in this sub, so the value chosen here stays set after
            ' this call returns.
            gstrUnitSystem = "SI"
        End If
        ' These checks are not ElseIf. If more than one unit item is checked, the later assignment
        ' wins, so FI beats GI and GI beats SI.
        If _mnuUnit_1.Checked = True Then                             'gSI単位
            ' Example: with _mnuUnit_0 and _mnuUnit_1 both checked, SI is set first and then
            ' replaced by GI.
            gstrUnitSystem = "GI"
        End If
        If _mnuUnit_2.Checked = True Then                             'FI単位
            gstrUnitSystem = "FI"
        End If
        ' This is called after gstrUnitSystem is chosen. With no unit item checked, it runs on
        ' whatever value gstrUnitSystem already had.
        modUnitSystemEntry()

        ' This is the only helper called before the limit loop, and it runs after
        ' modUnitSystemEntry, so it sees the unit system just chosen.
        Call frmResultFileOut_sValStrChng(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        ' These flags are set after the call above and only once per report. They are not reset
        ' inside the loop, so each case sees whatever the earlier cases left in them. mflgTotalErr
        ' stays -1 only if no case is marked as failed. flgReh goes only to the helpers, not to
        ' modOutChkRecom.
        mflgTotalErr = -1
        ' After the loop these flags reach each section helper as the loop left them. With no
        ' cases they are still -1.
        flgPsL = -1
        flgTsL = -1
        flgOil = -1
        flgReh = -1                                                 'Add '02.04.18

        ' There is one pass per case, from 1 to mintCalcCount. intLimitCont starts each case at
        ' -1, and 0 marks a failed case. In this sub -1 and 0 act as True and False, matching
        ' CShort(True) = -1. intHB below is built the same way: -1 when mnuOutFormProtect is
        ' checked, 0 when not. The COP range checks run only when mflgNotCalc is -1. Each case's
        ' messages are appended to mstrLimitMsg.
        mstrLimitMsg = ""
        ' Messages reach mstrLimitMsg in case order, starting with case 1. i is a Short, so
        ' mintCalcCount has to fit in a Short for the loop to run.
        For i = 1 To mintCalcCount
            'ﾘﾐｯﾄ判定(保存も兼ねる)
            intLimitCont = -1
            'ユーザ設定 Add 09/06/02
            If mflgNotCalc = -1 Then
                ' The comparisons are strict, so a value equal to either limit passes. Example:
                ' with column 8 at 2.5 and column 9 at 5.0, a column 16 value of 2.5 passes, 2.4
                ' fails the lower check and 5.1 fails the upper one.
                If msngResult(i, 16) < msngResult(i, 8) Then
                    ' The text comes from modWordReading with the main word file and entry 251,
                    ' after a line break, so each message sits on its own line in mstrLimitMsg.
                    mstrLimitMsg = mstrLimitMsg & strCrLf & modWordReading(gstrMainWordFile, 251)    '251:理論COP下限値エラー
                    ' Setting 0 does not skip the rest of the case. The upper check and
                    ' modOutChkRecom still run, and modOutChkRecom receives this 0.
                    intLimitCont = 0
                End If
                ' This check runs independently of the lower one, so both can fire only when
                ' column 8 is above column 9. The text is added after a line break, so when
                ' mstrLimitMsg was empty it starts with an empty line.
                If msngResult(i, 16) > msngResult(i, 9) Then
                    ' The upper check uses entry 252. When both checks fail, the case adds the 251
                    ' line and then the 252 line.
                    mstrLimitMsg = mstrLimitMsg & strCrLf & modWordReading(gstrMainWordFile, 252)    '252:理論COP上限値エラー
                    ' If the lower check already set 0, this leaves the value unchanged.
                    intLimitCont = 0
                End If
            Else
                ' Any mflgNotCalc other than -1 marks every case as failed without checking COP.
                ' The message is appended once per case.
                mstrLimitMsg = mstrLimitMsg & strCrLf & modWordReading(gstrMainWordFile, 257)    '257:サブクール計算不能
                ' Unless modOutChkRecom sets intLimitCont back, this 0 sends the case to the
                ' empty-result branch below.
                intLimitCont = 0
            End If

            'ﾊｲﾄﾞﾎﾞｯｸｽ判定
            intHB = CShort(mnuOutFormProtect.Checked)

            '限界チェック
            Call modOutChkRecom(intHB, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), msngResult(i, 6), msngResult(i, 3), msngResult(i, 8), msngResult(i, 16), msngResult(i, 9), msngResult(i, 14), msngResult(i, 15), msngResult(i, 2), VArray1(i), VArray6(i), VArray11(i), VArray12(i), VArray13(i), VArray18(i), VArray19(i), VArray5(i), intLimitCont, flgPsL, flgTsL, flgOil, strLimitMsg, mflgDXOC)
            ' strLimitMsg is added without the leading line break used for the COP messages, so
            ' its own content decides the layout.
            mstrLimitMsg = mstrLimitMsg & strLimitMsg

            '結果無しの場合
            If intLimitCont = 0 Then
                ' This runs after modOutChkRecom has also been given intLimitCont, so the test
                ' covers both the COP checks and that call. mflgTotalErr is never set back to -1
                ' inside the loop, so one failing case marks the whole run.
                mflgTotalErr = 0
                ' With mnuProtect checked, a failing case still sets mflgTotalErr, but its results
                ' are not replaced with the empty-result output.
                If mnuProtect.Checked = False Then
                    ' Together with the call below, this is one of only two helper calls made
                    ' while i still holds a real case number, so this helper gets the current
                    ' case.
                    Call frmResultFileOut_sCalcResutNull(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
                End If
            End If

            '結果無しの場合
            If gblnFlgFatalErr = True Then
                ' Unlike the limit branch above, this ignores mnuProtect. A case can pass through
                ' frmResultFileOut_sCalcResutNull twice when both conditions hold. gblnFlgFatalErr
                ' is not cleared anywhere in this sub.
                mflgTotalErr = 0
                ' Unless a routine called here clears gblnFlgFatalErr, once it is True every
                ' remaining case in the loop takes this call as well.
                Call frmResultFileOut_sCalcResutNull(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
            End If

        Next i

        ' After the loop, i equals mintCalcCount + 1, one past the last case, because that is
        ' where a For counter ends. Every helper below receives it in that state. Apart from the
        ' line-break separators added here, this sub puts no text into strData itself; the helpers
        ' are called in this fixed order.
        Call frmResultFileOut_sStrTitl(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' strTile still holds XXXXX when this helper and each later one runs.
        Call frmResultFileOut_sTile(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' strVersion is still empty here, because nothing earlier in this sub gives it another
        ' value.
        Call frmResultFileOut_sVersion(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This extra line break closes the heading block before the data sections.
        strData = strData & strCrLf


        ' This is the first call after that extra break. The calls from sStrData to sPower form
        ' one group, which ends with the break added after sPower.
        Call frmResultFileOut_sStrData(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sDate, sRef, sModel and sCapa run in this fixed order with no breaks added between them.
        Call frmResultFileOut_sDate(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sRef(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sModel(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sCapa comes before the edition test, so it runs in every edition.
        Call frmResultFileOut_sCapa(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This tests characters 6 to 9 of gstrEdition. frmResultFileOut_sCapTon runs in both
        ' branches; a match only adds frmResultFileOut_sCapTonJ after it. Mid returns a shorter or
        ' empty string when gstrEdition is too short, so a short edition string takes the Else
        ' branch.
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
            Call frmResultFileOut_sCapTon(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
            ' sCapTonJ is the only call in this sub that depends on characters 6 to 9 of
            ' gstrEdition, and it runs directly after sCapTon.
            Call frmResultFileOut_sCapTonJ(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        Else
            ' This is the same call as in the Then branch, so sCapTon keeps its place in the order
            ' in every edition.
            Call frmResultFileOut_sCapTon(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        End If

        ' sPower is the last call of the group that began with sStrData.
        Call frmResultFileOut_sPower(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This break sits between sPower and sRpm, so it splits the calls into two groups.
        strData = strData & strCrLf

        ' sRpm opens a group of thirteen calls, sRpm through sDrPd, with no breaks added between
        ' them.
        Call frmResultFileOut_sRpm(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sUnload(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTc(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTe(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sSh, sShM, sScM and sSc follow one another directly in this order.
        Call frmResultFileOut_sSh(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sShM(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sScM(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sSc(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sTsL and sPsL run after the loop, so they see flgTsL and flgPsL as the last case left
        ' them, or still -1 when there were no cases.
        Call frmResultFileOut_sTsL(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sPsL(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sPdH(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sDrPs(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sDrPd is the last call of the sRpm group.
        Call frmResultFileOut_sDrPd(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This break ends the sRpm to sDrPd group. The next unconditional break comes only after
        ' sEv, so everything from sVthH to sEv falls in one group, including the optional JHR, oil
        ' consumption, GD2 and flywheel calls.
        strData = strData & strCrLf

        ' sVthH opens that group. sVthH, sVthL, sTm, sTsH, sTdH, sTdL and sPm follow one another
        ' directly.
        Call frmResultFileOut_sVthH(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sVthL(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTm(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTsH(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTdH(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sTdL(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sPm(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sQvd, sQvm and sQvs run one after another, followed by sGH, sGM and sGL.
        Call frmResultFileOut_sQvd(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sQvm(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sQvs(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sGH(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sGM(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sGL(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sOHR and sRTM are the last unconditional calls before the JHR test.
        Call frmResultFileOut_sOHR(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sRTM(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)


        ' Only the exact lowercase "on" and "off" are matched; any other value of mstrJHR adds no
        ' JHR section. With "on" the section is written for the listed refrigerants only, and with
        ' "off" for AMMONIA only, so AMMONIA gets it either way.
        Select Case mstrJHR
            ' mstrJHR is read here as it stands. This sub never sets it.
            Case "on"
                ' Select Case stops at the first matching value, so R12 being listed twice makes
                ' no difference to which refrigerants match.
                Select Case mstrRef
                    ' mstrRef is compared as exact text. A refrigerant name outside this list gets
                    ' no section, even with mstrJHR set to "on".
                    Case "AMMONIA", "R22", "R134a", "R404A", "R507A", "R11", "R12", "R13", "R13B1", "R12", "R14", "R113", "R114", "R142b", "R152a", "R23", "R502", "R503", "R410A"
                        ' This is the same call as under "off", so which setting led here does not
                        ' change what sJHR receives.
                        Call frmResultFileOut_sJHR(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
                End Select
            ' With "off" the refrigerant list is not used at all, and only AMMONIA qualifies.
            Case "off"
                If mstrRef = "AMMONIA" Then
                    Call frmResultFileOut_sJHR(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
                End If
        End Select


        ' This tests characters 21 to 24 of gstrEdition. The empty "Lfac" case does nothing, the
        ' same as any unlisted value; only "Leur" adds the oil consumption section. The same test
        ' decides the intercooler selection and oil separator sections further down.
        Select Case Mid(gstrEdition, 21, 4)
            Case "Lfac"
            Case "Leur"
                ' sOilconsumption runs inside the group that began at sVthH, before the GD2 and
                ' remark calls.
                Call frmResultFileOut_sOilconsumption(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        End Select

        ' mnuGD2 alone decides whether sGD2 runs. The frmGD2 option below matters only when this
        ' item is checked.
        If mnuGD2.Checked = True Then
            ' sGD2 is called before the flywheel test, so when both apply it runs first.
            Call frmResultFileOut_sGD2(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
            ' The flywheel section needs both the GD2 menu item and this option on frmGD2.
            ' My.Forms returns the default instance and creates it if it does not exist yet; in
            ' that case the option reads its design-time state.
            If My.Forms.frmGD2._optType_1.Checked = True Then
                ' sFlyWheel never runs without sGD2, because its test is nested inside the mnuGD2
                ' check.
                Call frmResultFileOut_sFlyWheel(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
            End If
        End If

        ' sStrRemark, sCOP and sEv run in every configuration and close the group that began at
        ' sVthH.
        Call frmResultFileOut_sStrRemark(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' sCOP runs after the loop has applied the COP range checks and any empty-result calls, so
        ' it gets the arrays as the loop left them.
        Call frmResultFileOut_sCOP(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sEv(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' The separator is added only together with the section, so with mnuRTh unchecked no empty
        ' line is left behind.
        If mnuRTh.Checked = True Then
            strData = strData & strCrLf
            ' sHC is the only call controlled by mnuRTh.
            Call frmResultFileOut_sHC(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        End If

        ' This break runs in every configuration. With mnuRTh checked, sHC has a break on each
        ' side. Without it, this break alone separates sEv from sShIn.
        strData = strData & strCrLf

        ' sShIn sits alone between two unconditional breaks.
        Call frmResultFileOut_sShIn(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        strData = strData & strCrLf

        ' sOc also sits alone between two unconditional breaks.
        Call frmResultFileOut_sOc(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        strData = strData & strCrLf

        ' Both cooler helpers are always called, with no separator between them.
        Call frmResultFileOut_sIntCool(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        ' sGasCool follows sIntCool directly, and the optional sICselect comes right after it,
        ' still before the next break.
        Call frmResultFileOut_sGasCool(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' Intercooler selection needs both this menu item and the "Leur" edition. With "Lfac" or
        ' any other edition, nothing is written even when mnuIntCooler is checked.
        If mnuIntCooler.Checked = True Then
            ' The edition is read again here rather than saved from the earlier test, so it
            ' reflects gstrEdition as it is at this point.
            Select Case Mid(gstrEdition, 21, 4)
                Case "Lfac"
                Case "Leur"
                    ' sICselect is reached only when mnuIntCooler is checked and characters 21 to
                    ' 24 of gstrEdition equal Leur.
                    Call frmResultFileOut_sICselect(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
            End Select
        End If

        ' This break comes before sSidLoad in every configuration.
        strData = strData & strCrLf

        ' sSidLoad runs unconditionally. What follows until the detail test depends on the
        ' edition.
        Call frmResultFileOut_sSidLoad(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This is the third test of the same characters. With Lfac or an unlisted edition, nothing
        ' is added between sSidLoad and the detail check.
        Select Case Mid(gstrEdition, 21, 4)
            Case "Lfac"
            Case "Leur"
                ' This separator is added only in the "Leur" edition, together with the two oil
                ' sections.
                strData = strData & strCrLf
                ' sOs and sOilaftersepa are the only calls in this branch, and they run together
                ' with no break between them.
                Call frmResultFileOut_sOs(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

                Call frmResultFileOut_sOilaftersepa(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        End Select

        ' Only the exact lowercase "on" in gstrdetail turns on this section and its leading
        ' separator.
        If gstrdetail = "on" Then
            strData = strData & strCrLf
            ' frmResultFileOut_ktrq is the only call gated by gstrdetail, which this sub reads but
            ' never sets.
            Call frmResultFileOut_ktrq(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)
        End If

        ' This unconditional break comes before the last group, sHtype, sPump, sBelt and sProtect,
        ' which run back to back and are followed by the Limit call.
        strData = strData & strCrLf

        Call frmResultFileOut_sHtype(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sPump(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        Call frmResultFileOut_sBelt(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' In this sub mnuProtect is tested only inside the loop. sProtect itself is called in
        ' every configuration.
        Call frmResultFileOut_sProtect(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This runs after the loop has already set mstrLimitMsg and the flags for every case.
        Call frmResultFileOut_Limit(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' This break separates the Limit call from the Reference call.
        strData = strData & strCrLf

        ' Reference is the final helper. strData as it stands after this call is what is written
        ' to datarres.tmp.
        Call frmResultFileOut_Reference(intI, i, strOrder, strFileName, strData, strCheck, strVersion, strCrLf, strTab, strTile, intHB, intCountNo, flgPsL, flgTsL, flgOil, flgReh, intLimitCont, sngWork1, sngWork2, sngWork3, strMessage, VArray1, VArray2, VArray3, VArray4, VArray5, VArray6, VArray7, VArray8, VArray9, VArray10, VArray11, VArray12, VArray13, VArray14, VArray15, VArray16, VArray17, VArray18, VArray19, VArray20, VArray21, VArray22, VArray23, VArray24, VArray25, VArray26, VArray27, VArray28, VArray29, VArray30, VArray31, VArray32, VArray33, VArray34, VArray35, VArray36, VArray37, VArray38, VArray39, VArray40, VArray41, VArray42, VArray43, VArray44, VArray45, VArray46, VArray47, VArray48, VArray49, VArray50, VArray51, VArray52, VArray53, VArray54)

        ' FreeFile returns the next unused file number. intI is reused for it because the helpers
        ' have all run.
        intI = FreeFile()
        ' The file name is relative, so it resolves against the current working directory at run
        ' time, not the program folder. OpenMode.Output creates the file or empties an existing
        ' one, so each run replaces the previous report. Errors from opening or writing are not
        ' caught here and go to the caller.
        FileOpen(intI, "datarres.tmp", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        ' PrintLine writes strData as one block and adds one more line break at the end.
        PrintLine(intI, strData)
        ' This releases the file number so a later FreeFile can hand it out again.
        FileClose(intI)
    End Sub

#End Region


End Class
End Namespace
