Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the result record for every operating case and writes it to datarres.tmp. It checks
    ''' each case, marks which cases are valid, then assembles the sections in a fixed order. The
    ''' order of the section calls below is the order in which sections reach strOneLine, so moving
    ''' a call moves its section in the file. Arrays and counters are local, so each run starts from
    ''' scratch.
    ''' </summary>
    Private Sub frmResultFileOut()

        '変数宣言
        Dim i As Short
        ' Stays at its default until FreeFile is called at the very end. Every section routine
        ' before that point receives this starting value.
        Dim intFF As Short          'フリーファイル番号
        ' sngTemp, sngDXOC and sngData start at 0 and are handed to the setup routine, to
        ' sCalcResutNull and to every section routine in the same slots. Any value they carry from
        ' one section to the next can only come from those routines, because this method itself
        ' does not write them.
        Dim sngTemp As Single       'テンポラリデータ
        ' Passed between sngTemp and sngData in every call. The calls pass all arguments by
        ' position, so its place in the list must match the parameter order of each routine.
        Dim sngDXOC As Single
        ' Like sngTemp, any value it holds when a later section runs can come only from an earlier
        ' routine call, since no statement here assigns it.
        Dim sngData As Single
        ' Collects the whole record in memory. This method adds only strDelimLine to it between
        ' calls, and it reaches the file in a single PrintLine at the very end. Any text in the
        ' file beyond the separators therefore comes from the routines it is passed to.
        Dim strOneLine As String    'テンポラリ一行
        ' Every part boundary below is written as strOneLine + strDelimLine. Changing this value
        ' changes every boundary in the file at once.
        Dim strDelimLine As String
        ' Holds a tab, as opposed to the CR LF pair in strDelimLine. This method passes it to the
        ' routines but never appends it to strOneLine itself.
        Dim strTabLine As String
        ' Set once below and then only passed along. This method does not place it into
        ' strOneLine.
        Dim strFileTitle As String

        ' Recomputed at the start of each case from mnuOutFormProtect. After the loop it holds the
        ' last case's value, or 0 if no case ran, and that is what the section routines receive.
        Dim intCylDXOC As Short
        ' Starts at 0 and is not given to modOutChkResin. Any other value it holds when a section
        ' runs must come from an earlier routine in the chain.
        Dim intTc As Short
        ' intRetc, intRpm, intGL, intRL1 and intRL2 start at 0 but are set to -1 just before the
        ' loop, so the check for the first case always starts from -1 in each.
        Dim intRetc As Short
        ' Goes to modOutChkResin for each case and, after the loop, to every section routine.
        ' Those routines see whatever value it has after the last case.
        Dim intRpm As Short
        ' Like intRpm, it is set to -1 once for the run and then passed to the check for each case
        ' in turn.
        Dim intGL As Short
        ' Goes only to modOutChkResin, as its last argument, and is not part of the list the
        ' section routines receive. It is not set before the loop, so the first case's check sees
        ' 0.
        Dim intRL As Short
        ' intRL1 and intRL2 are passed side by side, intRL1 first, both to the check and to every
        ' section routine.
        Dim intRL1 As Short
        ' Shares the -1 starting value with intRL1. Nothing inside the loop sets it back between
        ' cases.
        Dim intRL2 As Short
        ' Unlike intRetc and its group, this is not set before the loop, so the first case's check
        ' receives 0. If the check changes it, the next case starts from the changed value.
        Dim intCylinderCLV As Short
        ' The check's verdict for one case. Only the value 0 counts as valid, and the loop sets it
        ' back to -1 before every case.
        Dim intError As Short

        ' strMessage, strDelimMark, strRemark, strFileRemark and strDXOC start as empty strings
        ' rather than Nothing. Any routine that appends to or compares them sees an empty string
        ' the first time.
        Dim strMessage As String = ""   'テンポラリ文字列
        ' Starts empty and is passed to every routine right after strMessage. This method never
        ' changes it.
        Dim strDelimMark As String = ""
        ' Starts empty, so the remark text at output time holds only what the routines add during
        ' this run.
        Dim strRemark As String = ""
        ' Declared locally, so a remark from an earlier run cannot carry into this record.
        Dim strFileRemark As String = "" 'ファイル備考
        ' Passed next to intCylDXOC and sngDXOC in every call. This method sets none of the three
        ' except intCylDXOC.
        Dim strDXOC As String = ""

        ' The upper bound is mintCalcCount, so each array holds mintCalcCount + 1 elements. The
        ' loop uses only 1 to mintCalcCount, so element 0 is never filled there. With
        ' mintCalcCount = 0 each array has one element and the loop body never runs.
        Dim strCylinder(mintCalcCount) As String
        ' strColumn02 to strColumn04, and the other strColumnNN arrays, get no element assigned in
        ' this method. Each goes to every routine in a fixed slot, so adding or removing a column
        ' means changing the argument list of every call below.
        Dim strColumn02(mintCalcCount) As String
        ' Sized like every other per-case array, so index i is valid for each case from 1 to
        ' mintCalcCount.
        Dim strColumn03(mintCalcCount) As String
        ' Sits between strColumn03 and strPower in every argument list. Moving it in one call only
        ' would shift every later argument in that call.
        Dim strColumn04(mintCalcCount) As String
        ' strPower(i) is the last of the six per-case slots handed to modOutChkResin. After the
        ' loop the whole array goes to sPower along with every other section.
        Dim strPower(mintCalcCount) As String
        ' strCapacity(i) is the second per-case slot given to the check, right after
        ' strCylinder(i). The whole array is then available to sCapa and the later sections.
        Dim strCapacity(mintCalcCount) As String
        ' strColumn07 to strColumn10 are not touched by the check. They appear only in the shared
        ' argument list.
        Dim strColumn07(mintCalcCount) As String
        ' Passed in the slot right after strColumn07. Its order in the list is fixed by position.
        Dim strColumn08(mintCalcCount) As String
        ' One of the per-case arrays that only the called routines can fill. Its element 0 goes
        ' unused by the loop.
        Dim strColumn09(mintCalcCount) As String
        ' Last of the four columns placed between strCapacity and strCapTon in every call.
        Dim strColumn10(mintCalcCount) As String
        ' strCapTon(i) and strCapTonSi(i) are the third and fourth per-case slots given to the
        ' check. On the Wjpn edition both sCapTon and sCapTonJ receive the full arrays afterwards.
        Dim strCapTon(mintCalcCount) As String
        ' Passed directly after strCapTon both in the check and in every section call. Swapping
        ' the two in one place would swap the values that routine sees.
        Dim strCapTonSi(mintCalcCount) As String
        ' Not given to the check. It appears only in the shared list, between strCapTonSi and
        ' strCapacitySl.
        Dim strColumn13(mintCalcCount) As String
        ' strCapacitySl(i) is the fifth per-case slot given to the check, after strCapTonSi(i) and
        ' before strPower(i).
        Dim strCapacitySl(mintCalcCount) As String
        ' strColumn15 to strColumn39 follow in numeric order in every call. Keeping them in step
        ' is what lets each routine find its column.
        Dim strColumn15(mintCalcCount) As String
        Dim strColumn16(mintCalcCount) As String
        Dim strColumn17(mintCalcCount) As String
        Dim strColumn18(mintCalcCount) As String
        ' The middle of the shared column block. No statement in this method assigns it.
        Dim strColumn19(mintCalcCount) As String
        Dim strColumn20(mintCalcCount) As String
        Dim strColumn21(mintCalcCount) As String
        Dim strColumn22(mintCalcCount) As String
        Dim strColumn23(mintCalcCount) As String
        ' Like its neighbours, it is sized with mintCalcCount, so a routine that indexes it with
        ' the post-loop i would be one past its upper bound.
        Dim strColumn24(mintCalcCount) As String
        Dim strColumn25(mintCalcCount) As String
        Dim strColumn26(mintCalcCount) As String
        Dim strColumn27(mintCalcCount) As String
        Dim strColumn28(mintCalcCount) As String
        ' One of the columns that only the called routines can read or write. This method has no
        ' logic of its own for it.
        Dim strColumn29(mintCalcCount) As String
        Dim strColumn30(mintCalcCount) As String
        Dim strColumn31(mintCalcCount) As String
        Dim strColumn32(mintCalcCount) As String
        Dim strColumn33(mintCalcCount) As String
        ' Sized for mintCalcCount + 1 elements like the others, even though element 0 is never
        ' filled by the loop.
        Dim strColumn34(mintCalcCount) As String
        Dim strColumn35(mintCalcCount) As String
        Dim strColumn36(mintCalcCount) As String
        Dim strColumn37(mintCalcCount) As String
        Dim strColumn38(mintCalcCount) As String
        ' The last numbered column before Cylinder in declaration order. In the argument lists it
        ' comes before strColumn40.
        Dim strColumn39(mintCalcCount) As String
        ' Holds Boolean text until the loop reads it, then display flags "-", "Y" or "N". Anything
        ' that runs after the loop sees only the flags.
        Dim Cylinder(mintCalcCount) As String
        ' Declared after Cylinder but passed as the very last argument of every call. Its slot,
        ' like all the others, is fixed by position.
        Dim strColumn40(mintCalcCount) As String

        ' A fixed identifier, the same for every unit system, edition and case. It is handed to
        ' each routine rather than appended here.
        strFileTitle = "XXXXXXX"         '識別文字
        ' This method never places it in the record. Any tab in the output comes from a called
        ' routine.
        strTabLine = vbTab
        ' Each part boundary below adds this CR LF pair. PrintLine adds one more line break after
        ' the last part.
        strDelimLine = vbCrLf            '行区切り文字
        ' Starting empty means the record begins with whatever the first routine to add text puts
        ' into it.
        strOneLine = ""

        ' If more than one unit item is checked, the last matching test wins: FI over GI over SI.
        ' If none is checked, gstrUnitSystem keeps whatever value it already had.
        If _mnuUnit_0.Checked Then gstrUnitSystem = "SI"
        ' Runs after the SI test and can overwrite it. If both SI and GI are checked, the result
        ' is GI.
        If _mnuUnit_1.Checked Then gstrUnitSystem = "GI"
        ' Tested last, so FI wins whenever its item is checked, whatever the other two items say.
        If _mnuUnit_2.Checked Then gstrUnitSystem = "FI"

        ' Runs after gstrUnitSystem is set and before any section routine. Anything this entry
        ' sets up is therefore in place before values are converted or formatted.
        Call modUnitSystemEntry()   '追加   '#3982

        ' The only call before the loop that receives Cylinder. Within this method, it is the only
        ' place where Cylinder(i) can get the Boolean text that the loop converts with CBool.
        Call frmResultFileOut_sValStrChng(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' -1 means no case has set the flag yet. It becomes 0 as soon as one case has intError = 0
        ' or the fatal flag is set. It stays -1 when mintCalcCount is below 1, because the loop
        ' never runs.
        mflgTotalErr = -1
        ' These are set once for the whole run and are not reset inside the loop. Any value one
        ' case leaves in them is what the next case starts with. intError, by contrast, is reset
        ' for every case.
        intRetc = -1
        ' Nothing resets intRpm, intGL, intRL1 or intRL2 between cases. With two cases, the check
        ' for case 2 gets -1 only if the check for case 1 left the value unchanged.
        intRpm = -1
        ' Part of the same run-wide starting group. After the loop it holds whatever the last
        ' check left, and that value is passed to every section.
        intGL = -1
        ' Set to -1 together with intRL2. Both go to the check in adjacent slots.
        intRL1 = -1
        ' The last of the run-wide starting values. intRL, by contrast, gets no starting value
        ' here.
        intRL2 = -1
        ' i is a Short, and the loop increments it one past the upper bound before exiting. With
        ' overflow checks on, mintCalcCount must stay below 32767.
        For i = 1 To mintCalcCount
            ' Resetting to -1 for each case means a 0 seen below can only come from this case's
            ' check.
            intError = -1
            ' Converting a Boolean to Short gives -1 for checked and 0 for unchecked, not 1. The
            ' check receives -1 or 0.
            intCylDXOC = CShort(mnuOutFormProtect.Checked)

            ' Arguments are positional. The result columns go in the order 3, 8, 9, 11, 2, and the
            ' per-case outputs are indexed by i. The fifth argument is the second character of
            ' gintInitFile read as a digit, e.g. 1234 gives "2" and then 2. If gintInitFile has
            ' fewer than two characters, or the second character is not a digit, CShort throws.
            modOutChkResin(intCylDXOC, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)),
                           msngResult(i, 3), msngResult(i, 8), msngResult(i, 9), msngResult(i, 11), msngResult(i, 2),
                           strCylinder(i), strCapacity(i), strCapTon(i), strCapTonSi(i), strCapacitySl(i), strPower(i),
                           intError, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, mstrLimitMsg, mflgDXOC, intRL)

            ' The text must be something CBool accepts, either "True"/"False" or a number; any
            ' other text throws here. The element is overwritten in the same block, so it is
            ' converted exactly once per case.
            If CBool(Cylinder(i)) = True Then
                ' The series test comes first. Series K, C, L and WBL show "-" whatever the
                ' refrigerant is, even when the flag is true.
                If (mstrSeri = "K") Or (mstrSeri = "C") Or (mstrSeri = "L") Or (mstrSeri = "WBL") Then
                    ' Overwrites the Boolean text in place. Any later CBool on this element would
                    ' throw, and nothing later in this loop converts it again.
                    Cylinder(i) = "-"
                ElseIf mstrRef = "R134a" Then
                    ' Reached only when the series is not K, C, L or WBL. In that case R134a still
                    ' shows "-".
                    Cylinder(i) = "-"
                Else
                    ' "Y" needs a true flag, a series outside the four listed and a refrigerant
                    ' other than R134a. For example, series "K" with R22 gives "-", another series
                    ' with R22 gives "Y", and that series with R134a gives "-".
                    Cylinder(i) = "Y"
                End If
            Else
                ' A false flag always gives "N", regardless of series or refrigerant.
                Cylinder(i) = "N"
            End If
            ' intError = 0 from the check marks this case. One such case is enough to clear
            ' mflgTotalErr for the whole run.
            If intError = 0 Then
                ' Only ever set to 0 inside the loop, never back to -1. One valid case out of,
                ' say, five is enough to leave it 0 even if the other four fail the check.
                mflgTotalErr = 0
                ' With protection checked, the case still clears mflgTotalErr, but sCalcResutNull
                ' is not called for it.
                If Not mnuProtect.Checked Then
                    ' Receives i as the current case index, so it can address the arrays for this
                    ' case. The section routines after the loop instead receive mintCalcCount + 1.
                    Call frmResultFileOut_sCalcResutNull(
                        intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                        intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                        Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                        strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                        strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                        strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
                End If
            End If
            '################################################################
            If gblnFlgFatalErr = True Then
                ' This call does not depend on mnuProtect. If intError was also 0 and protection
                ' is off, sCalcResutNull runs twice for the same i. Nothing in this loop clears
                ' gblnFlgFatalErr, so once it is true it applies to every later case as well.
                mflgTotalErr = 0
                ' Runs even when intError is not 0. With the fatal flag set, every case from this
                ' one on gets this call, whatever its check result.
                Call frmResultFileOut_sCalcResutNull(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
            End If
            '################################################################

        Next i

        ' From here on, i holds its value after the loop: mintCalcCount + 1, e.g. 4 after three
        ' cases, or 1 when no case ran. It is not a valid case index.
        Call frmResultFileOut_sStrTitl(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Follows sStrTitl and precedes sVersion. All three fall in the first part of the record,
        ' before its first separator.
        Call frmResultFileOut_sTile(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The last section of the heading part. Any call inserted between this one and the
        ' separator below would still land in that part.
        Call frmResultFileOut_sVersion(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Ends the heading block. Everything up to here forms the first CR LF separated part of
        ' the record.
        strOneLine = strOneLine + strDelimLine '区切り文字

        ' Opens the second part, which holds sStrData, sDate, sRef, sModel, sBooster, sCapa, the
        ' tonnage sections and sPower, in that order.
        Call frmResultFileOut_sStrData(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Comes directly after sStrData. Apart from the edition check around sCapTon, no condition
        ' applies to any call in this part.
        Call frmResultFileOut_sDate(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Like every section routine, it gets no refrigerant or series argument. mstrRef and
        ' mstrSeri are not in the shared argument list.
        Call frmResultFileOut_sRef(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Sits between sRef and sBooster. Swapping these calls swaps their sections in the second
        ' part of the record.
        Call frmResultFileOut_sModel(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Called for every run. Any choice about whether it adds text is left to the routine,
        ' since no test surrounds it.
        Call frmResultFileOut_sBooster(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Comes before the tonnage section in every edition, because the edition test begins right
        ' after it.
        Call frmResultFileOut_sCapa(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Compares characters 6 to 9 of gstrEdition. If gstrEdition is shorter than that, Mid
        ' returns a shorter or empty string, and the Else branch runs.
        If (Mid(gstrEdition, 6, 4) = "Wjpn") Then
            ' On the Wjpn edition this call is followed by sCapTonJ. On every other edition the
            ' same call stands alone in the Else branch.
            Call frmResultFileOut_sCapTon(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
            ' sCapTon runs in both branches. This edition adds sCapTonJ directly after it, so its
            ' section follows the common tonnage section.
            Call frmResultFileOut_sCapTonJ(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        Else
            ' Identical to the call in the Then branch, so any change to the sCapTon arguments
            ' must be made in both places to keep the editions consistent.
            Call frmResultFileOut_sCapTon(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        End If

        ' Follows the tonnage sections in every edition. On Wjpn the order is sCapa, sCapTon,
        ' sCapTonJ, sPower; elsewhere it is sCapa, sCapTon, sPower.
        Call frmResultFileOut_sPower(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Closes the capacity and power part of the record before the operating conditions start.
        strOneLine = strOneLine + strDelimLine '区切り文字

        ' Opens the operating-conditions part. It runs from sRpm through sDrPd before the next
        ' separator.
        Call frmResultFileOut_sRpm(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Placed between sRpm and sTc with no condition, so its section always sits in the same
        ' place within this part.
        Call frmResultFileOut_sUnload(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' sTc, sTe and sSh are called in this order for every run. Only sSc, further down, depends
        ' on gflgSuperCritical.
        Call frmResultFileOut_sTc(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Still in the operating-conditions part. No separator is added between these calls.
        Call frmResultFileOut_sTe(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        ' Always written. The next section, sSc, is the one skipped in the supercritical case.
        Call frmResultFileOut_sSh(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Subcooling output and the gas cooler block further down are mutually exclusive. This one
        ' is written only when the case is not supercritical, and the gas cooler block only when
        ' it is.
        If gflgSuperCritical = False Then
            ' With gflgSuperCritical False, this part runs sRpm, sUnload, sTc, sTe, sSh, sSc, sTs,
            ' sPs, sPd, sDrPs, sDrPd. With it True, sSc drops out and sTs follows sSh directly.
            Call frmResultFileOut_sSc(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        End If

        ' Follows sSc when that section is written, and sSh directly when it is not.
        Call frmResultFileOut_sTs(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' sPs and sPd come next to each other, in that order, for every run.
        Call frmResultFileOut_sPs(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Comes after sPs and before the sDrPs and sDrPd pair.
        Call frmResultFileOut_sPd(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' sDrPs and sDrPd close the operating-conditions part in that order.
        Call frmResultFileOut_sDrPs(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The last call before the separator that begins the volume part.
        Call frmResultFileOut_sDrPd(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The separator comes before sVth, so the volume and flow sections start a new part of the
        ' record.
        strOneLine = strOneLine + strDelimLine ' 区切り文字
        ' Opens the part that runs through sEv. With mnuRTh checked, sHC then follows in a part of
        ' its own.
        Call frmResultFileOut_sVth(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Comes directly after sVth with no condition.
        Call frmResultFileOut_sTd(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' sQvs and sQvd are called one after the other, sQvs first.
        Call frmResultFileOut_sQvs(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Placed before sGL, and no separator lies between them.
        Call frmResultFileOut_sQvd(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Called for every run. The JHR, oil and GD2 sections that may follow all stay in this
        ' same part.
        Call frmResultFileOut_sGL(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Comes between sGL and sOHR in every run.
        Call frmResultFileOut_sQmd(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The last unconditional section before the JHR choice. Everything from here to sEv shares
        ' this part.
        Call frmResultFileOut_sOHR(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Only the exact values "on" and "off" lead to sJHR. Any other value of mstrJHR writes no
        ' JHR section.
        Select Case mstrJHR
            ' sJHR is written at most once per run, because the two branches exclude each other
            ' and each calls it at most once.
            Case "on"

                ' In the "on" branch the refrigerant decides. For example, R404A with JHR on gets
                ' the section, and R404A with JHR off does not.
                Select Case mstrRef
                    ' With JHR on, only the refrigerants listed here get the section. Any
                    ' refrigerant not in the list gets none.
                    Case "AMMONIA",
                         "R22",
                         "R134a",
                         "R404A",
                         "R507A",
                         "R11",
                         "R12",
                         "R13",
                         "R13B1",
                         "R12",
                         "R14",
                         "R113",
                         "R114",
                         "R142b",
                         "R152a",
                         "R23",
                         "R502",
                         "R503",
                         "R410A"
                        ' Same argument list as the call in the "off" branch, so the JHR section
                        ' takes the same place in the record either way.
                        Call frmResultFileOut_sJHR(
                            intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                            intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                            Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                            strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                            strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                            strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
                End Select

            ' With JHR off, only AMMONIA still gets the section. AMMONIA is therefore written in
            ' both the on and off cases.
            Case "off"
                ' For example, AMMONIA writes the section whether mstrJHR is "on" or "off", while
                ' R22 writes it only with "on".
                If mstrRef = "AMMONIA" Then
                    ' When written, it follows sOHR directly in both branches, still in the part
                    ' opened before sVth.
                    Call frmResultFileOut_sJHR(
                        intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                        intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                        Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                        strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                        strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                        strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
                End If
        End Select

        ' Compares characters 21 to 24 of gstrEdition. A shorter edition string matches no case
        ' and adds nothing.
        Select Case Mid(gstrEdition, 21, 4)

            ' This edition adds nothing in this place. Only "Leur" writes the oil consumption
            ' section here.
            Case "Lfac"
                'フランス
            Case "Leur"
                ' When written, it comes after any JHR section and before the GD2 sections, inside
                ' the part opened before sVth.
                Call frmResultFileOut_sOilconsumption(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        End Select

        ' sGD2 always comes before the flywheel section. The flywheel section is written only when
        ' GD2 output is on and type 1 is selected.
        If mnuGD2.Checked Then
            ' Runs whenever mnuGD2 is checked, whichever type is selected on frmGD2.
            Call frmResultFileOut_sGD2(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

            ' Reads a control on frmGD2 directly, so the selection on that form at output time
            ' decides whether the flywheel section is written.
            If frmGD2._optType_1.Checked Then
                ' Follows sGD2 in the same part. With mnuGD2 unchecked it is skipped even when
                ' type 1 is selected.
                Call frmResultFileOut_sFlyWheel(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

            End If
        End If


        ' The remark and COP sections are written for every edition and every option setting.
        Call frmResultFileOut_sStrRemark(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)


        ' sStrRemark, sCOP and sEv run in this order for every run. They end the part opened
        ' before sVth.
        Call frmResultFileOut_sCOP(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The last section before the optional parts. If mnuRTh is unchecked and the case is not
        ' supercritical, the next boundary is the one before sShIn.
        Call frmResultFileOut_sEv(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The separator is added only together with sHC. Turning the option off removes the whole
        ' part of the record, including its separator.
        If mnuRTh.Checked Then
            ' For example, with mnuRTh checked and no supercritical case, the record gains one
            ' part holding sHC, between the sEv part and the sShIn part.
            strOneLine = strOneLine + strDelimLine ' 区切り文字
            ' The only section in its part, since no other call comes before the next separator.
            Call frmResultFileOut_sHC(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        End If

        '超臨界
        If gflgSuperCritical = True Then
            ' The gas cooler part gets its own separator only in the supercritical case. The
            ' number of record parts therefore depends on gflgSuperCritical.
            strOneLine = strOneLine + strDelimLine ' 区切り文字
            ' With pinch temperature input, the gas cooler part holds five sections in this fixed
            ' order, starting with sGCPress. Without it, the part holds only sGCPress.
            If gflgGCPinchTempInput = True Then
                ' Both branches begin with sGCPress, so the gas cooler part always starts with the
                ' same section.
                Call frmResultFileOut_sGCPress(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

                ' sTpinch, sTapro, sTwIn and sTwOut follow sGCPress only when pinch temperature
                ' input is on.
                Call frmResultFileOut_sTpinch(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

                ' Comes between sTpinch and sTwIn within the gas cooler part.
                Call frmResultFileOut_sTapro(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

                ' sTwIn and sTwOut are called in this order, with no separator between them.
                Call frmResultFileOut_sTwIn(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
                ' The last section of the gas cooler part when pinch temperature input is on.
                Call frmResultFileOut_sTwOut(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
            Else
                ' Same call as the first one in the Then branch, so a change to its arguments must
                ' be made in both places.
                Call frmResultFileOut_sGCPress(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
            End If
        End If

        ' This separator is unconditional. It therefore comes after whichever optional parts above
        ' were written.
        strOneLine = strOneLine + strDelimLine ' 区切り文字
        ' The only section in its part. The next separator follows right after it.
        Call frmResultFileOut_sShIn(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' This separator is also unconditional. The sOc section always starts a new part.
        strOneLine = strOneLine + strDelimLine ' 区切り文字
        ' Opens a part that holds sOc alone, or sOc, sOs and sOilaftersepa on the Leur edition.
        Call frmResultFileOut_sOc(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        'フランス・ヨーロッパでは、圧縮機過熱度
        '日本では、冷凍能力
        Select Case Mid(gstrEdition, 21, 4)

            ' This edition adds nothing here, despite the comment above. Only "Leur" writes sOs
            ' and sOilaftersepa.
            Case "Lfac"
            ' Matches the same four characters as the earlier Select Case. A Leur edition
            ' therefore gets the oil consumption section in the volume part and these two sections
            ' here.
            Case "Leur"
                ' sOs comes before sOilaftersepa. Both belong to the part that sOc opened.
                Call frmResultFileOut_sOs(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

                ' The last section of the sOc part on Leur. Every other edition leaves that part
                ' with sOc only.
                Call frmResultFileOut_sOilaftersepa(
                    intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                    intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                    Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                    strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                    strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                    strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        End Select
        ' The separator and the ktrq section are added only together. With detail off, that part
        ' is missing entirely, and every later part moves up by one.
        If gstrdetail = "on" Then
            ' For example, with detail on, the record has one more part, holding ktrq, between the
            ' sOc part and the sHtype part.
            strOneLine = strOneLine + strDelimLine        ' 区切り文字
            ' The only section in its part. It takes the same argument list as every other section
            ' routine.
            Call frmResultFileOut_ktrq(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        End If
        ' This separator is unconditional. The parts before it vary with the options, so a reader
        ' of the file must not rely on a fixed part number for anything written after the optional
        ' parts.
        strOneLine = strOneLine + strDelimLine ' 区切り文字
        ' Opens the part holding sHtype, sPump, sBBtyp, sBelt, s16WB, s12K, sProtect, sN2K, sHTM
        ' and Limit, in that order, with no separator between them.
        Call frmResultFileOut_sHtype(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        'ポンプ型式
        Call frmResultFileOut_sPump(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        'CQのみ
        Call frmResultFileOut_sBBtyp(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        'CQのみ Ω型ベルトインチ
        Call frmResultFileOut_sBelt(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        ' These sections are called for every run. No condition is applied here; any selection by
        ' series or model is left to the called routines.
        Call frmResultFileOut_s16WB(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        ' Comes after s16WB and before sProtect within the same part.
        Call frmResultFileOut_s12K(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' Called whether or not mnuProtect is checked. That item only decides, inside the loop,
        ' whether a valid case calls sCalcResutNull.
        Call frmResultFileOut_sProtect(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        ' sN2K and sHTM follow sProtect unconditionally, in that order.
        Call frmResultFileOut_sN2K(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)
        ' The last section before Limit in this part.
        Call frmResultFileOut_sHTM(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The limit section is the last one in its part. The separator below begins the reference
        ' part, which closes the record.
        Call frmResultFileOut_Limit(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The reference part is always last, so it follows all optional parts.
        strOneLine = strOneLine + strDelimLine ' 区切り文字
        ' The last section of the record. With every option off the record has 8 parts and 7
        ' separators; with mnuRTh checked, the supercritical case and detail on, it has 11 parts
        ' and 10 separators.
        Call frmResultFileOut_Reference(
                intFF, i, strMessage, strDelimMark, strOneLine, strRemark, strFileRemark, strDelimLine, strTabLine, strFileTitle,
                intCylDXOC, intTc, intRetc, intRpm, intGL, intRL1, intRL2, intCylinderCLV, intError, sngTemp, sngDXOC, sngData, strDXOC,
                Cylinder, strCylinder, strColumn02, strColumn03, strColumn04, strPower, strCapacity, strColumn07, strColumn08, strColumn09, strColumn10,
                strCapTon, strCapTonSi, strColumn13, strCapacitySl, strColumn15, strColumn16, strColumn17, strColumn18, strColumn19, strColumn20,
                strColumn21, strColumn22, strColumn23, strColumn24, strColumn25, strColumn26, strColumn27, strColumn28, strColumn29, strColumn30,
                strColumn31, strColumn32, strColumn33, strColumn34, strColumn35, strColumn36, strColumn37, strColumn38, strColumn39, strColumn40)

        ' The file number is taken only now, immediately before opening the file.
        intFF = FreeFile()
        ' The name is relative, so it resolves against the process's current directory at this
        ' moment. Output mode creates the file or empties an existing one, so the previous run's
        ' result is always replaced.
        FileOpen(intFF, "datarres.tmp", OpenMode.Output)
        ' The whole record goes out in one call. PrintLine adds a line terminator after the last
        ' part, and the CR LF separators inside strOneLine stay as line breaks in the file.
        PrintLine(intFF, strOneLine)
        ' The file is closed right after writing, before the method returns.
        FileClose(intFF)
    End Sub

End Class
End Namespace
