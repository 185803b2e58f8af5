' Checks a set of computed compressor operating values against limits and builds a warning text,
' in three variants that differ in their inputs and in which checks they run. Each routine clears
' LimiMsg and then runs a fixed sequence of tests. Range tests pass one value to
' gobjRar2.RcCompLimitChk under a key string and read the shared local flgLimit right after the
' call; model and reference tests go through gobjRar4. A failed test appends a message from
' modWordReading(gstrMainWordFile, n) and clears one or more ByRef flags such as Spec or Belt, and
' when flgProtect is 0 it also marks the matching display string. The flags are only ever set to 0
' here, so the caller must set them beforehand, and any runtime error ends in a handler that sets
' the global gblnFlgFatalErr.
Option Strict Off
Option Explicit On

Imports CalroLio.Common.basGlobal

Namespace RecipW
Module basLimit

    ''' <summary>
    ''' Checks a single-stage case. RpmV, PsV, PdV, TdV and KwV are the values tested, and Rpm, PS,
    ''' Pd, Td, Kw and Opt are the display strings that receive markers. Besides the table checks,
    ''' it adds fixed notices by series and refrigerant, picks the Td message by edition, and runs
    ''' the reference-value and booster checks that modOutChkRecom does not have.
    ''' </summary>
    Sub modOutChkResin(ByRef flgProtect As Short, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short, ByRef RpmV As Single, ByRef PsV As Single, ByRef PdV As Single, ByRef TdV As Single, ByRef KwV As Single, ByRef Opt As String, ByRef Rpm As String, ByRef PS As String, ByRef Pd As String, ByRef Td As String, ByRef Kw As String, ByRef Spec As Short, ByRef Belt As Short, ByRef Pump As Short, ByRef H As Short, ByRef bb As Short, ByRef K12 As Short, ByRef HK As Short, ByRef LimiMsg As String, ByRef mflgDXOC As String, ByRef HS As Short)

        '*********************************************************************************
        'Module        : modOutChk
        'Module Content : Out Limit Check
        'Portability   : Windows 95/98/NT
        'Soft Name     : COMWIN
        'Release Date  : 2000.2.
        'Version       : ver 1.0
        'Explanation   : 가혹운전방지 제어기의 Set point값과 계산된 조건이 한계치를 벗어나면
        '                경고 및 기기보호 동작을 발생시킨다.
        '********************************************************************************

        Dim flgLimit As Short

        ' From here on, any runtime error skips the remaining checks and jumps to modOutChkError.
        ' This includes an exception thrown inside a gobjRar2, gobjRar4 or gobjRefrigerant call,
        ' or a failed cast. LimiMsg then keeps only the lines built before the error.
        On Error GoTo modOutChkError

        '///////////////////////////////////////////////////////////////////////////////////////////////
        'Procedure Name : Refrigerant Check (1999.12.1)
        'Procedure Kind : Sub
        'Return Variable: NONE
        '////////////////////////////////////////////////////////////////////////////////////////////////
        Dim s As String
        Dim KwCheck As Single
        Dim logTemp1 As Single

        ' Reset at entry so that a True left by an earlier call does not carry over. Only the
        ' error handler sets it again.
        gblnFlgFatalErr = False

        ' Every message is appended as s followed by the text. A non-empty LimiMsg therefore
        ' starts with a line break and holds one line per finding.
        s = vbCrLf

        ' LimiMsg is ByRef, so whatever the caller passed in is discarded. If no test fires, it
        ' comes back with nothing appended.
        LimiMsg = ""

        ' KwCheck is the one slot handed to every range check, whatever quantity that check is
        ' about. Each block loads it afresh just before its call.
        KwCheck = KwV
        ' For series M the KwBelt check runs here, with message 291. For every other series the
        ' same key runs later, with message 232, so each series runs it exactly once.
        If Seri = "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            ' For RcCompLimitChk a flgLimit of 0 means the value is outside its limit. flgLimit is
            ' shared by every check, so each test reads it right after its own call.
            If flgLimit = 0 Then
                Belt = 0
                ' Only the marker depends on flgProtect. Belt is cleared and the message is
                ' appended whether or not protection is on.
                If flgProtect = 0 Then Kw = Kw & "+"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 291)
            End If
        End If

        ' Series M always gets message 292, whatever the values.
        If Seri = "M" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 292)
        End If

        If Seri = "C" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 290)
        End If

        ' WA with exactly 2 cylinders gets the same notice, 290, as series C.
        If Seri = "WA" And Cyl = 2 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 290)
        End If

        ' Every HS model clears HS and gets notice 288 without any value being tested.
        If Seri = "HS" Then
            HS = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 288)
        End If

        If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
           Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 282)
        End If

        If Seri = "WA" Or Seri = "WB" Or Seri = "WBH" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 283)
            End If
        End If

        ' Trace: for Seri "WA", Cyl 2, Ref "R134a" and a true mflgDXOC, the notices so far are
        ' 290, 282, 283 and 284, in that order.
        If Seri = "WA" Or Seri = "WB" Or Seri = "WBH" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then
                ' mflgDXOC is a String used as a condition, so under Option Strict Off it is
                ' converted to Boolean. Text such as "True" or a number converts; other text
                ' raises a cast error, which modOutChkError catches.
                If mflgDXOC Then
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 284)
                End If
            End If
        End If

        If Ref = "AMMONIA" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 285)
        End If

        If Seri = "WA" Or Seri = "WB" Or Seri = "WBH" Then
            ' This direct threshold applies to WA, WB and WBH whatever the cylinder count, and it
            ' does not go through the limit table.
            If PdV > 21.019 Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 286)
            End If
        End If

        KwCheck = RpmV
        ' Only the Rpm check passes PsV as an extra trailing argument.
        gobjRar2.RcCompLimitChk("Rpm", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, PsV)
        If flgLimit = 0 Then
            ' Spec is shared by most failures: Rpm, Head, Ps, Pd, ratio, difference, Kw, Td, Tdmin
            ' and the model check. Any one of them leaves it 0.
            Spec = 0
            If flgProtect = 0 Then Rpm = Rpm & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 224)
        End If

        ' A 12-cylinder K model always clears K12 and adds notice 235.
        If Seri = "K" And Cyl = 12 Then
            K12 = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 235)
        End If

        If Seri = "HK" Then
            HK = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 238)
        End If

        KwCheck = RpmV
        ' Belt and Pump also test RpmV, each under its own key. A Belt failure marks Rpm with "+",
        ' not "*", so an Rpm of "1450" that fails both the Rpm and Belt checks ends as "1450*+".
        gobjRar2.RcCompLimitChk("Belt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Belt = 0
            If flgProtect = 0 Then Rpm = Rpm & "+"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 230)
        End If

        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Pump", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Pump = 0
            ' Opt is overwritten, not appended. If both Pump and BB fail, Opt ends as "B" because
            ' the BB check runs later.
            If flgProtect = 0 Then Opt = "o"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 231)
        End If

        KwCheck = PsV
        ' In the single-stage routines the Head check tests PsV. modOutChkRecom tests PmV under
        ' this key instead.
        gobjRar2.RcCompLimitChk("Head", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 229)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 223)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("BB", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            bb = 0
            If flgProtect = 0 Then Opt = "B"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 233) ' E10 '수정
        End If

        KwCheck = PdV
        gobjRar2.RcCompLimitChk("Pd", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Pd = Pd & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 222)
        End If

        If Seri = "WBH" Then
            If Cyl = 8 Then
                ' WBH with 8 cylinders gets notice 271 above this slightly higher threshold. A PdV
                ' above both thresholds has already added 286 and now adds 271 as well.
                If PdV > 21.0196377743674 Then
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 271)
                End If
            End If
        End If

        ' Example: PdV 15 and PsV 3 give a ratio of 5. If PsV is 0, Single division yields an
        ' infinity or NaN instead of raising, so the handler is not reached and that value goes to
        ' the check as it is.
        KwCheck = PdV / PsV
        gobjRar2.RcCompLimitChk("Pd/Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            ' In a single-line If, the colon keeps both appends under the condition, so PS and Pd
            ' are marked together or not at all.
            If flgProtect = 0 Then PS = PS & "/" : Pd = Pd & "/"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 227)
        End If

        ' With PdV 15 and PsV 3, the value checked here is 12.
        KwCheck = PdV - PsV
        gobjRar2.RcCompLimitChk("Pd-Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "-" : Pd = Pd & "-"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 228)
        End If

        KwCheck = KwV
        ' Non-M series run KwBelt here, with message 232. The M case already ran at the top.
        If Seri <> "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Belt = 0
                If flgProtect = 0 Then Kw = Kw & "+"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 232)
            End If
        End If

        KwCheck = KwV
        ' The Kw check reuses KwV. When both this and KwBelt fail, Kw ends with two "+" markers.
        gobjRar2.RcCompLimitChk("Kw", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Kw = Kw & "+"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 268)
        End If

        ' Compares characters 16 to 19 of gstrEdition; a shorter edition string does not match and
        ' takes the Else branch. Both branches run the same Td check and differ only in the global
        ' gflgEditionIndi (-1 or 0), which stays set for later code, and in the message (225 or
        ' 287).
        If Mid(gstrEdition, 16, 4) = "Umyk" Then
            gflgEditionIndi = -1
            KwCheck = TdV
            gobjRar2.RcCompLimitChk("Td", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Spec = 0
                If flgProtect = 0 Then Td = Td & "*"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 225)
            End If
        Else
            gflgEditionIndi = 0
            KwCheck = TdV
            gobjRar2.RcCompLimitChk("Td", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Spec = 0
                If flgProtect = 0 Then Td = Td & "*"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 287)
            End If
        End If

        KwCheck = TdV
        ' logTemp1 is computed from the refrigerant and PdV. It is handed to the Tdmin check as an
        ' extra argument, alongside TdV in KwCheck.
        logTemp1 = gobjRefrigerant.Ztemp(Ref, PdV)                   ' Tdmin 구함
        gobjRar2.RcCompLimitChk("Tdmin", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, logTemp1)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Td = Td & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 259) ' E4 '수정
        End If

        ' Series M, any cylinder count except 2, at RpmV of 870 or below gets one of two notices
        ' chosen by gstrUnitSystem. For example, 870 qualifies and 871 does not.
        If Seri = "M" Then
            If RpmV <= 870 Then
                If Cyl <> 2 Then
                    If gstrUnitSystem = "SI" Then
                        LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 277)
                    Else
                        LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 279)
                    End If
                End If
            End If
        End If

        ' The gobjRar4 calls receive Trim(Ref), while the string tests in this routine use Ref as
        ' given. A Ref with surrounding spaces is therefore matched by these calls but not by the
        ' literal comparisons.
        gobjRar4.RcRefModelChk(gintInitFile, Trim(Ref), Seri, Cyl, flgLimit)
        If flgLimit = 0 Then
            Spec = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 263)
        End If

        ' A failed reference check adds message 187 but clears no flag.
        gobjRar4.ReferenceRefChk(Trim(Ref), Seri, flgLimit)
        If flgLimit = 0 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 187) ' C2 '수정
        End If

        ' ReferenceValChk and BooostrValChk signal with flgLimit = -1, not 0 as the limit checks
        ' above do.
        gobjRar4.ReferenceValChk(Trim(Ref), Seri, PsV, PdV, RpmV, flgLimit)
        ' This check passes PsV, PdV and RpmV together, not just a single value.
        If flgLimit = -1 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 207) ' C22 '수정
        End If

        gobjRar4.BooostrValChk(Trim(Ref), PsV, PdV, flgLimit)
        ' Series K, C, L and WBL get 266. Any other series gets 266 for R134a and 264 for every
        ' other refrigerant; for example, Seri "WA" with Ref "R22" gets 264.
        If flgLimit = -1 Then
            If Seri = "K" Or Seri = "C" Or Seri = "L" Or Seri = "WBL" Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 266)
            ElseIf Ref = "R134a" Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 266)
            Else
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 264)
            End If
        End If

        ' When gobjRefrigerant.FlgRefprop is set, every series except HT gets notice 262.
        If gobjRefrigerant.FlgRefprop Then
            If Seri <> "HT" Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 262) ' C91
            End If
        End If

        If gobjRefrigerant.FlgRefprop Then
            ' The listed refrigerants add nothing. Any other refrigerant adds 273 unless the
            ' series is HT. This routine's list includes CO2, which the lists in the other two
            ' routines lack.
            Select Case Ref
                Case "AMMONIA", "R22", _
                     "R134a", "R404A", _
                     "R507A", _
                     "PROPANE", "PROPYLENE", _
                     "CO2"
                Case Else
                    If Seri <> "HT" Then
                        LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 273) ' 경고 메세지
                    End If
            End Select
        End If

        ' Because of the ElseIf, notice 274 is added at most once. That happens for a Ref ending
        ' in "MIX" or for R407C or R407F.
        If Right(Ref, 3) = "MIX" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        ElseIf Ref = "R407C" Or Ref = "R407F" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        Else
        End If
        ' Leaves before the label, so a normal run never appends 260 or sets the fatal flag.
        Exit Sub

modOutChkError:

        ' Appended after whatever lines were already built, so the caller sees the findings up to
        ' the failure followed by this notice.
        LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 260)
        gblnFlgFatalErr = True

    End Sub

    ''' <summary>
    ''' Runs the same sequence as modOutChkResin, plus a notice driven by SeriL. Notices 283 and 284
    ''' cover only WA and WB here, and there is no WBH 8-cylinder threshold or edition branch. The
    ''' Td check is limited to non-M series, with no Kw, M low-speed, reference-value or booster
    ''' check, and notice 273 also applies to HT.
    ''' </summary>
    Sub modOutChkReSepa(ByRef flgProtect As Short, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short, ByRef RpmV As Single, ByRef PsV As Single, ByRef PdV As Single, ByRef TdV As Single, ByRef KwV As Single, ByRef Opt As String, ByRef Rpm As String, ByRef PS As String, ByRef Pd As String, ByRef Td As String, ByRef Kw As String, ByRef Spec As Short, ByRef Belt As Short, ByRef Pump As Short, ByRef H As Short, ByRef bb As Short, ByRef K12 As Short, ByRef HK As Short, ByRef LimiMsg As String, ByRef mflgDXOC As String, ByRef Hs As Short, ByRef SeriL As String)

        '*********************************************************************************
        'Module        : modOutChk
        'Module Content : Out Limit Check
        'Portability   : Windows 95/98/NT
        'Soft Name     : COMWIN
        'Release Date  : 2000.2.
        'Version       : ver 1.0
        'Explanation   : 가혹운전방지 제어기의 Set point값과 계산된 조건이 한계치를 벗어나면
        '                경고 및 기기보호 동작을 발생시킨다.
        '********************************************************************************

        Dim flgLimit As Short

        On Error GoTo modOutChkError

        '///////////////////////////////////////////////////////////////////////////////////////////////
        'Procedure Name : Refrigerant Check (1999.12.1)
        'Procedure Kind : Sub
        'Return Variable: NONE
        '////////////////////////////////////////////////////////////////////////////////////////////////
        Dim s As String
        Dim KwCheck As Single
        Dim logTemp1 As Single

        gblnFlgFatalErr = False

        s = vbCrLf

        LimiMsg = ""

        KwCheck = KwV
        If Seri = "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Belt = 0
                If flgProtect = 0 Then Kw = Kw & "+"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 291)
            End If
        End If

        If Seri = "M" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 292)
        End If

        If Seri = "C" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 290)
        End If

        If Seri = "WA" And Cyl = 2 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 290)
        End If

        ' Notice 289 depends only on SeriL being HS or HK, independent of Seri.
        If SeriL = "HS" Or SeriL = "HK" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 289)
        End If

        If Seri = "HS" Then
            Hs = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 288)
        End If

        If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
           Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 282)
        End If

        ' WBH is left out of 283 and 284 here, yet it still reaches the 286 threshold below.
        If Seri = "WA" Or Seri = "WB" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 283)
            End If
        End If

        If Seri = "WA" Or Seri = "WB" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then
                If mflgDXOC Then
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 284)
                End If
            End If
        End If

        If Ref = "AMMONIA" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 285)
        End If

        If Seri = "WA" Or Seri = "WB" Or Seri = "WBH" Then
            If PdV > 21.019 Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 286)
            End If
        End If

        ' As in modOutChkResin, only the Rpm check gets PsV as an extra argument.
        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Rpm", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, PsV)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Rpm = Rpm & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 224)
        End If

        If Seri = "K" And Cyl = 12 Then
            K12 = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 235)
        End If

        If Seri = "HK" Then
            HK = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 238)
        End If

        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Belt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Belt = 0
            If flgProtect = 0 Then Rpm = Rpm & "+"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 230)
        End If

        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Pump", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Pump = 0
            If flgProtect = 0 Then Opt = "o"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 231)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("Head", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 229)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 223)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("BB", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            bb = 0
            If flgProtect = 0 Then Opt = "B"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 233) ' E10 '수정
        End If

        KwCheck = PdV
        gobjRar2.RcCompLimitChk("Pd", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Pd = Pd & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 222)
        End If

        ' Same ratio as in modOutChkResin; a zero PsV yields an infinity or NaN, not an error.
        KwCheck = PdV / PsV
        gobjRar2.RcCompLimitChk("Pd/Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "/" : Pd = Pd & "/"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 227)
        End If

        KwCheck = PdV - PsV
        gobjRar2.RcCompLimitChk("Pd-Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then PS = PS & "-" : Pd = Pd & "-"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 228)
        End If

        KwCheck = KwV
        ' Td is checked inside this non-M block. Series M therefore has no Td check in this
        ' routine, only the Tdmin check below.
        If Seri <> "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Belt = 0
                If flgProtect = 0 Then Kw = Kw & "+"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 232)
            End If

            KwCheck = TdV
            gobjRar2.RcCompLimitChk("Td", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Spec = 0
                If flgProtect = 0 Then Td = Td & "*"
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 225)
            End If

        End If

        KwCheck = TdV
        ' The Tdmin reference comes from PdV, as in the single-stage routine.
        logTemp1 = gobjRefrigerant.Ztemp(Ref, PdV)                   ' Tdmin 구함
        gobjRar2.RcCompLimitChk("Tdmin", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, logTemp1)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then Td = Td & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 259) ' E4 '수정
        End If

        gobjRar4.RcRefModelChk(gintInitFile, Trim(Ref), Seri, Cyl, flgLimit)
        If flgLimit = 0 Then
            Spec = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 263)
        End If

        gobjRar4.ReferenceRefChk(Trim(Ref), Seri, flgLimit)
        If flgLimit = 0 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 187) ' C2 '수정
        End If

        If gobjRefrigerant.FlgRefprop Then
            If Seri <> "HT" Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 262) ' C91
            End If
        End If

        If gobjRefrigerant.FlgRefprop Then
            ' Here, unlike modOutChkResin, unlisted refrigerants get 273 even for HT. CO2 is not
            ' listed, so it gets 273 whenever FlgRefprop is set.
            Select Case Ref
                Case "AMMONIA", "R22", _
                     "R134a", "R404A", _
                     "R507A", _
                     "PROPANE", "PROPYLENE"
                Case Else
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 273) ' 경고 메세지
            End Select
        End If

        ' At most one 274 notice, as in modOutChkResin.
        If Right(Ref, 3) = "MIX" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        ElseIf Ref = "R407C" Or Ref = "R407F" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        Else
        End If
        Exit Sub

modOutChkError:

        ' Same handling as modOutChkResin: the findings so far are kept and notice 260 is
        ' appended.
        LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 260)
        gblnFlgFatalErr = True

    End Sub

    ''' <summary>
    ''' Checks a case with an intermediate pressure PmV and two discharge temperatures, TdHV and
    ''' TdLV, with display strings Pm, TdH and TdL. Pressure ratios are checked in two steps, PsV to
    ''' PmV and PmV to PdV. It adds an SF/R22 evaporating-temperature rule and a TeSFW check on Te,
    ''' but has no reference-value or booster check.
    ''' </summary>
    Sub modOutChkRecom(ByRef flgProtect As Short, ByRef Ref As String, ByRef Seri As String, ByRef Cyl As Short, ByRef Cor2 As Short, ByRef Te As Single, ByRef RpmV As Single, ByRef PsV As Single, ByRef PmV As Single, ByRef PdV As Single, ByRef TdHV As Single, ByRef TdLV As Single, ByRef KwV As Single, ByRef Opt As String, ByRef Rpm As String, ByRef PS As String, ByRef Pm As String, ByRef Pd As String, ByRef TdH As String, ByRef TdL As String, ByRef Kw As String, ByRef Spec As Short, ByRef Belt As Short, ByRef Pump As Short, ByRef Htyp As Short, ByRef LimiMsg As String, ByRef mflgDXOC As String)

        '*********************************************************************************
        'Module        : modOutChk
        'Module Content : Out Limit Check
        'Portability   : Windows 95/98/NT
        'Soft Name     : COMWIN
        'Release Date  : 2000.2.
        'Version       : ver 1.0
        'Explanation   : 가혹운전방지 제어기의 Set point값과 계산된 조건이 한계치를 벗어나면
        '                경고 및 기기보호 동작을 발생시킨다.
        '********************************************************************************

        Dim flgLimit As Short

        On Error GoTo modOutChkError

        ' Reset after the handler is installed; the handler at the end is the only place that sets
        ' it back to True.
        gblnFlgFatalErr = False

        '///////////////////////////////////////////////////////////////////////////////////////////////
        'Procedure Name : Refrigerant Check (1999.12.1)
        'Procedure Kind : Sub
        'Return Variable: NONE
        '////////////////////////////////////////////////////////////////////////////////////////////////
        Dim s As String
        Dim KwCheck As Single
        Dim logTemp1 As Single

        s = vbCrLf

        LimiMsg = ""

        KwCheck = KwV
        If Seri = "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Belt = 0
                If flgProtect = 0 Then
                    Kw = Kw & "+"
                End If
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 291)
            End If
        End If

        If Seri = "M" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 292)
        End If

        If Seri = "C" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 290)
        End If

        If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
           Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 282)
        End If

        If Seri = "WA" Or Seri = "WB" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 283)
            End If
        End If

        If Seri = "WA" Or Seri = "WB" Then
            If Ref = "R134a" Or Ref = "R404A" Or Ref = "R507A" _
               Or Ref = "R410A" Or Ref = "R23" Or Ref = "R407C" Then

                If mflgDXOC Then
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 284)
                End If
            End If
        End If

        If Ref = "AMMONIA" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 285)
        End If

        If Seri = "WA" Or Seri = "WB" Or Seri = "WBH" Then
            If PdV > 21.019 Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 286)
            End If
        End If

        KwCheck = RpmV
        ' Unlike the single-stage routines, PsV is not passed as an extra argument here.
        gobjRar2.RcCompLimitChk("Rpm", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                Rpm = Rpm & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 224)
        End If

        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Belt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Belt = 0
            If flgProtect = 0 Then
                Rpm = Rpm & "+"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 230)
        End If

        KwCheck = RpmV
        gobjRar2.RcCompLimitChk("Pump", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Pump = 0
            If flgProtect = 0 Then
                ' This routine writes an uppercase "O", whereas the others write a lowercase "o".
                Opt = "O"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 231)
        End If

        ' Head is tested on PmV here, and a failure marks Pm, not PS.
        KwCheck = PmV
        gobjRar2.RcCompLimitChk("Head", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                Pm = Pm & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 229)
        End If

        KwCheck = PsV
        gobjRar2.RcCompLimitChk("Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                PS = PS & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 223)
        End If

        KwCheck = PdV
        gobjRar2.RcCompLimitChk("Pd", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                Pd = Pd & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 222)
        End If

        ' Both stage ratios use the key "Pd/Ps" and message 227. For example, PsV 2, PmV 6 and PdV
        ' 18 give 3 for each stage; if both fail, 227 appears twice and Pm gets "//". A zero PmV
        ' or PsV yields an infinity or NaN, not an error.
        KwCheck = PdV / PmV
        gobjRar2.RcCompLimitChk("Pd/Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                Pm = Pm & "/" : Pd = Pd & "/"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 227)
        End If

        KwCheck = PmV / PsV
        gobjRar2.RcCompLimitChk("Pd/Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                PS = PS & "/" : Pm = Pm & "/"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 227)
        End If

        ' The difference is taken over the whole span, PdV minus PsV, not per stage.
        KwCheck = PdV - PsV
        gobjRar2.RcCompLimitChk("Pd-Ps", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                PS = PS & "-" : Pd = Pd & "-"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 228)
        End If

        KwCheck = KwV
        If Seri <> "M" Then
            gobjRar2.RcCompLimitChk("KwBelt", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
            If flgLimit = 0 Then
                Belt = 0
                If flgProtect = 0 Then
                    Kw = Kw & "+"
                End If
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 232)
            End If
        End If

        ' Both discharge temperatures use the key "Td" and message 225, so two failures add the
        ' message twice. Only the string matching the failing value gets its marker.
        KwCheck = TdHV
        gobjRar2.RcCompLimitChk("Td", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                TdH = TdH & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 225)
        End If

        KwCheck = TdLV
        gobjRar2.RcCompLimitChk("Td", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                TdL = TdL & "*"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 225)
        End If

        KwCheck = TdHV
        ' The high-side Tdmin reference comes from PdV.
        logTemp1 = gobjRefrigerant.Ztemp(Ref, PdV)                   ' Tdmin 구함
        gobjRar2.RcCompLimitChk("Tdmin", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, logTemp1)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then TdH = TdH & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 259)
        End If

        KwCheck = TdLV
        ' The low-side Tdmin reference comes from PmV.
        logTemp1 = gobjRefrigerant.Ztemp(Ref, PmV)               ' Tdmin 구함
        gobjRar2.RcCompLimitChk("Tdmin", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2, logTemp1)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then TdL = TdL & "*"
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 259) ' E4
        End If

        ' For SF with R22 and Te above -40 (for example -35, but not -40), Htyp is cleared and Opt
        ' becomes "H". This overwrites any "O" set by the Pump check.
        Select Case Seri
            Case "SF"
                If Te > -40 And Ref = "R22" Then
                    Htyp = 0
                    If flgProtect = 0 Then Opt = "H"
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 234)
                End If

        End Select

        ' The TeSFW check runs for every series, not only SF. It clears Spec but adds no display
        ' marker.
        KwCheck = Te
        gobjRar2.RcCompLimitChk("TeSFW", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 267)
        End If

        KwCheck = KwV
        gobjRar2.RcCompLimitChk("Kw", flgLimit, KwCheck, Ref, Seri, Cyl, Cor2)
        If flgLimit = 0 Then
            Spec = 0
            If flgProtect = 0 Then
                Kw = Kw & "+"
            End If
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 268)
        End If
        ' Here the reference check runs before the model check, and no reference-value or booster
        ' check follows.
        gobjRar4.ReferenceRefChk(Trim(Ref), Seri, flgLimit)
        If flgLimit = 0 Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 187) ' C2
        End If

        gobjRar4.RcRefModelChk(gintInitFile, Trim(Ref), Seri, Cyl, flgLimit)
        If flgLimit = 0 Then
            Spec = 0
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 263) ' C7
        End If

        If gobjRefrigerant.FlgRefprop Then
            If Seri <> "HT" Then
                LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 262) ' C91
            End If
        End If

        ' Same list as modOutChkReSepa, without CO2, and HT is not excluded from 273.
        If gobjRefrigerant.FlgRefprop Then
            Select Case Ref
                Case "AMMONIA", "R22", _
                     "R134a", "R404A", _
                     "R507A", _
                     "PROPANE", "PROPYLENE"
                Case Else
                    LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 273) ' 경고 메세지
            End Select
        End If

        If Right(Ref, 3) = "MIX" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        ElseIf Ref = "R407C" Or Ref = "R407F" Then
            LimiMsg = LimiMsg & s & modWordReading(gstrMainWordFile, 274) ' 경고 메세지
        Else
        End If
        Exit Sub

modOutChkError:
        ' This handler only sets the flag; it adds no message, so LimiMsg keeps just the lines
        ' built before the error.
        gblnFlgFatalErr = True

    End Sub

End Module
End Namespace
