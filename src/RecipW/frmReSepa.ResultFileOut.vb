' Builds a tab-separated text report from every calculation result in msngResult and writes it to
' datarres.tmp. It first sets the unit system from the unit menu. It then walks results 1 to
' mintCalcCount, collecting range and output-limit messages in mstrLimitMsg and setting
' mflgTotalErr and each result's strPartOut code. After the loop it calls a long, fixed sequence
' of frmResultFileOut_ helpers, each handed strWrite with the same list of locals, so the order of
' sections in the file follows the order of the calls. Some sections depend on parts of
' gstrEdition, on mstrJHR and mstrRef, or on menu check states, and one PrintLine call saves the
' finished string.
Option Strict Off
Option Explicit On

Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and reads all its input from form fields and menus. mintCalcCount sizes
    ''' the work arrays, msngResult(intCount, column) holds each result row, and mflgNotCalc and
    ''' gblnFlgFatalErr report the calculation state, so all of these must be set before the call.
    ''' As side effects it sets mstrLimitMsg and mflgTotalErr, and each run replaces the contents of
    ''' datarres.tmp.
    ''' </summary>
    Private Sub frmResultFileOut()

        ' File number for the report file. It goes to every helper as an argument before FreeFile
        ' assigns it at the end, so until then it holds the default 0 unless a helper changes it;
        ' the FreeFile result replaces any such value.
        Dim intMsg As Short

        ' A Single despite its int prefix. This sub never assigns it and only passes it to the
        ' helpers, so they receive the default 0 unless an earlier helper changes it.
        Dim intSatP As Single  ' Help 007

        ' i, j, k, n and p are set to -1 once before the result loop, and q is reset to -1 for
        ' each result. m and r are never assigned in this sub. All of them go to modOutChkReSepa
        ' or to the helpers.
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim n As Short
        Dim p As Short
        Dim q As Short
        Dim m As Short
        Dim r As Short
        ' Set once per result from mnuOutFormProtect. CShort turns a checked item (True) into -1
        ' and an unchecked one into 0, and that number is what modOutChkReSepa receives.
        Dim intProtect As Short
        ' Result loop counter. After the For loop it holds one past the last result: 4 when
        ' mintCalcCount is 3, or 1 when mintCalcCount is 0 and the body never runs. Every helper
        ' after the loop receives that value.
        Dim intCount As Short

        ' strInitFile, sngDigits, sngPressFactor and the strSTR to strCHR group are passed by name
        ' to every helper. Apart from their initial values, this sub neither sets nor reads them.
        Dim strInitFile As String = String.Empty
        Dim sngDigits As Single

        Dim strSTR As String = String.Empty
        Dim strLine As String = String.Empty
        Dim strTemp As String = String.Empty
        Dim strCHR As String = String.Empty

        ' Receives the output-limit text from modOutChkReSepa. It is cleared at the start of each
        ' result so that one result's text is not reported again under the next; when it stays
        ' empty, no limit message is added.
        Dim strOutForm As String = String.Empty

        Dim sngPressFactor As Single

        ' Each work array gets upper bound mintCalcCount, which gives mintCalcCount + 1 slots
        ' numbered 0 to mintCalcCount. The result loop uses slots 1 to mintCalcCount, so this sub
        ' never touches slot 0. The size is fixed when these Dims run, so mintCalcCount must
        ' already hold the result count on entry.
        Dim cond_tcH(mintCalcCount) As String ' 凝縮温度
        Dim cond_tcL(mintCalcCount) As String ' 凝縮温度
        Dim evap_te(mintCalcCount) As String ' 蒸発温度

        ' These arrays follow the same sizing rule. This sub uses only cond_tcH, cond_tcL, Ts002,
        ' sh001, hCM, hEM, hEL, hdoL, dlH, P62 and P63 directly, as modOutChkReSepa arguments,
        ' plus strPartOut. Every array is passed whole to each helper.
        Dim P61(mintCalcCount) As String
        Dim P62(mintCalcCount) As String
        Dim P63(mintCalcCount) As String
        Dim Ts001(mintCalcCount) As String
        Dim Ts002(mintCalcCount) As String
        Dim sh001(mintCalcCount) As String
        Dim slH(mintCalcCount) As String
        Dim slL(mintCalcCount) As String
        Dim hCH(mintCalcCount) As String
        Dim hCL(mintCalcCount) As String
        Dim hEH(mintCalcCount) As String
        Dim hEL(mintCalcCount) As String
        Dim hCM(mintCalcCount) As String
        Dim hEM(mintCalcCount) As String
        Dim hdi(mintCalcCount) As String
        Dim hdiiH(mintCalcCount) As String
        Dim hdiiL(mintCalcCount) As String
        Dim hdoh(mintCalcCount) As String
        Dim hdoL(mintCalcCount) As String
        Dim dlH(mintCalcCount) As String
        Dim dlL(mintCalcCount) As String
        Dim P51(mintCalcCount) As String
        Dim P52(mintCalcCount) As String
        Dim P53(mintCalcCount) As String
        Dim hload(mintCalcCount) As String
        Dim vdH(mintCalcCount) As String
        Dim vdL(mintCalcCount) As String
        Dim Ts(mintCalcCount) As String
        Dim tcH(mintCalcCount) As String
        Dim tcL(mintCalcCount) As String
        Dim vth(mintCalcCount) As String
        Dim veH(mintCalcCount) As String
        Dim veL(mintCalcCount) As String
        Dim veM(mintCalcCount) As String
        Dim hCH01(mintCalcCount) As String
        Dim hCH02(mintCalcCount) As String
        Dim hCL01(mintCalcCount) As String
        Dim hCL02(mintCalcCount) As String
        Dim hEH01(mintCalcCount) As String
        Dim hEH02(mintCalcCount) As String
        Dim hEL01(mintCalcCount) As String
        Dim hEL02(mintCalcCount) As String

        Dim P01(mintCalcCount) As String
        Dim P02(mintCalcCount) As String
        Dim P03(mintCalcCount) As String
        Dim P71(mintCalcCount) As String

        Dim indIn(mintCalcCount) As String
        Dim outdIn(mintCalcCount) As String
        Dim indusl(mintCalcCount) As String
        Dim outdusl(mintCalcCount) As String
        ' Comes into the result loop holding text that Option Strict Off can convert to Boolean,
        ' such as True, False or a number (non-zero reads as True). The loop overwrites each used
        ' slot with Y, N or -, and the helpers then receive those codes.
        Dim strPartOut(mintCalcCount) As String
        Dim outdust(mintCalcCount) As String

        Dim P21(mintCalcCount) As String
        Dim P22(mintCalcCount) As String

        ' Seven X characters, passed unchanged to every helper; this sub does not read the value
        ' itself.
        Dim strck As String = "XXXXXXX"

        ' strTab separates fields and strCrLf separates rows in strWrite. Each bare strCrLf append below
        ' adds one empty line between section groups.
        Dim strTab As String = vbTab
        Dim strCrLf As String = vbCrLf

        ' Holds the whole report. The file receives strWrite and nothing else, so a helper's text
        ' reaches the file only if the helper changes this variable through its parameter. The
        ' bare strCrLf appends in this sub add blank lines between section groups.
        Dim strWrite As String = ""

        ' Cleared on every run because the result loop only appends to it with +=. Without this
        ' reset, messages from an earlier run would stay in front of the new ones.
        mstrLimitMsg = ""

        ' ---単位系統初期化
        If _mnuUnit_0.Checked Then gstrUnitSystem = "SI"
        ' The three If statements run in turn, so if more than one unit item is checked, the later
        ' one wins: _mnuUnit_2 (FI) overrides _mnuUnit_1 (GI), which overrides _mnuUnit_0 (SI). If
        ' none is checked, gstrUnitSystem keeps whatever value it held before this sub ran.
        If _mnuUnit_1.Checked Then gstrUnitSystem = "GI"
        If _mnuUnit_2.Checked Then gstrUnitSystem = "FI"
        ' Runs after gstrUnitSystem is chosen and before any result text is prepared. The next
        ' call, sValStrChng, takes the same long argument list as every helper below. If a
        ' parameter is added to the helpers' signatures, it has to be added at each call in this
        ' sub, in the same position.
        modUnitSystemEntry()

        ' --- ﾜｰｸ ｴﾘｱ 初期化
        frmResultFileOut_sValStrChng(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' -1 here means no result has failed yet. The loop sets it to 0 when a result fails a
        ' check or when gblnFlgFatalErr is True. Nothing in this sub sets it back to -1, so one
        ' failure leaves it at 0 for the whole run.
        mflgTotalErr = -1

        ' Set once, outside the loop, and not reset between results. modOutChkReSepa receives them
        ' for every result, so any value it leaves in them carries over to the next result's call.
        j = -1
        n = -1
        k = -1
        i = -1
        p = -1

        ' 計算結果チェック／リミット値参照セック

        ' 計算結果の数だけ印刷するためのforループです
        For intCount = 1 To mintCalcCount

            ' Per-result error marker: -1 means nothing has failed so far, and 0 means at least
            ' one check failed. The later q = 0 test reads q after modOutChkReSepa has had it as
            ' an argument, so it sees whatever value q holds after that call.
            q = -1

            ' ---計算異常チェック
            If mflgNotCalc = -1 Then
                ' These range checks run only when mflgNotCalc is exactly -1. Column 19 passes
                ' when it lies between column 11 and column 12, inclusive. With column 11 = 1.2
                ' and column 12 = 1.5, a value of 1.0 adds message 251, 1.6 adds message 252, and
                ' 1.2 or 1.5 add nothing. The tests are independent, so with column 11 = 1.6,
                ' column 12 = 1.2 and column 19 = 1.4, both messages are added.
                If msngResult(intCount, 19) < msngResult(intCount, 11) Then '高圧油圧力＜高圧冷媒ガス圧力
                    ' The message text comes from modWordReading, using gstrMainWordFile and an
                    ' entry number. Each message is preceded by strCrLf, so mstrLimitMsg starts
                    ' with a line break and holds one message per line, in result order.
                    mstrLimitMsg += strCrLf & modWordReading(gstrMainWordFile, 251)
                    ' Marks this result as failed. This skips the output-limit checks below and
                    ' sends the result down the error path.
                    q = 0
                End If
                If msngResult(intCount, 19) > msngResult(intCount, 12) Then '高圧油圧力＞高圧吐出圧力
                    mstrLimitMsg += strCrLf & modWordReading(gstrMainWordFile, 252)
                    q = 0
                End If
            Else
                ' mflgNotCalc is one flag for the whole run, not one per result. When it is not
                ' -1, every result appends message 257 again: with mintCalcCount = 3 the message
                ' appears three times, and no range check or output-limit check runs for any of
                ' them.
                mstrLimitMsg += strCrLf & modWordReading(gstrMainWordFile, 257) '計算失敗した場合のエラーメッセージ
                q = 0
            End If

            ' 打ち出し文字列チェック
            intProtect = CShort(mnuOutFormProtect.Checked)

            strOutForm = ""
            ' Output-limit checks run only for a result that passed the checks above. A failed
            ' result gets no limit text and goes straight to the error handling further down.
            If q <> 0 Then
                ' First limit check, using mstrSeriH, mintCylH and result columns 4, 19, 12, 17
                ' and 2, together with this result's cond_tcH, Ts002, hCM, hEM, hdoL and P62. The
                ' fifth argument is the second digit of gintInitFile's decimal text: 312 becomes
                ' "312", then "1", then 1. A one-digit gintInitFile makes Mid return an empty
                ' string, which CShort cannot convert.
                modOutChkReSepa(intProtect, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)), msngResult(intCount, 4), msngResult(intCount, 19), msngResult(intCount, 12), msngResult(intCount, 17), msngResult(intCount, 2), cond_tcH(intCount), Ts002(intCount), hCM(intCount), hEM(intCount), hdoL(intCount), P62(intCount), q, n, k, i, p, j, r, strOutForm, mflgDXOC, j, mstrSeriL)
                ' Any text from the first check is added on a new line, after message 221.
                If strOutForm <> "" Then mstrLimitMsg += strCrLf & modWordReading(gstrMainWordFile, 221) & strOutForm
                ' Second limit check, using mstrSeriL, mintCylL and columns 5, 11, 19, 18 and 3,
                ' with this result's cond_tcL, sh001, hEL, hCM, dlH and P63. Here column 19 comes
                ' after column 11, while the first call put it before column 12.
                modOutChkReSepa(intProtect, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)), msngResult(intCount, 5), msngResult(intCount, 11), msngResult(intCount, 19), msngResult(intCount, 18), msngResult(intCount, 3), cond_tcL(intCount), sh001(intCount), hEL(intCount), hCM(intCount), dlH(intCount), P63(intCount), q, n, k, i, p, j, r, strOutForm, mflgDXOC, j, mstrSeriL)
                ' Text from the second check is added after message 220, so the two checks'
                ' findings are kept apart in mstrLimitMsg.
                If strOutForm <> "" Then mstrLimitMsg += strCrLf & modWordReading(gstrMainWordFile, 220) & strOutForm
            End If

            ' The slot's text is converted to Boolean here. This runs once per slot, so it never
            ' reads back the Y, N or - written below, which would not convert.
            If strPartOut(intCount) Then
                ' The series test comes first, so a K, C, L or WBL low-stage series gives - for
                ' any refrigerant, and R134a gives - for any other series. For example, mstrSeriL
                ' = WBL with AMMONIA gives -, while another series with R22 gives Y.
                If mstrSeriL = "K" Or mstrSeriL = "C" Or mstrSeriL = "L" Or mstrSeriL = "WBL" Then
                    strPartOut(intCount) = "-"
                ElseIf mstrRef = "R134a" Then 'Help007
                    strPartOut(intCount) = "-"
                Else
                    strPartOut(intCount) = "Y"
                End If
            Else
                ' A False slot becomes N whatever the series or refrigerant.
                strPartOut(intCount) = "N"
            End If

            ' ---エラー数がゼロでない場合
            If q = 0 Then
                ' Records that at least one result failed. The sCalcResutNull call that follows
                ' runs only while mnuProtect is unchecked; with it checked, a failed result
                ' changes only this flag and mstrLimitMsg.
                mflgTotalErr = 0
                ' -出力タイトル、データのセット
                If mnuProtect.Checked = False Then _
                frmResultFileOut_sCalcResutNull(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
            End If

            ' --- FATAL ERROR発生後の処理
            If gblnFlgFatalErr = True Then
                ' gblnFlgFatalErr is a single global value, so when it is True this branch runs
                ' for every result. It calls sCalcResutNull whatever the mnuProtect setting is,
                ' and it also sets mflgTotalErr to 0 even when q stayed -1.
                mflgTotalErr = 0
                frmResultFileOut_sCalcResutNull(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
            End If

        Next intCount     ' データ打ち出し ENDループ

        ' Everything from here runs once, after every result has been checked, so mstrLimitMsg,
        ' mflgTotalErr and strPartOut are final by the time the helpers receive them. The helpers
        ' get intCount as left by the loop, which is mintCalcCount + 1.
        frmResultFileOut_sStrTitl(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)


        '############ タイトル制御
        frmResultFileOut_sTile(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' The title and version calls come before the bare strCrLf append that follows, so that
        ' blank line separates them from sStrData and the sections after it.
        frmResultFileOut_sVersion(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ----データ文字列を作成する
        strWrite = strWrite & strCrLf

        ' Called once with all the result arrays; its place straight after the blank line fixes
        ' where its text falls in strWrite.
        frmResultFileOut_sStrData(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ---ファイルに書き込みデータを打ち出す  ######
        frmResultFileOut_sDate(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' --- 冷媒名称 （フルネーム）打ち出し
        frmResultFileOut_sRef(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ---モデル名//H/L 打ち出し
        frmResultFileOut_sHmodel(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' ---モデル名/L 打ち出し
        frmResultFileOut_Lmodel(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ---ブースター名称打ち出し
        frmResultFileOut_sBooster(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' Capacityの分類
        frmResultFileOut_sCapa(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 能力（トン） 打ち出し
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
            ' Mid(gstrEdition, 6, 4) takes characters 6 to 9. A shorter edition string gives a
            ' shorter or empty result, which fails the match and takes the Else branch. Wjpn
            ' editions get sCapTonJ straight after sCapTon; every other edition gets sCapTon
            ' alone.
            frmResultFileOut_sCapTon(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
            frmResultFileOut_sCapTonJ(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        Else
            ' Same sCapTon call as in the Wjpn branch, so the only difference between the branches
            ' is the extra sCapTonJ section.
            frmResultFileOut_sCapTon(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        End If

        ' The H power section is written before the L one. Swapping these calls would swap the
        ' order of those sections in the file.
        frmResultFileOut_sHpower(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sLpower(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Blank line between the capacity and power group and the rpm and unload group.
        strWrite = strWrite & strCrLf

        ' The rpm sections follow the same H-then-L order as the power sections above.
        frmResultFileOut_sHrpm(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sLrpm(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 圧力荷重の許容値 (kg) 打ち出し
        frmResultFileOut_sHunload(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' L unload section, kept straight after the H one.
        frmResultFileOut_sLunload(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 凝縮温度          打ち出し
        frmResultFileOut_sTc(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' Evaporating-side section, placed straight after the condensing one.
        frmResultFileOut_sTe(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- スーパヒート SH 打ち出し
        frmResultFileOut_sSh(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' The SH, ShM, ScM and Sc calls run as one block in a fixed order, so their sections
        ' appear together in that order.
        frmResultFileOut_sShM(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sScM(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sSc(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- シリンダー、熱源機行が 2 段の時（ L/ H ） 各々の log p - h 線図両軸対数値
        frmResultFileOut_sTsL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Written straight after sTsL, inside the two-stage block named in the comment above.
        frmResultFileOut_sPsL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 油レベルの打ち出し（パレットタイプ用）2008.08.20
        frmResultFileOut_sPdH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' --- 油レベルの打ち出し（ポンプタイプ用）2008.08.20
        frmResultFileOut_sDrPs(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' Last of the oil-level calls; the blank line after it closes this group.
        frmResultFileOut_sDrPd(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Blank line before the volume block.
        strWrite = strWrite & strCrLf

        '###################  体積   ##################################

        ' --- 理論吐出し量 Vth 打ち出し 単位:m3/100m3

        frmResultFileOut_sVthH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' L section written straight after the H one, as in the other paired calls.
        frmResultFileOut_sVthL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 吐出し量 VdH 打ち出し
        frmResultFileOut_sTm(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        '  --- 吐出し側の容積効率等
        frmResultFileOut_sTsH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' sTsH, sTdH and sTdL run in that order, straight after sTm.
        frmResultFileOut_sTdH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sTdL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' sPm closes the discharge-side group before the power calls.
        frmResultFileOut_sPm(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)


        ' --- 理論断熱圧縮動力 qsH 打ち出し 単位:kW
        frmResultFileOut_sQvd(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' Placed between sQvd and sQvs, so its section sits between theirs in the file.
        frmResultFileOut_sQvm(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' --- 理論断熱効率   qsS 打ち出し 単位:%
        frmResultFileOut_sQvs(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ####################  高 段 側 の 観 測 値  #######################

        ' --- 凝縮   温度 tcH 打ち出し 単位:℃

        frmResultFileOut_sGH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' ---１４１６ / Ｗ
        frmResultFileOut_sGM(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ---１０９３ / Ｗ
        frmResultFileOut_sGL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' 吐出温度
        ' --- 高 段 側 の 観 測 値   ﾎｯﾂﾊﾟｰｼｽﾃﾑ + 能力制御用ｽﾛｯﾄﾙ ( H/L )
        frmResultFileOut_sOHRH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' L counterpart of sOHRH, followed by the torque section.
        frmResultFileOut_sOHRL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' --- 相対トルク 打ち出し
        frmResultFileOut_sRTM(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' ###################  運転状態   ##################################

        Select Case mstrJHR
            ' With mstrJHR "on", only the refrigerants listed below get the two JHR sections; any
            ' other mstrRef writes neither.
            Case "on"
                Select Case mstrRef
                    ' Select Case stops at the first matching value, so the case list only decides
                    ' membership; the order of the names has no effect.
                    Case "AMMONIA", "R22", "R134a", "R404A", "R507A", "R11", "R12", "R13", "R13B1", "R12", "R14", "R113", "R114", "R142b", "R152a", "R23", "R502", "R503", "R410A"
                        ' sJHRH then sJHRL, the same pair and order used in the "off" branch.
                        frmResultFileOut_sJHRH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                        frmResultFileOut_sJHRL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                End Select
            ' With mstrJHR "off", only AMMONIA gets the JHR sections. Any mstrJHR value other than
            ' "on" or "off" matches no case and skips both.
            Case "off"
                ' --- 要素数、項目数ゼロは打ち出さない
                ' --- 項目名や要素数の変化
                If mstrRef = "AMMONIA" Then
                    frmResultFileOut_sJHRH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                    frmResultFileOut_sJHRL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                End If
        End Select

        ' Capacity Calculation

        Select Case Mid(gstrEdition, 21, 4) ' gstrEdition ここで、もう完成しています。
            ' Characters 21 to 24 of gstrEdition pick the edition. The Lfac case is empty, so it
            ' acts like any unmatched value and writes no oil-consumption sections; only Leur gets
            ' them. A gstrEdition shorter than 21 characters gives an empty Mid result and matches
            ' neither case.
            Case "Lfac"
            Case "Leur"
                ' Oil consumption 2013.2.15　追加
                frmResultFileOut_sOilconsumptionH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                ' L counterpart of sOilconsumptionH, written straight after it.
                frmResultFileOut_sOilconsumptionL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        End Select

        ' --- REMARKS for RECIP PROG

        frmResultFileOut_sStrRemark(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- FORM OUT

        frmResultFileOut_sCOP(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' sEv follows sCOP directly, with no blank line between them.
        frmResultFileOut_sEv(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' The blank line and the sHC section are both inside this If, so an unchecked mnuRTh
        ' leaves no empty line behind.
        If mnuRTh.Checked Then
            strWrite = strWrite & strCrLf
            frmResultFileOut_sHC(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        End If


        '##########################################

        ' 吸入侯配管

        strWrite = strWrite & strCrLf

        ' ---吸入冷媒状態
        frmResultFileOut_sShIn(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' --- 観測値 オイルセパレータとRCVは high / low cond
        strWrite = strWrite & strCrLf
        ' The H and L oil-separator sections share one block, with the blank line above opening
        ' it.
        frmResultFileOut_sOcH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sOcL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' Blank line between the oil-separator block and the intercooler and gas-cooler sections.
        strWrite = strWrite & strCrLf
        ' sIntCool and sGasCool are called whatever the mnuIntCooler state is; that menu item only
        ' gates the selection section further down.
        frmResultFileOut_sIntCool(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sGasCool(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)


        ' Select Case on a Boolean with only a Case True branch, so an unchecked mnuIntCooler
        ' skips it. The selection section also needs the Leur edition, so both conditions must
        ' hold.
        Select Case mnuIntCooler.Checked
            Case True

                'capablity calculation add 2003/10/06
                Select Case Mid(gstrEdition, 21, 4)
                    Case "Lfac"
                    Case "Leur"
                        ' Written only for a checked intercooler with the Leur edition, placed
                        ' straight after sGasCool's section.
                        frmResultFileOut_sICselect(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                End Select
        End Select
        ' Blank line before the side-load section, written for every edition.
        strWrite = strWrite & strCrLf
        frmResultFileOut_sSidLoad(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' osmosis oil
        Select Case Mid(gstrEdition, 21, 4)
            ' Same edition test as the oil-consumption sections above: Lfac and every unmatched
            ' edition write nothing here.
            Case "Lfac"
            Case "Leur"
                ' Unlike most blank lines in this sub, this one is inside the Leur branch, so
                ' other editions get no empty line where the osmosis block would be.
                strWrite = strWrite & strCrLf
                ' sOs, then the H and L after-separator sections, make up the Leur-only block.
                frmResultFileOut_sOs(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                frmResultFileOut_sOilaftersepaH(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
                frmResultFileOut_sOilaftersepaL(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        End Select

        ' Heat Type
        strWrite = strWrite & strCrLf
        ' The heat-type and pump sections share the blank line above.
        frmResultFileOut_sHtype(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        frmResultFileOut_sPump(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Belt Driv
        frmResultFileOut_sBBtyp(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' sBelt follows sBBtyp, and the 16W and 1.2K belt sections come after it in the same
        ' group.
        frmResultFileOut_sBelt(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' 16W Belt
        frmResultFileOut_s16WB(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)
        ' 1.2K Belt
        frmResultFileOut_s12K(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)


        ' The protect section comes after all the equipment sections and before the limit section.
        frmResultFileOut_sProtect(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Runs after the result loop has finished mstrLimitMsg and mflgTotalErr, so a helper that
        ' reads them gets the values for all results.
        frmResultFileOut_Limit(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)

        ' Blank line before the reference section, which is the last one added to strWrite.
        strWrite = strWrite & strCrLf
        ' Reference
        frmResultFileOut_Reference(intMsg, intCount, strInitFile, strCHR, strWrite, strTemp, strLine, strCrLf, strTab, strck, intProtect, m, n, k, i, p, j, r, q, sngDigits, strOutForm, sngPressFactor, intSatP, strSTR, strPartOut, cond_tcH, cond_tcL, evap_te, P61, P62, P63, Ts001, Ts002, sh001, slH, slL, hCH, hCL, hEH, hEL, hCM, hEM, hdi, hdiiH, hdiiL, hdoh, hdoL, dlH, dlL, P51, P52, P53, hload, vdH, vdL, Ts, tcH, tcL, vth, veH, veL, veM, hCH01, hCH02, hCL01, hCL02, hEH01, hEH02, hEL01, hEL02, P01, P02, P03, P71, indIn, outdIn, indusl, outdusl, outdust, P21, P22)


        ' データファイルを開き、オープンする

        intMsg = FreeFile()
        ' FreeFile supplies the next unused file number. OpenMode.Output creates datarres.tmp or
        ' empties an existing copy, and the bare file name resolves against the process's current
        ' directory. If FileOpen throws, the report text is not written.
        FileOpen(intMsg, "datarres.tmp", OpenMode.Output)
        ' PrintLine writes strWrite as one record and adds a line end after it. The strCrLf
        ' separators inside strWrite become the file's line breaks.
        PrintLine(intMsg, strWrite)
        ' Closes the file and releases the file number, so a later FreeFile call can hand it out
        ' again.
        FileClose(intMsg)

    End Sub

End Class
End Namespace
