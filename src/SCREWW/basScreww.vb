' Holds the screw-compressor calculation state in module-level globals and moves it between three
' flat layouts. The first is the Object array exchanged with the performance routines:
' ReplaceArray seeds it, RefAirconScrew runs a routine on it, and ReplaceValue reads it back. The
' second is the String array of a project record, written by ScrewwToProject and read by
' ProjectToScreww; the third is the name=value text log from WriteLog. InitializePublicValue sets
' the defaults in a fixed order because later steps read globals that earlier steps set, while
' CalcTcTe turns entered pressures into saturation temperatures with range warnings. Each layout
' ties a value to an index, so moving a slot in one writer means moving it in the matching reader
' too.
Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace SCREWW

    ''' <summary>
    ''' Calculation values pass between these routines through globals declared outside this module
    ''' rather than through parameters, apart from the arrays handled by the Replace and project
    ''' routines, so the order in which the routines are called decides what each one sees.
    ''' </summary>
    Module basScreww

        ''' <summary>
        ''' Copies results from the exchange array back into the globals slot by slot, using the
        ''' same index map that ReplaceArray writes; slot 0 is never read. Numeric slots go through
        ''' CDbl and flag slots through CBool, so a slot holding a value those conversions reject
        ''' throws at that point, leaving the earlier globals updated and the later ones unchanged.
        ''' </summary>
        Public Sub ReplaceValue(ByRef varValues() As Object)
            ' i is used only as the counter of the debug dump at the end of the routine.
            Dim i As Short

            'varValues(0)
            gdblTc = CDbl(varValues(1))
            ' Slot k here is the same slot k that ReplaceArray fills, so a value written to slot 1
            ' before the calculation comes back from slot 1 afterwards.
            gdblTm = CDbl(varValues(2))
            gdblTe = CDbl(varValues(3))
            gdblSh = CDbl(varValues(4))
            gdblSc = CDbl(varValues(5))
            gdblShh = CDbl(varValues(6))
            gdblShm = CDbl(varValues(7))
            gdblScm = CDbl(varValues(8))
            gdblShIn = CDbl(varValues(9))
            gdblTs = CDbl(varValues(10))
            gdblTsL = CDbl(varValues(11))
            gdblTsH = CDbl(varValues(12))
            gdblTd = CDbl(varValues(13))
            gdblTdL = CDbl(varValues(14))
            gdblTdH = CDbl(varValues(15))
            gdblToil = CDbl(varValues(16))
            gdbldPoil = CDbl(varValues(17))
            gdblPd = CDbl(varValues(18))
            gdblPm = CDbl(varValues(19))
            gdblPs = CDbl(varValues(20))
            gdblPe = CDbl(varValues(21))
            gdblPc = CDbl(varValues(22))
            gdblDrPs = CDbl(varValues(23))
            gdblDrPd = CDbl(varValues(24))
            gdblPoil = CDbl(varValues(25))
            gdblKtrqPs = CDbl(varValues(26))
            gdblKtrqPd = CDbl(varValues(27))
            gdblKtrqPm = CDbl(varValues(28))
            gdblLoIp = CDbl(varValues(29))
            gdblLoIpH = CDbl(varValues(30))
            ' Slots 31 to 34 are flags converted with CBool, which accepts Boolean values, numbers
            ' (non-zero gives True) and the texts "True" and "False".
            gblnFlgPress = CBool(varValues(31))
            gblnFlgOptPort = CBool(varValues(32))
            gblnFlgOldR134a = CBool(varValues(33))
            gblnFlgOldR404AR507A = CBool(varValues(34))
            ' Slots 35 and 36 are read back here but ReplaceArray does not seed them, so after
            ' RefAirconScrew gdblRpm and gdblRpmL take whatever the performance routine leaves in
            ' those slots.
            gdblRpm = CDbl(varValues(35))
            gdblRpmL = CDbl(varValues(36))
            gdblRpmInputH = CDbl(varValues(37))
            gdblRpmInputL = CDbl(varValues(38))
            ' The speed-regulation strings in 39 and 40 are likewise read without being seeded by
            ' ReplaceArray; slots 41 and 42 are skipped altogether.
            gstrSpeedRegH = CStr(varValues(39))
            gstrSpeedRegL = CStr(varValues(40))
            '41-42 dummy
            gdblEv = CDbl(varValues(43))
            gdblEVPH = CDbl(varValues(44))
            gdblEVPL = CDbl(varValues(45))
            gdblEv100 = CDbl(varValues(46))
            gdblEv100L = CDbl(varValues(47))
            gdblKw = CDbl(varValues(48))
            gdblKwPH = CDbl(varValues(49))
            gdblKwPL = CDbl(varValues(50))
            gdblKw134c = CDbl(varValues(51))
            gdblRt = CDbl(varValues(52))
            gdblRt134c = CDbl(varValues(53))
            gdblOhr = CDbl(varValues(54))
            gdblOhrH = CDbl(varValues(55))
            gdblOhrL = CDbl(varValues(56))
            gdblEhr = CDbl(varValues(57))
            gdblLad = CDbl(varValues(58))
            gdblLis = CDbl(varValues(59))
            gdblLadH = CDbl(varValues(60))
            gdblLisH = CDbl(varValues(61))
            gdblLadL = CDbl(varValues(62))
            gdblLisL = CDbl(varValues(63))
            gdblSL = CDbl(varValues(64))
            gdblJhr = CDbl(varValues(65))
            gdblEad = CDbl(varValues(66))
            gdblEis = CDbl(varValues(67))
            gdblEadH = CDbl(varValues(68))
            gdblEisH = CDbl(varValues(69))
            gdblEadL = CDbl(varValues(70))
            gdblEisL = CDbl(varValues(71))
            gdblQvs = CDbl(varValues(72))
            gdblQvd = CDbl(varValues(73))
            gdblQvm = CDbl(varValues(74))
            gdblQvmLsc = CDbl(varValues(75))
            gdblQvmOcd = CDbl(varValues(76))
            gdblQvmSl = CDbl(varValues(77))
            gdblQvmJctd = CDbl(varValues(78))
            gdblVth = CDbl(varValues(79))
            gdblVthH = CDbl(varValues(80))
            gdblVthL = CDbl(varValues(81))
            gdblQla = CDbl(varValues(82))
            gdblGh = CDbl(varValues(83))
            gdblGl = CDbl(varValues(84))
            gdblGm = CDbl(varValues(85))
            gdblGmLsc = CDbl(varValues(86))
            gdblGmOcd = CDbl(varValues(87))
            gdblGmSl = CDbl(varValues(88))
            gdblGmJctd = CDbl(varValues(89))
            gdblGa = CDbl(varValues(90))
            gdblGmFlash = CDbl(varValues(91))
            gdblViNomi = CDbl(varValues(92))
            gdblViNomiL = CDbl(varValues(93))
            gdblQoilI = CDbl(varValues(94))
            gdblQoilJ = CDbl(varValues(95))
            gdblQoilF = CDbl(varValues(96))
            gdblQoilT = CDbl(varValues(97))
            gdblQoilTptb = CDbl(varValues(98))
            gdblQoilMain = CDbl(varValues(99))
            gdblQoilSide = CDbl(varValues(100))
            gdblQoilIL = CDbl(varValues(101))
            gdblQoilJL = CDbl(varValues(102))
            gdblQoilFL = CDbl(varValues(103))
            gdblQoilTL = CDbl(varValues(104))
            gdblQoilTptbL = CDbl(varValues(105))
            gdblQoilMainL = CDbl(varValues(106))
            gdblQoilSideL = CDbl(varValues(107))
            gdblSHoil = CDbl(varValues(108))
            gdblDoil = CDbl(varValues(109))
            gdblM_Flash = CDbl(varValues(110))
            gdblM_FlashL = CDbl(varValues(111))
            gdblQoilMSH = CDbl(varValues(112))
            gdblQoilMSL = CDbl(varValues(113))
            ' From slot 114 the slots hold refrigerant, cycle and series identifiers; gintCycle
            ' passes through CShort, so the stored value must fit a 16-bit integer (-32768 to
            ' 32767).
            gstrRef = CStr(varValues(114))
            gintCycle = CShort(varValues(115))
            gstrOptPort = CStr(varValues(116))
            gstrOptPortL = CStr(varValues(117))
            gstrSeri = CStr(varValues(118))
            gstrSeriL = CStr(varValues(119))
            gdblOptVi_con = CDbl(varValues(120))
            gdblOptVi_conL = CDbl(varValues(121))
            gblnOptBooster = CBool(varValues(122))
            gblnOptBoosterL = CBool(varValues(123))
            'varValues(124) dummy
            gstrModel_name = varValues(125)
            gstrModelL_name = varValues(126)
            'varValues(127) dummy
            'varValues(128) dummy
            gstrFlgOldUDG = varValues(129)
            gstrFlgOldUDGL = varValues(130)
            ' gintFlgErrNum taken from slot 131 is the value RefAirconScrew tests right after this
            ' copy to decide whether to raise an error.
            gintFlgErrNum = varValues(131)
            gblnFlgErrGBL = varValues(132)
            'varValues(133) dummy
            'varValues(134) dummy
            gblnFlgInjStop = varValues(136)
            ' Slots 133 to 135 are not read, so the fixed text that ReplaceArray puts in 134 and
            ' 135 never reaches a global; reading resumes at 136 with the injection-stop flags.
            gblnFlgInjStopL = varValues(137)
            gblnFlgRefRef = varValues(138)
            gblnFlgFsp = varValues(139)
            gstrFlgAnyVi = varValues(140)
            gstrFlgOil = varValues(141)
            gintFlgPN46 = varValues(142)
            gstrFlgOCW = varValues(143)
            gstrFlgOCD = varValues(144)
            gstrFlgOCT = varValues(145)
            gstrFlgOCA = varValues(146)
            gstrFlgLgc = varValues(147)
            gstrFlgLsc = varValues(148)
            gstrFlgType = varValues(149)
            gstrFlgMotor = varValues(150)
            gstrFlgJacket = varValues(151)
            gstrFlgFreq = varValues(152)
            gstrFlgVol = varValues(153)
            gstrFlgCutRatioH = varValues(154)
            gdblEvFH = varValues(155)
            gdblEvFL = varValues(156)
            gdblBkwFH = varValues(157)
            gdblBkwFL = varValues(158)
            gdblInjFH = varValues(159)
            gdblInjFL = varValues(160)
            gdblJorFH = varValues(161)
            gdblJorFL = varValues(162)
            gintNumberH = varValues(163)
            gintNumberL = varValues(164)
            ' Edition and the mycomwv string live in the imported Common namespace, so this write
            ' changes state that code outside the screw module also reads.
            Common.gstrEdition = varValues(165)
            Common.gstrMycomwv = varValues(166)
            gstrUnitSystem = varValues(167)
            gstrErrString = CStr(varValues(168))
            ' Slot 175 is converted to text before CBool, so a stored Boolean makes the round trip
            ' as "True" or "False" and a text value of that form is accepted too; slots 169 to 174
            ' are skipped.
            gblnFlgAquaWithWater = CBool(CStr(varValues(175)))
            gstrFlgCutRatioL = varValues(176)

            ' In builds where Debug calls are compiled in, this dumps slots 1 through 200, so the
            ' array passed in needs an upper bound of at least 200; RefAirconScrew's array,
            ' declared 0 to 200, meets that.
            For i = 1 To 200
                System.Diagnostics.Debug.Print("varValues(" & i & ") = " & varValues(i))
            Next

        End Sub

        ''' <summary>
        ''' Seeds the exchange array from the globals before a performance routine runs. Only some
        ''' slots are written: 35, 36, 39 to 42, 116, 117, 120 to 124, 127, 128, 133 and 169 to 174
        ''' keep what the array already held, which is Nothing in a freshly declared array. The
        ''' project record uses different indices for the same values, for example gdblTc is slot 1
        ''' here but 0 there, and gdblEv is 43 here but 40 there.
        ''' </summary>
        Public Sub ReplaceArray(ByRef varArrays() As Object)

            'varArrays(0)
            varArrays(1) = gdblTc
            varArrays(2) = gdblTm
            varArrays(3) = gdblTe
            varArrays(4) = gdblSh
            varArrays(5) = gdblSc
            varArrays(6) = gdblShh
            varArrays(7) = gdblShm
            varArrays(8) = gdblScm
            varArrays(9) = gdblShIn
            varArrays(10) = gdblTs
            varArrays(11) = gdblTsL
            varArrays(12) = gdblTsH
            varArrays(13) = gdblTd
            varArrays(14) = gdblTdL
            varArrays(15) = gdblTdH
            varArrays(16) = gdblToil
            varArrays(17) = gdbldPoil
            varArrays(18) = gdblPd
            varArrays(19) = gdblPm
            varArrays(20) = gdblPs
            varArrays(21) = gdblPe
            varArrays(22) = gdblPc
            varArrays(23) = gdblDrPs
            varArrays(24) = gdblDrPd
            varArrays(25) = gdblPoil
            varArrays(26) = gdblKtrqPs
            varArrays(27) = gdblKtrqPd
            varArrays(28) = gdblKtrqPm
            varArrays(29) = gdblLoIp
            varArrays(30) = gdblLoIpH
            varArrays(31) = gblnFlgPress
            varArrays(32) = gblnFlgOptPort
            varArrays(33) = gblnFlgOldR134a
            varArrays(34) = gblnFlgOldR404AR507A
            ' Only the entered speeds in 37 and 38 are seeded; the derived speeds that
            ' ReplaceValue reads from 35 and 36 are not.
            varArrays(37) = gdblRpmInputH
            varArrays(38) = gdblRpmInputL
            varArrays(43) = gdblEv
            varArrays(44) = gdblEVPH
            varArrays(45) = gdblEVPL
            varArrays(46) = gdblEv100
            varArrays(47) = gdblEv100L
            varArrays(48) = gdblKw
            varArrays(49) = gdblKwPH
            varArrays(50) = gdblKwPL
            varArrays(51) = gdblKw134c
            varArrays(52) = gdblRt
            varArrays(53) = gdblRt134c
            varArrays(54) = gdblOhr
            varArrays(55) = gdblOhrH
            varArrays(56) = gdblOhrL
            varArrays(57) = gdblEhr
            varArrays(58) = gdblLad
            varArrays(59) = gdblLis
            varArrays(60) = gdblLadH
            varArrays(61) = gdblLisH
            varArrays(62) = gdblLadL
            varArrays(63) = gdblLisL
            varArrays(64) = gdblSL
            varArrays(65) = gdblJhr
            varArrays(66) = gdblEad
            varArrays(67) = gdblEis
            varArrays(68) = gdblEadH
            varArrays(69) = gdblEisH
            varArrays(70) = gdblEadL
            varArrays(71) = gdblEisL
            varArrays(72) = gdblQvs
            varArrays(73) = gdblQvd
            varArrays(74) = gdblQvm
            varArrays(75) = gdblQvmLsc
            varArrays(76) = gdblQvmOcd
            varArrays(77) = gdblQvmSl
            varArrays(78) = gdblQvmJctd
            varArrays(79) = gdblVth
            varArrays(80) = gdblVthH
            varArrays(81) = gdblVthL
            varArrays(82) = gdblQla
            varArrays(83) = gdblGh
            varArrays(84) = gdblGl
            varArrays(85) = gdblGm
            varArrays(86) = gdblGmLsc
            varArrays(87) = gdblGmOcd
            varArrays(88) = gdblGmSl
            varArrays(89) = gdblGmJctd
            varArrays(90) = gdblGa
            varArrays(91) = gdblGmFlash
            varArrays(92) = gdblViNomi
            varArrays(93) = gdblViNomiL
            varArrays(94) = gdblQoilI
            varArrays(95) = gdblQoilJ
            varArrays(96) = gdblQoilF
            varArrays(97) = gdblQoilT
            varArrays(98) = gdblQoilTptb
            varArrays(99) = gdblQoilMain
            varArrays(100) = gdblQoilSide
            varArrays(101) = gdblQoilIL
            varArrays(102) = gdblQoilJL
            varArrays(103) = gdblQoilFL
            varArrays(104) = gdblQoilTL
            varArrays(105) = gdblQoilTptbL
            varArrays(106) = gdblQoilMainL
            varArrays(107) = gdblQoilSideL
            varArrays(108) = gdblSHoil
            varArrays(109) = gdblDoil
            varArrays(110) = gdblM_Flash
            varArrays(111) = gdblM_FlashL
            varArrays(112) = gdblQoilMSH
            varArrays(113) = gdblQoilMSL
            varArrays(114) = gstrRef
            varArrays(115) = gintCycle
            varArrays(118) = gstrSeri
            varArrays(119) = gstrSeriL
            varArrays(125) = gstrModel_name
            varArrays(126) = gstrModelL_name
            varArrays(129) = gstrFlgOldUDG
            varArrays(130) = gstrFlgOldUDGL
            varArrays(131) = gintFlgErrNum
            varArrays(132) = gblnFlgErrGBL
            ' Slots 134 and 135 get a fixed text instead of a global, and ReplaceValue does not
            ' read them back.
            varArrays(134) = "userx"
            varArrays(135) = "userx"
            varArrays(136) = gblnFlgInjStop
            varArrays(137) = gblnFlgInjStopL
            varArrays(138) = gblnFlgRefRef
            varArrays(139) = gblnFlgFsp
            varArrays(140) = gstrFlgAnyVi
            varArrays(141) = gstrFlgOil
            varArrays(142) = gintFlgPN46
            varArrays(143) = gstrFlgOCW
            varArrays(144) = gstrFlgOCD
            varArrays(145) = gstrFlgOCT
            varArrays(146) = gstrFlgOCA
            varArrays(147) = gstrFlgLgc
            varArrays(148) = gstrFlgLsc
            varArrays(149) = gstrFlgType
            varArrays(150) = gstrFlgMotor
            varArrays(151) = gstrFlgJacket
            varArrays(152) = gstrFlgFreq
            varArrays(153) = gstrFlgVol
            varArrays(154) = gstrFlgCutRatioH
            varArrays(155) = gdblEvFH
            varArrays(156) = gdblEvFL
            varArrays(157) = gdblBkwFH
            varArrays(158) = gdblBkwFL
            varArrays(159) = gdblInjFH
            varArrays(160) = gdblInjFL
            varArrays(161) = gdblJorFH
            varArrays(162) = gdblJorFL
            varArrays(163) = gintNumberH
            varArrays(164) = gintNumberL
            ' Edition and mycomwv are taken from the Common namespace, the same place ReplaceValue
            ' writes them back to.
            varArrays(165) = Common.gstrEdition
            varArrays(166) = Common.gstrMycomwv
            varArrays(167) = gstrUnitSystem
            varArrays(168) = gstrErrString
            ' Slot 175 receives the Boolean itself; ReplaceValue converts it through text on the
            ' way back.
            varArrays(175) = gblnFlgAquaWithWater
            varArrays(176) = gstrFlgCutRatioL

        End Sub

        ''' <summary>
        ''' Derives condensing and evaporating temperatures from the entered pressures. For each
        ''' side the application-limit object checks the pressure first; the routine then shows a
        ''' numbered warning for "Y" or paints the pressure and temperature boxes red for "RCharc",
        ''' converts the pressure corrected by its drop to a saturation temperature with Ztemp, and
        ''' rounds the result when the flag is "Y" or "S".
        ''' </summary>
        Public Sub CalcTcTe()
            Dim strFlgError As String
            Dim i As Short
            Dim strFlgRangeAddNoPD As String
            Dim strFlgRangeAddNoPS As String

            strFlgError = "N"
            ' Only R134a gets the extra discharge-pressure protection; when ProtectPdR134a reports
            ' "Y" a warning is shown and the range check below still runs.
            If gstrRef = "R134a" Then
                '冷却水温度R134Aの飽和圧力を求める
                Call ProtectPdR134a(strFlgError, gdblPd)
                If strFlgError = "Y" Then
                    ' i carries the warning number to MsgWarning: 37 for the R134a protection, 20
                    ' for the discharge range check and 21 for the suction range check.
                    i = 37
                    Call MsgWarning(i)
                End If
            End If
            ' Reset before the range check so an R134a "Y" is not mistaken for an out-of-range
            ' result from A_T_KK.
            strFlgError = "N"
            'Pdから求めるTcの答えが圧力性能範囲を超える場合に警告する
            Call gobjAppLimit.A_T_KK(gblnFlgProtIn, gstrSeri, gstrDiam, gstrRef, gstrLeng, strFlgError, gdblPd)
            If strFlgError = "Y" Then
                '圧力性能範囲を超える時
                i = 20
                Call MsgWarning(i)
            ElseIf strFlgError = "RCharc" Then
                '参考性能範囲を超える時
                Select Case gintCycle
                    ' The form to mark depends on the cycle: compound cycles use frmComp_1, single
                    ' stage uses frmSing_1, and any other cycle value marks nothing.
                    Case cCND, cCNH
                        frmComp_1.txtPd.ForeColor = System.Drawing.Color.Red
                        frmComp_1.txtTc.ForeColor = System.Drawing.Color.Red
                    Case [cSNG]
                        frmSing_1.txtPd.ForeColor = System.Drawing.Color.Red
                        frmSing_1.txtTc.ForeColor = System.Drawing.Color.Red
                End Select
            End If
            ' Tc is the saturation temperature at the discharge pressure minus the discharge drop;
            ' with Pd 1.50 and DrPd 0.02, Ztemp is evaluated at 1.48. This runs for every flag
            ' result, so an out-of-range pressure still produces a temperature.
            gdblTc = gobjRefrigerant.Ztemp(gstrRef, gdblPd - gdblDrPd)
            ' For "Y" or "S" the temperature goes through RoundRadixPoint with 1 and "Down"; for
            ' "RCharc" and "N" the value from Ztemp is kept as it is.
            If strFlgError = "Y" Or strFlgError = "S" Then
                gdblTc = gobjNumber.RoundRadixPoint(1, gdblTc, "Down")
            Else
            End If
            ' Cleared before the suction side so the discharge result cannot carry over; the
            ' suction check that follows also receives the high-stage cut-ratio flag, which the
            ' discharge check does not.
            strFlgError = "N"

            'Psから求めるTeの答えが圧力性能範囲を超える場合に警告する
            Call gobjAppLimit.A_K_KK(gblnFlgProtIn, gstrSeri, gstrDiam, gstrRef, gstrLeng, strFlgError, gdblPs, gstrFlgCutRatioH)
            If strFlgError = "Y" Then
                '圧力性能範囲を超える時
                i = 21
                Call MsgWarning(i)
            ElseIf strFlgError = "RCharc" Then
                '参考性能範囲を超える時
                Select Case gintCycle
                    Case cCND, cCNH
                        frmComp_1.txtPs.ForeColor = System.Drawing.Color.Red
                        frmComp_1.txtTe.ForeColor = System.Drawing.Color.Red
                    Case [cSNG]
                        frmSing_1.txtPs.ForeColor = System.Drawing.Color.Red
                        frmSing_1.txtTe.ForeColor = System.Drawing.Color.Red
                End Select
            End If
            ' Te uses the opposite sign from the discharge side, the suction pressure plus its
            ' drop: Ps 0.30 with DrPs 0.01 gives Ztemp at 0.31. This matches
            ' InitializePublicValue, where Ps = Pe - DrPs.
            gdblTe = gobjRefrigerant.Ztemp(gstrRef, gdblPs + gdblDrPs)
            If strFlgError = "Y" Or strFlgError = "S" Then
                ' The suction side passes 2 instead of 1 to RoundRadixPoint, so its rounding
                ' differs from the Tc branch.
                gdblTe = gobjNumber.RoundRadixPoint(2, gdblTe, "Down")
            Else
            End If
            strFlgError = "N"
        End Sub

        ''' <summary>
        ''' Rebuilds the default state for a new calculation. It reloads the environment settings,
        ''' turns Refprop off in the refrigerant object and the three Ras objects, and sets the
        ''' refrigerant from InitializeRef. It then takes temperatures from the customer table
        ''' gdblTCus, derives pressures from them, picks series, model, diameter, length and port,
        ''' and finally sets the option flags and speeds. Pressures need gstrRef and the
        ''' temperatures, ports need the series, the oil-charge rule needs the diameter and K_MK
        ''' needs the speed settings, so the order of these steps must be kept.
        ''' </summary>
        Public Sub InitializePublicValue()

            '大域変数　スクリューの初期化
            '
            'エラー時   : なし
            '
            '戻り値　　 : なし
            '
            '機能説明　 : 大域変数　スクリューの初期化

            Dim i As Short

            'Initialization of Environment.ini
            Call ReadFileEnvironment()


            'Initialization of Refcat
            gobjRefrigerant.FlgRefprop = False
            ' The three Ras objects copy the refrigerant object's Refprop flag and version, so all
            ' four start from the same property-source setting.
            gobjRas_Per.FlgRefprop = gobjRefrigerant.FlgRefprop
            gobjRas_Limit.FlgRefprop = gobjRefrigerant.FlgRefprop
            gobjRas_Prop.FlgRefprop = gobjRefrigerant.FlgRefprop
            gobjRefrigerant.intRefpropVer = 0
            gobjRas_Per.intRefpropVer = gobjRefrigerant.intRefpropVer
            gobjRas_Limit.intRefpropVer = gobjRefrigerant.intRefpropVer
            gobjRas_Prop.intRefpropVer = gobjRefrigerant.intRefpropVer

            '冷媒  2005/12/28
            gstrRef = InitializeRef()

            '液戻り　2006/01/04
            gdblLoIp = 1
            ' Both liquid-return factors start at 1, while their display and first-run copies
            ' start at 0.
            gdblLoIpH = 1
            gdblDisLoIp = 0
            gdblDisLoIpH = 0
            gdblFirstLoIp = 0
            gdblFirstLoIpH = 0

            '凝縮温度　2005/12/26
            gdblTc = gdblTCus(1)

            '蒸発温度　2005/12/22
            Select Case gintCycle
                ' Compound cycles take the evaporating temperature from gdblTCus(3) and single
                ' stage from gdblTCus(2); cBST matches neither case, so gdblTe keeps its previous
                ' value.
                Case cCND, cCNH
                    gdblTe = gdblTCus(3)
                Case [cSNG]
                    gdblTe = gdblTCus(2)
            End Select

            '吸入過熱度 2006/01/10
            gdblSh = gdblTCus(4)
            gdblShm = gdblTCus(7)
            ' The inlet superheat starts equal to the suction superheat; NullSh makes the same
            ' assignment when it switches liquid injection off.
            gdblShIn = gdblSh

            '吐出過冷却度 2006/01/10
            gdblSc = gdblTCus(5)
            gdblScm = gdblTCus(8)
            ' The oil temperature also comes from the customer table, slot 6, alongside the
            ' superheat and subcooling values above.
            gdblToil = gdblTCus(6)

            '吐出過熱度 2005/12/28
            gdblSL = 0
            ' Unlike the table-driven values above, this superheat of 25 and discharge temperature
            ' of 80 are fixed defaults.
            gdblShh = 25
            gdblTd = 80
            gdblTdH = 0
            gdblTdL = 0

            '吸入温度 2006/01/05
            gdblTs = 0
            gdblTm = 0
            gdblTsH = 0
            gdblTsL = 0

            ' The first-run and display copies of Tc and Te are zeroed, separate from the working
            ' Tc and Te set above.
            gdblFirstTc = 0
            gdblFirstTe = 0
            gdblDisTc = 0
            gdblDisTe = 0

            'オイル粘度 2006/01/18
            Select Case gintCycle
                Case [cSNG]
                    ' Both branches set 2, so the cycle does not change this default.
                    gdbldPoil = 2
                Case Else
                    gdbldPoil = 2
            End Select

            '吐出ロス 2006/01/19
            gdblDrPs = 0
            gdblDrPd = 0

            ' Pc and Pe are saturation pressures at the temperatures set above; Pd adds the
            ' discharge drop, Ps subtracts the suction drop, and Poil is the discharge pressure
            ' plus the oil pressure difference. With both drops at 0, Pd equals Pc and Ps equals
            ' Pe; with Pd 1.2 and dPoil 2, Poil is 3.2.
            gdblPc = gobjRefrigerant.Zpres(gstrRef, gdblTc)
            gdblPd = gdblPc + gdblDrPd
            gdblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)
            gdblPs = gdblPe - gdblDrPs
            gdblPoil = gdbldPoil + gdblPd
            gdblPm = 0
            ' The capacity-torque pressures start equal to the working suction and discharge
            ' pressures just derived.
            gdblKtrqPs = gdblPs
            gdblKtrqPd = gdblPd

            '回転数　2006/01/18
            gdblRpmInputH = CDbl(gstrFlgCus(2))
            gdblRpmInputL = CDbl(gstrFlgCus(2))

            '可変比
            gstrSpeedRegH = "1.0" 'default
            ' These strings must be set before K_MK is called near the end of this routine, which
            ' receives them.
            gstrSpeedRegL = "1.0" 'default

            '供給流量　2006/01/18
            gdblKtrq = 0

            '慣性Wr2 2006/01/20
            gdblGD2 = 0

            'トリクル比 2006/01/20
            gdblViNomi = 3.65
            ' The low-stage nominal ratio copies the high-stage default of 3.65.
            gdblViNomiL = gdblViNomi

            '体積効率　2006/01/18
            gdblEv = 0
            gdblEVPH = 0
            gdblEVPL = 0

            '体積効率　2006/01/18
            gdblEv100 = 1
            gdblEv100L = 1

            'VTh　2006/01/18
            gdblVth = 1
            gdblVthH = 1
            gdblVthL = 1

            '漏洩体積流量　2006/01/18
            gdblQvs = 0
            gdblQla = 0
            gdblQvd = 0
            gdblQvm = 0
            gdblQvmLsc = 0
            gdblQvmOcd = 0
            gdblQvmSl = 0
            gdblQvmJctd = 0
            gdblGl = 0

            '質量流量 2006/01/19
            gdblGh = 0
            gdblGm = 0
            gdblGmLsc = 0
            gdblGmOcd = 0
            gdblGmSl = 0
            gdblGa = 0
            gdblGmJctd = 0
            gdblGmFlash = 0

            '圧縮機入力 2006/01/20
            gdblRt = 0
            gdblRt134c = 0

            '軸動力 2006/02/01
            gdblKw = 0
            gdblKwPH = 0
            gdblKwPL = 0
            gdblLad = 0
            gdblLis = 0
            gdblLadH = 0
            gdblLadL = 0
            gdblLisH = 0
            gdblLisL = 0
            gdblKw134c = 0

            '油風量 2006/04/30
            gdblQoilI = 0
            gdblQoilJ = 0
            gdblQoilF = 0
            gdblQoilT = 0
            gdblQoilIL = 0
            gdblQoilJL = 0
            gdblQoilFL = 0
            gdblQoilTL = 0
            ' The oil properties are set to -1 just before each InitializePropOil call; the same
            ' pattern appears in the ammonia branch below and in NullRefClear.
            gdblSHoil = -1
            gdblDoil = -1

            ' This first call passes the literal "EO" and 0 instead of gstrFlgOil and gintFlgPN46,
            ' which are set further down; for ammonia the call is repeated with the chosen values.
            Call InitializePropOil(gstrRef, "EO", 0, gdblSHoil, gdblDoil)

            'オイル損失OHR 2006/01/19
            gdblM_Flash = 1
            gdblM_FlashL = 1
            gdblQoilMSH = 0
            gdblQoilMSL = 0
            gdblOhr = 0
            gdblOhrH = 0
            gdblOhrL = 0

            '電動機入力 2006/01/20
            gdblEhr = 0

            '軸入力 2006/01/20
            gdblJhr = 0

            '効率EV 2006/01/20
            gdblEvFH = 1
            gdblEvFL = 1
            gdblBkwFH = 1
            gdblBkwFL = 1
            gdblInjFH = 1
            gdblInjFL = 1
            gdblJorFH = 1
            gdblJorFL = 1
            gintNumberH = 1
            gintNumberL = 1

            '効率Ead, Eis 2006/01/20
            gdblEad = 0
            gdblEadL = 0
            gdblEadH = 0
            gdblEis = 0
            gdblEisL = 0
            gdblEisH = 0

            'モデル選定用縮小ロジック 2006/01/20
            Select Case gintCycle
                Case cCND, cCNH
                    ' The high-stage series depends on the cycle, while gstrSeriL comes from the
                    ' booster series whichever cycle is active; cBST leaves gstrSeri unchanged.
                    gstrSeri = InitializeSeriesCompound()
                Case [cSNG]
                    gstrSeri = InitializeSeriesSingle()
            End Select
            gstrSeriL = InitializeSeriesBooster()

            'model_name（名称）を指定
            Select Case gintCycle
                ' For cCND the model name comes from InitializeCompoudModel, and the other cycles
                ' use fixed text; the low-stage model name is fixed.
                Case cCND
                    gstrModel_name = InitializeCompoudModel()
                Case cCNH
                    gstrModel_name = "170JL-V"
                Case [cSNG]
                    gstrModel_name = "170JL-V"
            End Select
            gstrModelL_name = "220JL-V"

            Select Case gintCycle
                Case cCND
                    ' cCND calls InitializeCompoudModel again for the diameter, while the other
                    ' cycles derive it from the series just chosen.
                    gstrDiam = InitializeCompoudModel()
                Case cCNH
                    gstrDiam = InitializeDiam(gstrSeri, "N")
                Case [cSNG]
                    gstrDiam = InitializeDiam(gstrSeri, "N")
            End Select
            gstrDiamL = InitializeDiamL(gstrSeriL, "N")
            ' Length and port lookups take the series chosen above, so they must come after it.
            gstrLeng = InitializeLeng(gstrSeri)
            gstrLengL = InitializeLeng(gstrSeriL)
            ' gblnFlgBooster is False for the high-stage port lookup and True for the low-stage
            ' one, and it is set to False again below before the option flags.
            gblnFlgBooster = False
            gstrPort = InitializePort(gstrSeri)
            '2006/08/22 Start
            gblnFlgBooster = True
            gstrPortL = InitializePort(gstrSeriL)
            '2006/08/22 End

            gstrModelIndi = ""
            gstrModelIndiL = ""
            gstrLPSizeH = ""
            gstrLPSizeL = ""

            '旧/UDGのフラグ
            gstrFlgOldUDG = "N"
            gstrFlgOldUDGL = "N"

            '再計算をしない
            gblnFlgRepeat = False

            '全てのポートは標準ポートとする
            gblnFlgBooster = False
            '保護機能一覧（吸入部）
            gblnFlgProtIn = True  '保護運転機能(あり）
            '保護機能一覧（吐出部）
            gblnFlgProtOut = True  '保護運転機能(あり）

            'インジェック停止
            gblnFlgInjStop = False
            gblnFlgInjStopL = False

            'ロジック内の縮小範囲(スクリュー)
            gblnFlgRefRef = False
            gblnFlgFsp = False
            gblnFlgErrGBL = False

            'デフォルト設計デフォルト条件
            gblnFlgOCdef = False
            gblnFlgFacIndi = True

            '旧性能範囲フラグ
            gblnFlgErrRepTd = False
            gblnFlgErrRepPsPd = False
            gblnFlgErrRepPsPdmax = False
            gblnFlgErrRepTdH = False
            gblnFlgErrRepTdL = False
            gblnFlgErrRepAqua = False
            gblnFlgErrRepPm = False
            gblnFlgErrRepIt = False
            gblnFlgErrRepItH = False
            gblnFlgErrRepItL = False
            gblnFlgErrRepKA = False
            gblnFlgErrRepKAH = False
            gblnFlgErrRepKAL = False
            gblnFlgErrRepAbP320 = False
            gblnFlgErrRepAbP320H = False
            gblnFlgErrRepAbP320L = False
            gblnFlgErrRepAbP250 = False
            gblnFlgErrRepAbP250H = False
            gblnFlgErrRepAbP250L = False
            gblnFlgErrRepElec = False
            gblnFlgErrRepEAPort = False
            gblnFlgErrRep400 = False
            gblnFlgErrRepCiler = False
            gblnFlgErrRep320LL = False
            gblnFlgErrRep250VLLD = False
            gblnFlgRepRef = False
            gblnFlgErrRepZero = False
            gblnFlgErrRepTe12901410 = False
            gblnFlgErrRepRotorCutandEcono = False
            gblnFlgErrRepAbP2016 = False
            gblnFlgErrRepAbP400 = False
            gblnFlgErrRepAbP400L = False
            gblnFlgErrRep400LL = False
            gblnFlgErrRepAbP140 = False
            gblnFlgErrRepAbP200 = False
            gblnFlgErrRepAbP160 = False
            gblnFlgErrRepAbP125 = False
            gblnFlgErrRepMU = False
            gblnFlgErrRepUD = False
            gblnFlgErrRepAbP200L = False
            gblnFlgErrRepAbP160L = False
            gblnFlgErrRepAbP200H = False
            gblnFlgErrRepAbP160H = False
            gblnFlgErrRepAbP125H = False
            gblnFlgErrRepAbP1612H = False
            gblnFlgErrRepAbP1612L = False
            gblnFlgErrRepAbP2016H = False
            gblnFlgErrRepAbP2016L = False
            gblnFlgErrRepAbP2520H = False
            gblnFlgErrRepAbP2520L = False
            gblnFlgErrRepAbP3225H = False
            gblnFlgErrRepAbP3225L = False
            gblnFlgErrRepAbP4032H = False
            gblnFlgErrRepAbP4032L = False
            gblnFlgErrRepAbP1610H = False
            gblnFlgErrRepAbP1610L = False

            '新性能範囲フラグ
            gblnFlgErrPN46J = False
            ' Only the new-range flags listed here are cleared besides the old-range block above;
            ' all start False.
            gblnFlgErrCO2J = False
            gblnFlgErrBoosterJ = False
            gblnFlgErrRepTdsh = False

            'Refprop Flg
            gintRefpropVer = 0
            ' gintRefpropVer and gblnFlgRefprop are globals separate from the FlgRefprop and
            ' intRefpropVer properties reset at the top, and both sets are cleared.
            gblnFlgRefprop = False           'Refprop使用しない

            'JK Port  2005/01/03
            gblnFlgJKport = False           'JK Portを使用しない
            '音ON/OFF 2005/10/22
            gstrFlgBeep = "Y"       '音が鳴る
            'ユニットの通信ポートのタイプ 2006/08/31
            gblnFlgOptPort = False             '通信ポートオプションしない
            gstrFlgAnyVi = "N"
            '効率EV、EIS 2006/01/19
            gstrFlgEv = "N"          '指定
            gstrFlgEad = "N"          '指定
            gstrFlgEis = "N"          '指定

            'オイルレベル 2006/04/17
            If gblnFlgCus(3) = False Then
                ' The third customer flag selects the oil level: False gives "EO" and True gives
                ' "MO"; the ammonia branch below passes this value to InitializePropOil.
                gstrFlgOil = "EO"
            Else
                gstrFlgOil = "MO"
            End If

            'オイルチャージ計算 2006/08/31 start
            If gstrRef = "AMMONIA" Then
                'アンモニアの時は2を入れる
                gintFlgPN46 = 2
                'サイズによってオイルチャージ量が異なる
                Select Case gintCycle
                    ' Ammonia starts at 2, and each rule here can only lower it to 0. For cCND
                    ' that happens when the diameter text begins with "40"; for cCNH when the
                    ' series is neither "SCV" nor "UD/G" or either stage's diameter is "400"; for
                    ' other cycles through the same series rule or a high-stage diameter of "400".
                    ' Example: cCNH, series "SCV", high diameter "250", low diameter "400" ends at
                    ' 0 because of the low stage.
                    Case cCND
                        If Left(gstrDiam, 2) = "40" Then
                            gintFlgPN46 = 0
                        End If
                    Case cCNH
                        If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then
                            gintFlgPN46 = 0
                        End If
                        If gstrDiam = "400" Or gstrDiamL = "400" Then
                            gintFlgPN46 = 0
                        End If
                    Case Else
                        If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then
                            gintFlgPN46 = 0
                        End If
                        If gstrDiam = "400" Then
                            gintFlgPN46 = 0
                        End If
                End Select
                ' Whatever the cycle, an edition whose characters 11 to 14 are neither "Pjpn" nor
                ' "Plab" also forces 0; this check runs before the end of the routine rewrites
                ' "Pjpn" to "Plab".
                If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then
                    gintFlgPN46 = 0
                End If
                'オイルの粘度を選択する
                gdblSHoil = -1
                gdblDoil = -1

                ' Oil properties are recomputed with the final oil level and PN46 value; other
                ' refrigerants keep the result of the earlier "EO" call.
                Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
            Else
                gintFlgPN46 = 0
            End If
            '2006/08/31 end

            '吐出量2種類 2006/02/08
            gblnFlgPN46or = False ' PN46仕様ではない

            'フラグ Pressure Table 2015/06/18
            gblnFlgPress = False

            '水冷却 2006/04/21
            gstrFlgOCW = "Y"     '水冷却機能あり

            '吸入過熱度制御 2006/05/08
            gstrFlgOCT = "N"     '吸入過熱度制御なし

            'リキッドライン 2006/09/05(圧縮機制御)
            gstrFlgLgc = "N"     'リキッドライン

            '液冷却 2006/05/08
            gstrFlgOCA = "N"     '液冷却なし
            gblnFlgAquaWithWater = False

            '吐出過熱度制御 2006/04/21
            gstrFlgOCD = "N"     '吐出過熱度制御機能なし
            'アンロード 2006/01/18
            'アンロードの指定があり
            Select Case gintCycle
                Case cCND, cCNH
                    ' Compound cycles default the unload flag to "Y" and single stage to "N"; cBST
                    ' leaves the previous value.
                    gstrFlgLsc = "Y"
                Case [cSNG]
                    gstrFlgLsc = "N"     'アンロードの指定なし
            End Select
            gstrFlgType = "N"

            'モータタイプ
            gstrFlgMotor = "O" 'オープン

            'ジャケット冷却 2006/09/01
            gstrFlgJacket = "O" 'ジャケット冷却オプション

            '周波数 2006/01/18
            gstrFlgFreq = "O" 'オプション周波数
            'オープンモータのための型式名　2006/02/23
            gstrFlgVol = "N"
            'カット比NTU65% 2006/01/18
            gstrFlgCutRatioH = "0"
            ' The cut-ratio flags are stored as the text "0", not as numbers, and travel as text
            ' through the exchange array and project record.
            gstrFlgCutRatioL = "0"

            'キャパ動力単位 2006/01/18
            gintFlgKtrq = 0 'キャパ動力単位
            gblnFlgKtrqPres = True 'キャパの圧力単位優先

            '旧冷媒選択フラグ
            gblnFlgOldR134a = False '旧R134a使用しない
            gblnFlgOldR404AR507A = False '旧R404Aと旧R507A使用しない

            'フォームの読込 2006/02/23
            gintNextFormNo = 0

            '繰り返し計算カウンタ
            gintRepeatTc = 0
            gintRepeatTe = 0
            gintRepeatLo = 0
            gintRepeatLoH = 0

            '繰り返し計算回数 2006/02/15
            gintRepeat = 1 '1回だけ計算を行う

            ' The unit system text comes from the first customer flag.
            gstrUnitSystem = gstrFlgCus(1)
            'maxrpm, Minrpm 2012/05/03
            With gobjProperty
                ' Speeds come from K_MK using each stage's series, speed regulation and entered
                ' speed, so this must follow the steps above that set all three.
                gdblRpm = .K_MK(gstrSeri, gstrSpeedRegH, gdblRpmInputH)
                gdblRpmL = .K_MK(gstrSeriL, gstrSpeedRegL, gdblRpmInputL)
            End With

            'コピーライト　2006/01/03
            Dim strEdition As String  'ソフト英語表記格納用　2006/01/03
            ' Mid is one-based, so this takes characters 11 to 14 of the edition. If they are
            ' "Pjpn", the Mid statement overwrites them in place with "Plab" and leaves the rest
            ' of the string unchanged; any other value is left alone.
            strEdition = Mid(gstrEdition, 11, 4)

            If strEdition = "Pjpn" Then
                Mid(gstrEdition, 11, 4) = "Plab"
            Else
            End If


        End Sub

        ''' <summary>
        ''' Turns off discharge-superheat control and zeroes the intermediate temperature, the
        ''' intermediate pressure and the four intermediate mass flows, so a later run starts
        ''' without values left by that option.
        ''' </summary>
        Public Sub NullDeoc()
            '吐出過熱度制御をクリアする(O)
            gstrFlgOCD = "N"   '吐出過熱度制御なし (H80,H100)単段の場合は関係無い
            gdblTm = 0
            gdblPm = 0
            gdblGm = 0
            gdblGmLsc = 0
            gdblGmOcd = 0
            gdblGmSl = 0
        End Sub

        ''' <summary>
        ''' Turns off liquid cooling, disables and hides the related controls on frmOilCooler,
        ''' zeroes gdblGa and resets the oil temperature.
        ''' </summary>
        Public Sub NullLiq()
            '液冷却をクリア
            gstrFlgOCA = "N"
            With frmOilCooler
                .lblShh.Enabled = False
                .cboShh.Enabled = False
                .txtShh.Visible = False
                .chkAquamizerWithWater.Visible = False
            End With
            gdblGa = 0
            ' InitializeToil takes the current series and diameter, so both must already be set
            ' when this routine runs.
            gdblToil = InitializeToil(gstrSeri, gstrDiam)
        End Sub

        ''' <summary>
        ''' Reloads the environment file but keeps the current edition except for characters 11 to
        ''' 14. It then syncs the English-menu check on the active main form with those characters
        ''' and refreshes the label passed in.
        ''' </summary>
        Public Sub NullPerformance(ByRef aobjLbl As System.Windows.Forms.Label)
            Dim aobjFrm As System.Windows.Forms.Form
            aobjFrm = New System.Windows.Forms.Form
            Dim strEdition As String

            ' The current edition is saved before ReadFileEnvironment; afterwards only characters
            ' 11 to 14 of gstrEdition are copied into the saved copy, which then replaces
            ' gstrEdition, so any other change the reload made to the edition is discarded.
            strEdition = gstrEdition
            Call ReadFileEnvironment()
            Mid(strEdition, 11, 4) = Mid(gstrEdition, 11, 4)
            gstrEdition = strEdition

            '性能チェック状態にする(S)
            Select Case gintCycle
                ' The menu check is cleared first and set again only for "Pena"; "Pjpn" and "Plab"
                ' leave it cleared. For a cycle that is neither compound nor single stage, aobjFrm
                ' stays the new Form, neither check below matches, and only the label is
                ' refreshed.
                Case cCND, cCNH
                    aobjFrm = frmComp
                    'メニューバー　英語版チェックマーク　2006/01/05
                    frmComp_1._mnuENA_1.Checked = False
                Case [cSNG]
                    aobjFrm = frmSing
                    frmSing_1._mnuENA_1.Checked = False
            End Select
            ' Is compares references, so this matches only when aobjFrm was set to frmComp above.
            If aobjFrm Is frmComp Then
                Select Case Mid(gstrEdition, 11, 4)
                    Case "Pjpn"
                    Case "Pena"
                        frmComp_1._mnuENA_1.Checked = True
                    Case "Plab"
                End Select
            End If
            If aobjFrm Is frmSing Then
                Select Case Mid(gstrEdition, 11, 4)
                    Case "Pjpn"
                    Case "Pena"
                        frmSing_1._mnuENA_1.Checked = True
                    Case "Plab"
                End Select
            End If

            Call lblEditionCaption(aobjLbl)
        End Sub

        ''' <summary>
        ''' Resets the refrigerant to its default, clears the menu check and the reference flag,
        ''' refills the combo box from EntryRef, selects the default refrigerant in it, and
        ''' recomputes the oil properties for that refrigerant with the current oil level and PN46
        ''' value.
        ''' </summary>
        Public Sub NullRefClear(ByRef aobjMnu As System.Windows.Forms.ToolStripMenuItem, ByRef aobjCbo As System.Windows.Forms.ComboBox)
            '冷媒の選択をクリアする(O)
            Dim i As Short
            Dim strListCount As String

            If gblnFlgRefRef = True Then gblnFlgRefRef = False
            aobjMnu.Checked = False
            '冷媒の設定(R)
            gstrRef = InitializeRef()
            '冷媒変更時　2006/01/27
            aobjCbo.Items.Clear()
            ' EntryRef(0) is used as the item count; the For loop converts it to a number and adds
            ' entries 1 to that count, so a count of "0" adds nothing.
            strListCount = EntryRef(0)
            For i = 1 To strListCount
                Call aobjCbo.Items.Add(EntryRef(i))
            Next
            ' The selection is found from a second InitializeRef call rather than from gstrRef,
            ' and it indexes the list just rebuilt.
            aobjCbo.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)

            'オイル音速　2006/01/18(R)
            gdblSHoil = -1
            gdblDoil = -1
            Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
        End Sub

        ''' <summary>
        ''' Acts only when liquid injection is "Y" and the menu is enabled. A positive suction
        ''' superheat is checked by ProtectShInlet, which also receives the inlet superheat; a zero
        ''' superheat switches liquid injection off and copies it into the inlet value; a negative
        ''' one changes nothing.
        ''' </summary>
        Public Sub NullSh(ByRef aobjMnu As System.Windows.Forms.ToolStripMenuItem)
            Dim strFlgErr As String

            'オプション "吸入過熱度制御" 2011/02/18(リキッドインジェクション=Y)
            strFlgErr = ""
            If gstrFlgLgc = "Y" And aobjMnu.Enabled = True Then
                Select Case gdblSh
                    Case Is > 0
                        Call ProtectShInlet(gdblSh, strFlgErr, gdblShIn)
                    Case 0
                        gstrFlgLgc = "N"
                        gdblShIn = gdblSh
                End Select
            End If
        End Sub

        ''' <summary>
        ''' Returns to the default design: unchecks the menu, sets the capacity-control position to
        ''' 0 and redraws the cycle diagram for compound or single stage; cBST redraws nothing.
        ''' </summary>
        Public Sub NullSL(ByRef argMnu As System.Windows.Forms.ToolStripMenuItem)
            'デフォルト設計する
            argMnu.Checked = False
            '容量制御位置
            gdblSL = 0
            '描画
            Select Case gintCycle
                Case cCND, cCNH
                    PictureCycleCompound()
                Case cBST
                Case [cSNG]
                    PictureCycleSingle()
            End Select
        End Sub

        ''' <summary>
        ''' Only the flag changes here; no form control is touched, unlike NullLiq.
        ''' </summary>
        Public Sub NullThSi()
            '吸入過熱度制御をクリアする
            gstrFlgOCT = "N"   '吸入過熱度制御なし (ASV)単段の場合は関係無い
        End Sub

        ''' <summary>
        ''' Only the single-stage form's menu is unchecked, whatever the current cycle.
        ''' </summary>
        Public Sub NullVi()
            '容量制御をする(Y)
            gstrFlgAnyVi = "N"   '容量制御なし フラグクリア
            'メニューバー　内部圧縮比のチェックをはずす
            frmSing_1.mnuVi.Checked = False
        End Sub

        ''' <summary>
        ''' Only the water-cooling flag is cleared; related values and controls are left as they
        ''' are.
        ''' </summary>
        Public Sub NullWater()
            '水冷却をクリアする(O)
            gstrFlgOCW = "N"   '水冷却なし
        End Sub

        ''' <summary>
        ''' Unchecks the menu and rewrites characters 6 to 9 of the edition from the code in
        ''' characters 1 to 4: "Ejpn" gives "Wjpn", "Erus" gives "Wrus", and anything else leaves
        ''' the edition unchanged.
        ''' </summary>
        Public Sub NullWord(ByRef aobjMnu As System.Windows.Forms.ToolStripMenuItem)
            aobjMnu.Checked = False
            '単位系　2006/01/04
            If Mid(gstrEdition, 1, 4) = "Ejpn" Then
                Mid(gstrEdition, 6, 4) = "Wjpn"
            ElseIf Mid(gstrEdition, 1, 4) = "Erus" Then 'ロシア単位系 2006/01/10
                Mid(gstrEdition, 6, 4) = "Wrus"
            End If
        End Sub

        ''' <summary>
        ''' Runs one performance calculation. It seeds an exchange array from the globals, passes it
        ''' to the performance routine chosen by cycle and model, copies the array back into the
        ''' globals, then updates the port and raises an error when one was reported.
        ''' </summary>
        Public Sub RefAirconScrew()
            Dim i As Short
            ' Declared 0 to 200, the size that the debug dump in ReplaceValue reads up to.
            Dim varArrays(200) As Object
            Dim strModel_Name As String

            ' 配列の初期化
            Call ReplaceArray(varArrays)
            ' cCND models "1290SSC" and "1410SSC" use Rasnidanmhs, other cCND models and all of
            ' cCNH use Rasnidan, and single stage uses Rastandan. For cBST nothing is called, so
            ' ReplaceValue just copies the seeded values back.
            Select Case gintCycle
                Case cCND
                    strModel_Name = gstrModel_name
                    Select Case strModel_Name
                        Case "1290SSC", "1410SSC"
                            Call gobjRas_Per.Rasnidanmhs(varArrays)   'フイルム無オプションつき
                        Case Else
                            Call gobjRas_Per.Rasnidan(varArrays)
                    End Select
                Case cCNH
                    Call gobjRas_Per.Rasnidan(varArrays)

                Case cBST
                    'ブースタは何もない

                Case [cSNG]
                    Call gobjRas_Per.Rastandan(varArrays)
            End Select
            ' 性能値の代入
            Call ReplaceValue(varArrays)

            'ポート
            If gintCycle = [cSNG] And gblnFlgOptPort Then
                ' Only single stage with the option-port flag recomputes gstrPort, using the flag
                ' and option port just read back from the array.
                gstrPort = gobjProperty.K_P(gblnFlgOptPort, gblnOptBooster, gstrOptPort)
            End If

            'ｴﾗｰがある時
            If gintFlgErrNum >= 0 Then
                ' A gintFlgErrNum of 0 or above counts as an error and is raised through the Error
                ' statement with the current Err.Number, so callers need an error handler around
                ' this routine.
                Error Err.Number
            End If


        End Sub

        ''' <summary>
        ''' Probes Refprop versions 601, 700 and 800 in turn. For each one it saves the refrigerant
        ''' object's flag and version, forces Refprop on with that version, and asks for the ammonia
        ''' saturation pressure at the current condensing temperature. A result above 0 marks that
        ''' version as present, and the saved settings are restored straight away so the probe does
        ''' not change the property source later calculations use. The general flag becomes True if
        ''' any version answers.
        ''' </summary>
        Public Sub RefpropInfo(ByRef ablnFlgRefprop As Boolean, ByRef ablnFlgRefpropVer601 As Boolean, ByRef ablnFlgRefpropVer700 As Boolean, ByRef ablnFlgRefpropVer800 As Boolean)
            Dim blnFlgErr As Boolean
            Dim vntWork As Double
            Dim blnFlgTemp As Boolean
            Dim intVer As Short
            Dim dblWork As Double

            ablnFlgRefprop = False
            ablnFlgRefpropVer601 = False
            ablnFlgRefpropVer700 = False

            'Refprop601のデータがあるかどうか(Y) >>>
            With gobjRefrigerant
                '現在の設定を保存
                blnFlgTemp = .FlgRefprop
                intVer = .intRefpropVer
                'Refpropのデータを強制的に引くようにしておく
                .FlgRefprop = True
                .intRefpropVer = 601
                vntWork = 100
                ' Only the Zpres result decides the outcome: a value of 0 or below, for any
                ' reason, is taken to mean the version's data is absent.
                vntWork = .Zpres("AMMONIA", gdblTc)
                If vntWork > 0 Then
                    ablnFlgRefprop = True
                    ablnFlgRefpropVer601 = True
                End If
                '設定を戻す
                .FlgRefprop = blnFlgTemp
                .intRefpropVer = intVer
            End With
            '<<<
            'Refprop700のデータがあるかどうか(Y) >>>
            With gobjRefrigerant
                '現在の設定を保存
                blnFlgTemp = .FlgRefprop
                intVer = .intRefpropVer
                'Refpropのデータを強制的に引くようにしておく
                .FlgRefprop = True
                .intRefpropVer = 700
                vntWork = 100
                vntWork = .Zpres("AMMONIA", gdblTc)
                If vntWork > 0 Then
                    ablnFlgRefprop = True
                    ablnFlgRefpropVer700 = True
                End If
                '設定を戻す
                .FlgRefprop = blnFlgTemp
                .intRefpropVer = intVer
            End With
            '<<<
            'Refprop800のデータがあるかどうか(Y) >>>
            With gobjRefrigerant
                '現在の設定を保存
                blnFlgTemp = .FlgRefprop
                intVer = .intRefpropVer
                'Refpropのデータを強制的に引くようにしておく
                .FlgRefprop = True
                .intRefpropVer = 800
                vntWork = 100
                vntWork = .Zpres("AMMONIA", gdblTc)
                If vntWork > 0 Then
                    ablnFlgRefprop = True
                    ablnFlgRefpropVer800 = True
                End If
                '設定を戻す
                .FlgRefprop = blnFlgTemp
                .intRefpropVer = intVer
            End With
        End Sub

        'スクリュー プロジェクトを開く
        Public Sub OpenFrmComp()

            ' A new frmComp is created on each call and stored in frmComp_1, the instance that
            ' CalcTcTe and NullPerformance address; any earlier instance is no longer referenced
            ' by that variable.
            frmComp_1 = New frmComp

            frmComp_1.Show()

        End Sub

        ''' <summary>
        ''' Loads a project record into the globals. Indices 0 to 166 hold calculation values and
        ''' 254 to 316 hold menu and form settings; 127, 128 and 167 to 253 are not read, and the
        ''' array must reach index 316. Numbers go through CDbl, CShort or CBool, which use the
        ''' current culture and throw on text they cannot parse, stopping the load part way with the
        ''' earlier globals already replaced.
        ''' </summary>
        Public Sub ProjectToScreww(ByVal arrFileData() As String)

            gdblTc = CDbl(arrFileData(0))
            gdblTm = CDbl(arrFileData(1))
            gdblTe = CDbl(arrFileData(2))
            gdblSh = CDbl(arrFileData(3))
            gdblSc = CDbl(arrFileData(4))
            gdblShh = CDbl(arrFileData(5))
            gdblShm = CDbl(arrFileData(6))
            gdblScm = CDbl(arrFileData(7))
            gdblShIn = CDbl(arrFileData(8))
            gdblTs = CDbl(arrFileData(9))
            gdblTsL = CDbl(arrFileData(10))
            gdblTsH = CDbl(arrFileData(11))
            gdblTd = CDbl(arrFileData(12))
            gdblTdL = CDbl(arrFileData(13))
            gdblTdH = CDbl(arrFileData(14))
            gdblToil = CDbl(arrFileData(15))
            gdbldPoil = CDbl(arrFileData(16))
            gdblPd = CDbl(arrFileData(17))
            gdblPm = CDbl(arrFileData(18))
            gdblPs = CDbl(arrFileData(19))
            gdblPe = CDbl(arrFileData(20))
            gdblPc = CDbl(arrFileData(21))
            gdblDrPs = CDbl(arrFileData(22))
            gdblDrPd = CDbl(arrFileData(23))
            gdblPoil = CDbl(arrFileData(24))
            gdblKtrqPs = CDbl(arrFileData(25))
            gdblKtrqPd = CDbl(arrFileData(26))
            gdblKtrqPm = CDbl(arrFileData(27))
            gdblLoIp = CDbl(arrFileData(28))
            gdblLoIpH = CDbl(arrFileData(29))
            gblnFlgPress = CBool(arrFileData(30))
            gblnFlgOptPort = CBool(arrFileData(31))
            gblnFlgOldR134a = CBool(arrFileData(32))
            gblnFlgOldR404AR507A = CBool(arrFileData(33))
            gdblRpm = CDbl(arrFileData(34))
            gdblRpmL = CDbl(arrFileData(35))
            gdblRpmInputH = CDbl(arrFileData(36))
            gdblRpmInputL = CDbl(arrFileData(37))
            gstrSpeedRegH = arrFileData(38)
            gstrSpeedRegL = arrFileData(39)
            gdblEv = CDbl(arrFileData(40))
            gdblEVPH = CDbl(arrFileData(41))
            gdblEVPL = CDbl(arrFileData(42))
            gdblEv100 = CDbl(arrFileData(43))
            gdblEv100L = CDbl(arrFileData(44))
            gdblKw = CDbl(arrFileData(45))
            gdblKwPH = CDbl(arrFileData(46))
            gdblKwPL = CDbl(arrFileData(47))
            gdblKw134c = CDbl(arrFileData(48))
            gdblRt = CDbl(arrFileData(49))
            gdblRt134c = CDbl(arrFileData(50))
            gdblOhr = CDbl(arrFileData(51))
            gdblOhrH = CDbl(arrFileData(52))
            gdblOhrL = CDbl(arrFileData(53))
            gdblEhr = CDbl(arrFileData(54))
            gdblLad = CDbl(arrFileData(55))
            gdblLis = CDbl(arrFileData(56))
            gdblLadH = CDbl(arrFileData(57))
            gdblLisH = CDbl(arrFileData(58))
            gdblLadL = CDbl(arrFileData(59))
            gdblLisL = CDbl(arrFileData(60))
            gdblSL = CDbl(arrFileData(61))
            gdblJhr = CDbl(arrFileData(62))
            gdblEad = CDbl(arrFileData(63))
            gdblEis = CDbl(arrFileData(64))
            gdblEadH = CDbl(arrFileData(65))
            gdblEisH = CDbl(arrFileData(66))
            gdblEadL = CDbl(arrFileData(67))
            gdblEisL = CDbl(arrFileData(68))
            gdblQvs = CDbl(arrFileData(69))
            gdblQvd = CDbl(arrFileData(70))
            gdblQvm = CDbl(arrFileData(71))
            gdblQvmLsc = CDbl(arrFileData(72))
            gdblQvmOcd = CDbl(arrFileData(73))
            gdblQvmSl = CDbl(arrFileData(74))
            gdblQvmJctd = CDbl(arrFileData(75))
            gdblVth = CDbl(arrFileData(76))
            gdblVthH = CDbl(arrFileData(77))
            gdblVthL = CDbl(arrFileData(78))
            gdblQla = CDbl(arrFileData(79))
            gdblGh = CDbl(arrFileData(80))
            gdblGl = CDbl(arrFileData(81))
            gdblGm = CDbl(arrFileData(82))
            gdblGmLsc = CDbl(arrFileData(83))
            gdblGmOcd = CDbl(arrFileData(84))
            gdblGmSl = CDbl(arrFileData(85))
            gdblGmJctd = CDbl(arrFileData(86))
            gdblGa = CDbl(arrFileData(87))
            gdblGmFlash = CDbl(arrFileData(88))
            gdblViNomi = CDbl(arrFileData(89))
            gdblViNomiL = CDbl(arrFileData(90))
            gdblQoilI = CDbl(arrFileData(91))
            gdblQoilJ = CDbl(arrFileData(92))
            gdblQoilF = CDbl(arrFileData(93))
            gdblQoilT = CDbl(arrFileData(94))
            gdblQoilTptb = CDbl(arrFileData(95))
            gdblQoilMain = CDbl(arrFileData(96))
            gdblQoilSide = CDbl(arrFileData(97))
            gdblQoilIL = CDbl(arrFileData(98))
            gdblQoilJL = CDbl(arrFileData(99))
            gdblQoilFL = CDbl(arrFileData(100))
            gdblQoilTL = CDbl(arrFileData(101))
            gdblQoilTptbL = CDbl(arrFileData(102))
            gdblQoilMainL = CDbl(arrFileData(103))
            gdblQoilSideL = CDbl(arrFileData(104))
            gdblSHoil = CDbl(arrFileData(105))
            gdblDoil = CDbl(arrFileData(106))
            gdblM_Flash = CDbl(arrFileData(107))
            gdblM_FlashL = CDbl(arrFileData(108))
            gdblQoilMSH = CDbl(arrFileData(109))
            gdblQoilMSL = CDbl(arrFileData(110))
            ' From here identifiers and option flags are plain text, and the cycle goes through
            ' CShort.
            gstrRef = arrFileData(111)
            ' The cycle loaded here decides later which forms, series and performance routine are
            ' used, so a record's cycle value replaces the one chosen at start-up.
            gintCycle = CShort(arrFileData(112))
            gstrOptPort = arrFileData(113)
            gstrOptPortL = arrFileData(114)
            gstrSeri = arrFileData(115)
            gstrSeriL = arrFileData(116)
            gdblOptVi_con = CDbl(arrFileData(117))
            gdblOptVi_conL = CDbl(arrFileData(118))
            gblnOptBooster = CBool(arrFileData(119))
            gblnOptBoosterL = CBool(arrFileData(120))
            gstrModel_name = arrFileData(121)
            gstrModelL_name = arrFileData(122)
            gstrFlgOldUDG = arrFileData(123)
            gstrFlgOldUDGL = arrFileData(124)
            gintFlgErrNum = CShort(arrFileData(125))
            gblnFlgErrGBL = CBool(arrFileData(126))
            'arrFileData(127) dummy
            'arrFileData(128) dummy
            gblnFlgInjStop = CBool(arrFileData(129))
            gblnFlgInjStopL = CBool(arrFileData(130))
            gblnFlgRefRef = CBool(arrFileData(131))
            gblnFlgFsp = CBool(arrFileData(132))
            gstrFlgAnyVi = arrFileData(133)
            gstrFlgOil = arrFileData(134)
            gintFlgPN46 = CShort(arrFileData(135))
            gstrFlgOCW = arrFileData(136)
            gstrFlgOCD = arrFileData(137)
            gstrFlgOCT = arrFileData(138)
            gstrFlgOCA = arrFileData(139)
            gstrFlgLgc = arrFileData(140)
            gstrFlgLsc = arrFileData(141)
            gstrFlgType = arrFileData(142)
            gstrFlgMotor = arrFileData(143)
            gstrFlgJacket = arrFileData(144)
            gstrFlgFreq = arrFileData(145)
            gstrFlgVol = arrFileData(146)
            gstrFlgCutRatioH = arrFileData(147)
            gdblEvFH = CDbl(arrFileData(148))
            gdblEvFL = CDbl(arrFileData(149))
            gdblBkwFH = CDbl(arrFileData(150))
            gdblBkwFL = CDbl(arrFileData(151))
            gdblInjFH = CDbl(arrFileData(152))
            gdblInjFL = CDbl(arrFileData(153))
            gdblJorFH = CDbl(arrFileData(154))
            gdblJorFL = CDbl(arrFileData(155))
            gintNumberH = CShort(arrFileData(156))
            gintNumberL = CShort(arrFileData(157))
            Common.gstrEdition = arrFileData(158)
            Common.gstrMycomwv = arrFileData(159)
            gstrUnitSystem = arrFileData(160)
            gstrErrString = arrFileData(161)
            gblnFlgAquaWithWater = CBool(arrFileData(162))
            gstrFlgCutRatioL = arrFileData(163)
            ' From index 164 on, values are assigned without explicit conversion, so Option Strict
            ' Off converts the text to each global's type; an empty string in a numeric slot fails
            ' at that point.
            gintRefpropFlg = arrFileData(164)
            gintRefpropVer = arrFileData(165)
            gintFlgJKport = arrFileData(166)

            ' The menu and form settings start at 254, where ScrewwToProject writes them, leaving
            ' a gap after 166.
            gintSMnuUnit = arrFileData(254)
            gblnFlgMnuBeep = arrFileData(255)
            gblnSMnuUSindi = arrFileData(256)
            gblnMnuInjStop = arrFileData(257)
            gblnMnuInjStopL = arrFileData(258)
            gintFlgMnuKtrq = arrFileData(259)
            gintFlgOptPres = arrFileData(260)
            gdblPres0 = arrFileData(261)
            gdblPres1 = arrFileData(262)
            gblnFlgSMnuSL = arrFileData(263)
            gblnFlgSMnuIntCooler = arrFileData(264)
            gblnFlgSMnuRef = arrFileData(265)
            gblnFlgSMnuRefprop = arrFileData(266)
            gblnFlgMnuOldR134a = arrFileData(267)
            gblnFlgMnuOldR404 = arrFileData(268)
            gintFlgOptSh = arrFileData(269)
            gdblTxtSh = arrFileData(270)
            gdblFlgTxtDrPd = arrFileData(271)
            gdblFlgTxtDrPs = arrFileData(272)
            gblnFlgMnuPro = arrFileData(273)
            gblnFlgMnuProO = arrFileData(274)
            gblnFlgOilsup0 = arrFileData(275)
            gblnFlgOilsup1 = arrFileData(276)
            gintFlgMnuENA = arrFileData(277)
            gblnFlgMnuEv = arrFileData(278)
            gblnFlgMnuSEad = arrFileData(279)
            gblnFlgMnuSEis = arrFileData(280)
            gblnFlgSMnuRefpropB = arrFileData(281)
            gblnFlgMnuJKport = arrFileData(282)
            gdblTxtEvFH = arrFileData(283)
            gdblTxtBKWFH = arrFileData(284)
            gdblOilFactor0 = arrFileData(285)
            gdblOilFactor1 = arrFileData(286)
            gdblTxtEvFL = arrFileData(287)
            gdblTxtBKWFL = arrFileData(288)
            gdblOilFactor2 = arrFileData(289)
            gdblOilFactor3 = arrFileData(290)
            gblnFlgMnuOilsup = arrFileData(291)
            gblnFlgMnuKeisuu = arrFileData(292)
            gintOptOilCooler = arrFileData(293)
            gblnchkAquamizerWithWater = arrFileData(294)
            gdblTxtShh = arrFileData(295)
            gdblTxtToil = arrFileData(296)
            gdblTxtPoil = arrFileData(297)
            gdblTxtdPoil = arrFileData(298)
            gblnChkOil0 = arrFileData(299)
            gblnChkOil1 = arrFileData(300)
            gdblTxtProp0 = arrFileData(301)
            gdblTxtProp1 = arrFileData(302)
            gintOptKeisiki = arrFileData(303)
            gintOptMotor = arrFileData(304)
            gintOptJacke = arrFileData(305)
            gintOptFrequency = arrFileData(306)
            gblnfrmDropPress = arrFileData(307)
            gblnfrmKtrq = arrFileData(308)
            gblnfrmMHSini = arrFileData(309)
            gblnfrmOil = arrFileData(310)
            gblnfrmOilCooler = arrFileData(311)
            gblnfrmOptionFactor = arrFileData(312)
            gblnfrmSuperHeat = arrFileData(313)
            gblnChkFactor = arrFileData(314)
            gstrModelIndi = arrFileData(315)
            gstrModelIndiL = arrFileData(316)

        End Sub

        ''' <summary>
        ''' Builds the project record in the layout ProjectToScreww reads. ReDim gives indices 0 to
        ''' 316, every slot starts as an empty string so unused slots such as 167 to 253 are written
        ''' as empty text, and then each global is stored, with numbers and flags converted to text
        ''' implicitly under Option Strict Off.
        ''' </summary>
        Public Sub ScrewwToProject(ByRef arrFileData() As String)

            ' ReDim without Preserve discards whatever array the caller passed in, so the caller
            ' gets a new 317-slot array back through ByRef.
            ReDim arrFileData(316)
            Dim i As Integer
            ' Each of the 317 slots is set to an empty string first, so slots not assigned below
            ' never hold Nothing.
            For i = 0 To arrFileData.Length - 1
                arrFileData(i) = String.Empty
            Next i
            arrFileData(0) = gdblTc
            arrFileData(1) = gdblTm
            arrFileData(2) = gdblTe
            arrFileData(3) = gdblSh
            arrFileData(4) = gdblSc
            arrFileData(5) = gdblShh
            arrFileData(6) = gdblShm
            arrFileData(7) = gdblScm
            arrFileData(8) = gdblShIn
            arrFileData(9) = gdblTs
            arrFileData(10) = gdblTsL
            arrFileData(11) = gdblTsH
            arrFileData(12) = gdblTd
            arrFileData(13) = gdblTdL
            arrFileData(14) = gdblTdH
            arrFileData(15) = gdblToil
            arrFileData(16) = gdbldPoil
            arrFileData(17) = gdblPd
            arrFileData(18) = gdblPm
            arrFileData(19) = gdblPs
            arrFileData(20) = gdblPe
            arrFileData(21) = gdblPc
            arrFileData(22) = gdblDrPs
            arrFileData(23) = gdblDrPd
            arrFileData(24) = gdblPoil
            arrFileData(25) = gdblKtrqPs
            arrFileData(26) = gdblKtrqPd
            arrFileData(27) = gdblKtrqPm
            arrFileData(28) = gdblLoIp
            arrFileData(29) = gdblLoIpH
            arrFileData(30) = gblnFlgPress
            arrFileData(31) = gblnFlgOptPort
            arrFileData(32) = gblnFlgOldR134a
            arrFileData(33) = gblnFlgOldR404AR507A
            arrFileData(34) = gdblRpm
            arrFileData(35) = gdblRpmL
            arrFileData(36) = gdblRpmInputH
            arrFileData(37) = gdblRpmInputL
            arrFileData(38) = gstrSpeedRegH
            arrFileData(39) = gstrSpeedRegL
            arrFileData(40) = gdblEv
            arrFileData(41) = gdblEVPH
            arrFileData(42) = gdblEVPL
            arrFileData(43) = gdblEv100
            arrFileData(44) = gdblEv100L
            arrFileData(45) = gdblKw
            arrFileData(46) = gdblKwPH
            arrFileData(47) = gdblKwPL
            arrFileData(48) = gdblKw134c
            arrFileData(49) = gdblRt
            arrFileData(50) = gdblRt134c
            arrFileData(51) = gdblOhr
            arrFileData(52) = gdblOhrH
            arrFileData(53) = gdblOhrL
            arrFileData(54) = gdblEhr
            arrFileData(55) = gdblLad
            arrFileData(56) = gdblLis
            arrFileData(57) = gdblLadH
            arrFileData(58) = gdblLisH
            arrFileData(59) = gdblLadL
            arrFileData(60) = gdblLisL
            arrFileData(61) = gdblSL
            arrFileData(62) = gdblJhr
            arrFileData(63) = gdblEad
            arrFileData(64) = gdblEis
            arrFileData(65) = gdblEadH
            arrFileData(66) = gdblEisH
            arrFileData(67) = gdblEadL
            arrFileData(68) = gdblEisL
            arrFileData(69) = gdblQvs
            arrFileData(70) = gdblQvd
            arrFileData(71) = gdblQvm
            arrFileData(72) = gdblQvmLsc
            arrFileData(73) = gdblQvmOcd
            arrFileData(74) = gdblQvmSl
            arrFileData(75) = gdblQvmJctd
            arrFileData(76) = gdblVth
            arrFileData(77) = gdblVthH
            arrFileData(78) = gdblVthL
            arrFileData(79) = gdblQla
            arrFileData(80) = gdblGh
            arrFileData(81) = gdblGl
            arrFileData(82) = gdblGm
            arrFileData(83) = gdblGmLsc
            arrFileData(84) = gdblGmOcd
            arrFileData(85) = gdblGmSl
            arrFileData(86) = gdblGmJctd
            arrFileData(87) = gdblGa
            arrFileData(88) = gdblGmFlash
            arrFileData(89) = gdblViNomi
            arrFileData(90) = gdblViNomiL
            arrFileData(91) = gdblQoilI
            arrFileData(92) = gdblQoilJ
            arrFileData(93) = gdblQoilF
            arrFileData(94) = gdblQoilT
            arrFileData(95) = gdblQoilTptb
            arrFileData(96) = gdblQoilMain
            arrFileData(97) = gdblQoilSide
            arrFileData(98) = gdblQoilIL
            arrFileData(99) = gdblQoilJL
            arrFileData(100) = gdblQoilFL
            arrFileData(101) = gdblQoilTL
            arrFileData(102) = gdblQoilTptbL
            arrFileData(103) = gdblQoilMainL
            arrFileData(104) = gdblQoilSideL
            arrFileData(105) = gdblSHoil
            arrFileData(106) = gdblDoil
            arrFileData(107) = gdblM_Flash
            arrFileData(108) = gdblM_FlashL
            arrFileData(109) = gdblQoilMSH
            arrFileData(110) = gdblQoilMSL
            arrFileData(111) = gstrRef
            arrFileData(112) = gintCycle
            ' A null option-port string is replaced by an empty string in the global itself, not
            ' only in the record, so the global is non-null after saving.
            If gstrOptPort Is Nothing Then
                gstrOptPort = String.Empty
            End If
            arrFileData(113) = gstrOptPort
            If gstrOptPortL Is Nothing Then
                gstrOptPortL = String.Empty
            End If
            arrFileData(114) = gstrOptPortL
            arrFileData(115) = gstrSeri
            arrFileData(116) = gstrSeriL
            arrFileData(117) = gdblOptVi_con
            arrFileData(118) = gdblOptVi_conL
            arrFileData(119) = gblnOptBooster
            arrFileData(120) = gblnOptBoosterL
            arrFileData(121) = gstrModel_name
            arrFileData(122) = gstrModelL_name
            arrFileData(123) = gstrFlgOldUDG
            arrFileData(124) = gstrFlgOldUDGL
            arrFileData(125) = gintFlgErrNum
            arrFileData(126) = gblnFlgErrGBL
            ' Slots 127 and 128 hold a fixed text that ProjectToScreww skips on load.
            arrFileData(127) = "userx"
            arrFileData(128) = "userx"
            arrFileData(129) = gblnFlgInjStop
            arrFileData(130) = gblnFlgInjStopL
            arrFileData(131) = gblnFlgRefRef
            arrFileData(132) = gblnFlgFsp
            arrFileData(133) = gstrFlgAnyVi
            arrFileData(134) = gstrFlgOil
            arrFileData(135) = gintFlgPN46
            arrFileData(136) = gstrFlgOCW
            arrFileData(137) = gstrFlgOCD
            arrFileData(138) = gstrFlgOCT
            arrFileData(139) = gstrFlgOCA
            arrFileData(140) = gstrFlgLgc
            arrFileData(141) = gstrFlgLsc
            arrFileData(142) = gstrFlgType
            arrFileData(143) = gstrFlgMotor
            arrFileData(144) = gstrFlgJacket
            arrFileData(145) = gstrFlgFreq
            arrFileData(146) = gstrFlgVol
            arrFileData(147) = gstrFlgCutRatioH
            arrFileData(148) = gdblEvFH
            arrFileData(149) = gdblEvFL
            arrFileData(150) = gdblBkwFH
            arrFileData(151) = gdblBkwFL
            arrFileData(152) = gdblInjFH
            arrFileData(153) = gdblInjFL
            arrFileData(154) = gdblJorFH
            arrFileData(155) = gdblJorFL
            arrFileData(156) = gintNumberH
            arrFileData(157) = gintNumberL
            arrFileData(158) = gstrEdition
            arrFileData(159) = gstrMycomwv
            arrFileData(160) = gstrUnitSystem
            ' As with the option ports, a null error string is replaced in the global before it is
            ' stored.
            If gstrErrString Is Nothing Then
                gstrErrString = String.Empty
            End If
            arrFileData(161) = gstrErrString
            arrFileData(162) = gblnFlgAquaWithWater
            arrFileData(163) = gstrFlgCutRatioL
            arrFileData(164) = gintRefpropFlg
            arrFileData(165) = gintRefpropVer
            arrFileData(166) = gintFlgJKport

            ' The menu and form block starts at 254, leaving 167 to 253 as the empty strings set
            ' above.
            arrFileData(254) = gintSMnuUnit
            arrFileData(255) = gblnFlgMnuBeep
            arrFileData(256) = gblnSMnuUSindi
            arrFileData(257) = gblnMnuInjStop
            arrFileData(258) = gblnMnuInjStopL
            arrFileData(259) = gintFlgMnuKtrq
            arrFileData(260) = gintFlgOptPres
            arrFileData(261) = gdblPres0
            arrFileData(262) = gdblPres1
            arrFileData(263) = gblnFlgSMnuSL
            arrFileData(264) = gblnFlgSMnuIntCooler
            arrFileData(265) = gblnFlgSMnuRef
            arrFileData(266) = gblnFlgSMnuRefprop
            arrFileData(267) = gblnFlgMnuOldR134a
            arrFileData(268) = gblnFlgMnuOldR404
            arrFileData(269) = gintFlgOptSh
            arrFileData(270) = gdblTxtSh
            arrFileData(271) = gdblFlgTxtDrPd  '2015.11.17
            arrFileData(272) = gdblFlgTxtDrPs  '2015.11.17
            arrFileData(273) = gblnFlgMnuPro
            arrFileData(274) = gblnFlgMnuProO
            arrFileData(275) = gblnFlgOilsup0
            arrFileData(276) = gblnFlgOilsup1
            arrFileData(277) = gintFlgMnuENA
            arrFileData(278) = gblnFlgMnuEv
            arrFileData(279) = gblnFlgMnuSEad
            arrFileData(280) = gblnFlgMnuSEis
            arrFileData(281) = gblnFlgSMnuRefpropB
            arrFileData(282) = gblnFlgMnuJKport
            arrFileData(283) = gdblTxtEvFH
            arrFileData(284) = gdblTxtBKWFH
            arrFileData(285) = gdblOilFactor0
            arrFileData(286) = gdblOilFactor1
            arrFileData(287) = gdblTxtEvFL
            arrFileData(288) = gdblTxtBKWFL
            arrFileData(289) = gdblOilFactor2
            arrFileData(290) = gdblOilFactor3
            arrFileData(291) = gblnFlgMnuOilsup
            arrFileData(292) = gblnFlgMnuKeisuu
            arrFileData(293) = gintOptOilCooler
            arrFileData(294) = gblnchkAquamizerWithWater
            arrFileData(295) = gdblTxtShh
            arrFileData(296) = gdblTxtToil
            arrFileData(297) = gdblTxtPoil
            arrFileData(298) = gdblTxtdPoil
            arrFileData(299) = gblnChkOil0
            arrFileData(300) = gblnChkOil1
            arrFileData(301) = gdblTxtProp0
            arrFileData(302) = gdblTxtProp1
            arrFileData(303) = gintOptKeisiki
            arrFileData(304) = gintOptMotor
            arrFileData(305) = gintOptJacke
            arrFileData(306) = gintOptFrequency
            arrFileData(307) = gblnfrmDropPress
            arrFileData(308) = gblnfrmKtrq
            arrFileData(309) = gblnfrmMHSini
            arrFileData(310) = gblnfrmOil
            arrFileData(311) = gblnfrmOilCooler
            arrFileData(312) = gblnfrmOptionFactor
            arrFileData(313) = gblnfrmSuperHeat
            arrFileData(314) = gblnChkFactor
            arrFileData(315) = gstrModelIndi
            arrFileData(316) = gstrModelIndiL

        End Sub

        ''' <summary>
        ''' Writes a name=value line for the user, company, project and area, followed by the
        ''' calculation globals in the same order as the project record up to gintFlgJKport.
        ''' FreeFile supplies an unused file number, which FileClose at the end releases.
        ''' </summary>
        Public Sub WriteLog(ByVal fileName As String)


            GetAppPath()

            Dim fileNumber As Short

            fileNumber = FreeFile()
            ' OpenMode.Output creates the file or replaces its existing content, so each call
            ' leaves only this run's lines.
            FileOpen(fileNumber, fileName, OpenMode.Output)

            PrintLine(fileNumber, "gstrUserName=" & gstrUserName)
            PrintLine(fileNumber, "gstrCompanyName=" & gstrCompanyName)
            PrintLine(fileNumber, "gstrProjectName=" & gstrProjectName)
            PrintLine(fileNumber, "gstrArea=" & gstrArea)
            PrintLine(fileNumber, "gdblTc=" & gdblTc)
            PrintLine(fileNumber, "gdblTm=" & gdblTm)
            PrintLine(fileNumber, "gdblTe=" & gdblTe)
            PrintLine(fileNumber, "gdblSh=" & gdblSh)
            PrintLine(fileNumber, "gdblSc=" & gdblSc)
            PrintLine(fileNumber, "gdblShh=" & gdblShh)
            PrintLine(fileNumber, "gdblShm=" & gdblShm)
            PrintLine(fileNumber, "gdblScm=" & gdblScm)
            PrintLine(fileNumber, "gdblShIn=" & gdblShIn)
            PrintLine(fileNumber, "gdblTs=" & gdblTs)
            PrintLine(fileNumber, "gdblTsL=" & gdblTsL)
            PrintLine(fileNumber, "gdblTsH=" & gdblTsH)
            PrintLine(fileNumber, "gdblTd=" & gdblTd)
            PrintLine(fileNumber, "gdblTdL=" & gdblTdL)
            PrintLine(fileNumber, "gdblTdH=" & gdblTdH)
            PrintLine(fileNumber, "gdblToil=" & gdblToil)
            PrintLine(fileNumber, "gdbldPoil=" & gdbldPoil)
            PrintLine(fileNumber, "gdblPd=" & gdblPd)
            PrintLine(fileNumber, "gdblPm=" & gdblPm)
            PrintLine(fileNumber, "gdblPs=" & gdblPs)
            PrintLine(fileNumber, "gdblPe=" & gdblPe)
            PrintLine(fileNumber, "gdblPc=" & gdblPc)
            PrintLine(fileNumber, "gdblDrPs=" & gdblDrPs)
            PrintLine(fileNumber, "gdblDrPd=" & gdblDrPd)
            PrintLine(fileNumber, "gdblPoil=" & gdblPoil)
            PrintLine(fileNumber, "gdblKtrqPs=" & gdblKtrqPs)
            PrintLine(fileNumber, "gdblKtrqPd=" & gdblKtrqPd)
            PrintLine(fileNumber, "gdblKtrqPm=" & gdblKtrqPm)
            PrintLine(fileNumber, "gdblLoIp=" & gdblLoIp)
            PrintLine(fileNumber, "gdblLoIpH=" & gdblLoIpH)
            PrintLine(fileNumber, "gblnFlgPress=" & gblnFlgPress)
            PrintLine(fileNumber, "gblnFlgOptPort=" & gblnFlgOptPort)
            PrintLine(fileNumber, "gblnFlgOldR134a=" & gblnFlgOldR134a)
            PrintLine(fileNumber, "gblnFlgOldR404AR507A=" & gblnFlgOldR404AR507A)
            PrintLine(fileNumber, "gdblRpm=" & gdblRpm)
            PrintLine(fileNumber, "gdblRpmL=" & gdblRpmL)
            PrintLine(fileNumber, "gdblRpmInputH=" & gdblRpmInputH)
            PrintLine(fileNumber, "gdblRpmInputL=" & gdblRpmInputL)
            PrintLine(fileNumber, "gstrSpeedRegH=" & gstrSpeedRegH)
            PrintLine(fileNumber, "gstrSpeedRegL=" & gstrSpeedRegL)
            PrintLine(fileNumber, "gdblEv=" & gdblEv)
            PrintLine(fileNumber, "gdblEVPH=" & gdblEVPH)
            PrintLine(fileNumber, "gdblEVPL=" & gdblEVPL)
            PrintLine(fileNumber, "gdblEv100=" & gdblEv100)
            PrintLine(fileNumber, "gdblEv100L=" & gdblEv100L)
            PrintLine(fileNumber, "gdblKw=" & gdblKw)
            PrintLine(fileNumber, "gdblKwPH=" & gdblKwPH)
            PrintLine(fileNumber, "gdblKwPL=" & gdblKwPL)
            PrintLine(fileNumber, "gdblKw134c=" & gdblKw134c)
            PrintLine(fileNumber, "gdblRt=" & gdblRt)
            PrintLine(fileNumber, "gdblRt134c=" & gdblRt134c)
            PrintLine(fileNumber, "gdblOhr=" & gdblOhr)
            PrintLine(fileNumber, "gdblOhrH=" & gdblOhrH)
            PrintLine(fileNumber, "gdblOhrL=" & gdblOhrL)
            PrintLine(fileNumber, "gdblEhr=" & gdblEhr)
            PrintLine(fileNumber, "gdblLad=" & gdblLad)
            PrintLine(fileNumber, "gdblLis=" & gdblLis)
            PrintLine(fileNumber, "gdblLadH=" & gdblLadH)
            PrintLine(fileNumber, "gdblLisH=" & gdblLisH)
            PrintLine(fileNumber, "gdblLadL=" & gdblLadL)
            PrintLine(fileNumber, "gdblLisL=" & gdblLisL)
            PrintLine(fileNumber, "gdblSL=" & gdblSL)
            PrintLine(fileNumber, "gdblJhr=" & gdblJhr)
            PrintLine(fileNumber, "gdblEad=" & gdblEad)
            PrintLine(fileNumber, "gdblEis=" & gdblEis)
            PrintLine(fileNumber, "gdblEadH=" & gdblEadH)
            PrintLine(fileNumber, "gdblEisH=" & gdblEisH)
            PrintLine(fileNumber, "gdblEadL=" & gdblEadL)
            PrintLine(fileNumber, "gdblEisL=" & gdblEisL)
            PrintLine(fileNumber, "gdblQvs=" & gdblQvs)
            PrintLine(fileNumber, "gdblQvd=" & gdblQvd)
            PrintLine(fileNumber, "gdblQvm=" & gdblQvm)
            PrintLine(fileNumber, "gdblQvmLsc=" & gdblQvmLsc)
            PrintLine(fileNumber, "gdblQvmOcd=" & gdblQvmOcd)
            PrintLine(fileNumber, "gdblQvmSl=" & gdblQvmSl)
            PrintLine(fileNumber, "gdblQvmJctd=" & gdblQvmJctd)
            PrintLine(fileNumber, "gdblVth=" & gdblVth)
            PrintLine(fileNumber, "gdblVthH=" & gdblVthH)
            PrintLine(fileNumber, "gdblVthL=" & gdblVthL)
            PrintLine(fileNumber, "gdblQla=" & gdblQla)
            PrintLine(fileNumber, "gdblGh=" & gdblGh)
            PrintLine(fileNumber, "gdblGl=" & gdblGl)
            PrintLine(fileNumber, "gdblGm=" & gdblGm)
            PrintLine(fileNumber, "gdblGmLsc=" & gdblGmLsc)
            PrintLine(fileNumber, "gdblGmOcd=" & gdblGmOcd)
            PrintLine(fileNumber, "gdblGmSl=" & gdblGmSl)
            PrintLine(fileNumber, "gdblGmJctd=" & gdblGmJctd)
            PrintLine(fileNumber, "gdblGa=" & gdblGa)
            PrintLine(fileNumber, "gdblGmFlash=" & gdblGmFlash)
            PrintLine(fileNumber, "gdblViNomi=" & gdblViNomi)
            PrintLine(fileNumber, "gdblViNomiL=" & gdblViNomiL)
            PrintLine(fileNumber, "gdblQoilI =" & gdblQoilI)
            PrintLine(fileNumber, "gdblQoilJ=" & gdblQoilJ)
            PrintLine(fileNumber, "gdblQoilF=" & gdblQoilF)
            PrintLine(fileNumber, "gdblQoilT=" & gdblQoilT)
            PrintLine(fileNumber, "gdblQoilTptb=" & gdblQoilTptb)
            PrintLine(fileNumber, "gdblQoilMain=" & gdblQoilMain)
            PrintLine(fileNumber, "gdblQoilSide=" & gdblQoilSide)
            PrintLine(fileNumber, "gdblQoilIL=" & gdblQoilIL)
            PrintLine(fileNumber, "gdblQoilJL=" & gdblQoilJL)
            PrintLine(fileNumber, "gdblQoilFL=" & gdblQoilFL)
            PrintLine(fileNumber, "gdblQoilTL=" & gdblQoilTL)
            PrintLine(fileNumber, "gdblQoilTptbL=" & gdblQoilTptbL)
            PrintLine(fileNumber, "gdblQoilMainL=" & gdblQoilMainL)
            PrintLine(fileNumber, "gdblQoilSideL=" & gdblQoilSideL)
            PrintLine(fileNumber, "gdblSHoil=" & gdblSHoil)
            PrintLine(fileNumber, "gdblDoil=" & gdblDoil)
            PrintLine(fileNumber, "gdblM_Flash=" & gdblM_Flash)
            PrintLine(fileNumber, "gdblM_FlashL=" & gdblM_FlashL)
            PrintLine(fileNumber, "gdblQoilMSH=" & gdblQoilMSH)
            PrintLine(fileNumber, "gdblQoilMSL=" & gdblQoilMSL)
            PrintLine(fileNumber, "gstrRef=" & gstrRef)
            PrintLine(fileNumber, "gintCycle=" & gintCycle)
            PrintLine(fileNumber, "gstrOptPort=" & gstrOptPort)
            PrintLine(fileNumber, "gstrOptPortL=" & gstrOptPortL)
            PrintLine(fileNumber, "gstrSeri=" & gstrSeri)
            PrintLine(fileNumber, "gstrSeriL=" & gstrSeriL)
            PrintLine(fileNumber, "gdblOptVi_con=" & gdblOptVi_con)
            PrintLine(fileNumber, "gdblOptVi_conL=" & gdblOptVi_conL)
            PrintLine(fileNumber, "gblnOptBooster=" & gblnOptBooster)
            PrintLine(fileNumber, "gblnOptBoosterL=" & gblnOptBoosterL)
            PrintLine(fileNumber, "gstrModel_name=" & gstrModel_name)
            PrintLine(fileNumber, "gstrModelL_name=" & gstrModelL_name)
            PrintLine(fileNumber, "gstrFlgOldUDG=" & gstrFlgOldUDG)
            PrintLine(fileNumber, "gstrFlgOldUDGL=" & gstrFlgOldUDGL)
            PrintLine(fileNumber, "gintFlgErrNum=" & gintFlgErrNum)
            PrintLine(fileNumber, "gblnFlgErrGBL=" & gblnFlgErrGBL)
            ' These two lines stand for slots 127 and 128 of the project record and carry no
            ' global value.
            PrintLine(fileNumber, "=userx")
            PrintLine(fileNumber, "=userx")
            PrintLine(fileNumber, "gblnFlgInjStop =" & gblnFlgInjStop)
            PrintLine(fileNumber, "gblnFlgInjStopL=" & gblnFlgInjStopL)
            PrintLine(fileNumber, "gblnFlgRefRef=" & gblnFlgRefRef)
            PrintLine(fileNumber, "gblnFlgFsp=" & gblnFlgFsp)
            PrintLine(fileNumber, "gstrFlgAnyVi=" & gstrFlgAnyVi)
            PrintLine(fileNumber, "gstrFlgOil=" & gstrFlgOil)
            PrintLine(fileNumber, "gintFlgPN46=" & gintFlgPN46)
            PrintLine(fileNumber, "gstrFlgOCW=" & gstrFlgOCW)
            PrintLine(fileNumber, "gstrFlgOCD=" & gstrFlgOCD)
            PrintLine(fileNumber, "gstrFlgOCT=" & gstrFlgOCT)
            PrintLine(fileNumber, "gstrFlgOCA=" & gstrFlgOCA)
            PrintLine(fileNumber, "gstrFlgLgc=" & gstrFlgLgc)
            PrintLine(fileNumber, "gstrFlgLsc=" & gstrFlgLsc)
            PrintLine(fileNumber, "gstrFlgType=" & gstrFlgType)
            PrintLine(fileNumber, "gstrFlgMotor=" & gstrFlgMotor)
            PrintLine(fileNumber, "gstrFlgJacket=" & gstrFlgJacket)
            PrintLine(fileNumber, "gstrFlgFreq=" & gstrFlgFreq)
            PrintLine(fileNumber, "gstrFlgVol=" & gstrFlgVol)
            PrintLine(fileNumber, "gstrFlgCutRatioH=" & gstrFlgCutRatioH)
            PrintLine(fileNumber, "gdblEvFH=" & gdblEvFH)
            PrintLine(fileNumber, "gdblEvFL=" & gdblEvFL)
            PrintLine(fileNumber, "gdblBkwFH=" & gdblBkwFH)
            PrintLine(fileNumber, "gdblBkwFL=" & gdblBkwFL)
            PrintLine(fileNumber, "gdblInjFH=" & gdblInjFH)
            PrintLine(fileNumber, "gdblInjFL=" & gdblInjFL)
            PrintLine(fileNumber, "gdblJorFH=" & gdblJorFH)
            PrintLine(fileNumber, "gdblJorFL=" & gdblJorFL)
            PrintLine(fileNumber, "gintNumberH=" & gintNumberH)
            PrintLine(fileNumber, "gintNumberL=" & gintNumberL)
            PrintLine(fileNumber, "gstrEdition=" & gstrEdition)
            PrintLine(fileNumber, "gstrMycomwv=" & gstrMycomwv)
            PrintLine(fileNumber, "gstrUnitSystem=" & gstrUnitSystem)
            ' A null error string concatenates as empty, so the line ends right after the equals
            ' sign.
            PrintLine(fileNumber, "gstrErrString=" & CStr(gstrErrString))
            PrintLine(fileNumber, "gblnFlgAquaWithWater=" & gblnFlgAquaWithWater)
            PrintLine(fileNumber, "gstrFlgCutRatioL=" & gstrFlgCutRatioL)
            PrintLine(fileNumber, "gintRefpropFlg=" & gintRefpropFlg)
            PrintLine(fileNumber, "gintRefpropVer=" & gintRefpropVer)
            PrintLine(fileNumber, "gintFlgJKport=" & gintFlgJKport)

            ' Closing writes out the remaining lines and frees the number obtained from FreeFile
            ' for later file operations.
            FileClose(fileNumber)

        End Sub

    End Module
End Namespace
