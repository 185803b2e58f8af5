' Stand-in for the outside library ATLRar1071 (the reciprocating compressor engine, not available here):
' an invented plain series catalogue and simple compressor thermodynamics on ATLRefcat913.RefProps.
' Units as the program: °C, kgf/cm2 abs, kcal/h, kW, m3/h, kg/h, kgf·m, kgf·m2.
Imports System.Globalization
Imports ATLRefcat913.RefProps
Namespace ATLRar1071
    ''' <summary>series catalogue shared by Rar1 to Rar5</summary>
    Friend Module RarData
        ' 記号, ボア mm, ストローク mm, 最低・最高回転数 min-1, 最高吐出圧力 kgf/cm2A, 1気筒当たり最大軸動力 kW,
        ' 単段の気筒数, 二段の気筒記号 (上位の桁 = 低段, 下1桁 = 高段)
        Private ReadOnly Table() As String = {
            "K 95 76 600 1800 20 12 2/4/6/8/12 -", "HK 95 76 600 1800 26 12 4/6/8/12 -",
            "HS 95 76 800 2000 20 14 4/6/8 -", "A 130 100 500 1200 20 22 2/4/6/8 42/62",
            "B 160 130 400 1000 20 40 4/6/8/12 42/62/124", "C 100 80 500 1500 20 12 4/6/8 62",
            "L 115 90 500 1500 20 18 4/6/8 -", "M 85 65 600 1800 20 8 2/4/6/8 62",
            "WA 130 100 500 1200 22 22 2/4/6/8 42/62", "WB 160 130 400 1000 22 40 4/6/8/12 42/62/124",
            "WBH 160 130 400 1000 27 40 4/6/8 42/62", "WBL 160 130 400 1000 20 40 4/6/8 -",
            "WJ 120 90 500 1200 20 18 4/6/8 -", "HT 50 40 1000 1800 140 8 2/4 -",
            "SF 130 100 500 1200 20 22 - 42/62", "SFW 130 100 500 1200 22 22 - 42/62",
            "SFX 160 130 400 1000 22 40 - 42/62/124"}
        ' 画面ごとのシリーズ一覧 (新機種 | 旧機種)
        Friend ReadOnly ResinSeries() As String = {"K", "HK", "A", "B", "L", "M", "WA", "WB", "WBH", "WBL", "HS", "HT", "|", "C", "WJ"}
        Friend ReadOnly RecomSeries() As String = {"A", "B", "WA", "WB", "WBH", "SF", "SFW", "SFX", "|", "C", "M"}
        Friend ReadOnly ResepaSeries() As String = {"K", "HK", "A", "B", "L", "WA", "WB", "WBH", "WBL", "HS", "|", "C", "WJ"}
        ' 標準冷媒 | 参考冷媒
        Friend ReadOnly Refs() As String = {"AMMONIA", "R22", "R134a", "R404A", "R507A", "R407C", "R410A", "R23", "CO2", "|", "R407F", "PROPANE"}

        Friend Class SeriesSpec
            Public Bore, Stroke, RpmMin, RpmMax, PdMax, KwCyl As Double
            Public Cyls(), CompCyls() As String
        End Class

        Friend Function FindSeries(ByVal strSeri As String) As SeriesSpec
            For Each strLine As String In Table
                Dim v() As String = strLine.Split(" "c)
                If v(0) = Trim(strSeri & "") Then
                    Dim sp As New SeriesSpec
                    sp.Bore = Val(v(1)) : sp.Stroke = Val(v(2)) : sp.RpmMin = Val(v(3)) : sp.RpmMax = Val(v(4))
                    sp.PdMax = Val(v(5)) : sp.KwCyl = Val(v(6))
                    sp.Cyls = If(v(7) = "-", New String() {}, v(7).Split("/"c))
                    sp.CompCyls = If(v(8) = "-", New String() {}, v(8).Split("/"c))
                    Return sp
                End If
            Next
            Return Nothing
        End Function

        ' 一覧の項目: 0 で件数, 1..n で項目。flgAll = 0 なら "|" より前だけ
        Friend Sub ListEntry(ByVal astrList() As String, ByVal flgAll As Short, ByVal intIdx As Short, ByRef strEntry As String)
            Dim lst As New List(Of String)
            For Each s As String In astrList
                If s = "|" Then
                    If flgAll = 0 Then Exit For
                Else
                    lst.Add(s)
                End If
            Next
            If intIdx = 0 Then strEntry = CStr(lst.Count) Else If intIdx <= lst.Count Then strEntry = lst(intIdx - 1) Else strEntry = ""
        End Sub

        ' 気筒記号を低段・高段の気筒数に分ける (62 → 6 と 2, 単段の 6 → 6 と 0)
        Friend Sub SplitCyl(ByVal intCyl As Short, ByRef intLow As Short, ByRef intHigh As Short)
            If intCyl >= 20 Then intLow = intCyl \ 10 : intHigh = intCyl Mod 10 Else intLow = intCyl : intHigh = 0
        End Sub

        Friend Function CylCount(ByVal intCyl As Short) As Short
            Dim intLow, intHigh As Short
            SplitCyl(intCyl, intLow, intHigh)
            Return intLow + intHigh
        End Function

        ' 押しのけ量 m3/h
        Friend Function Displacement(ByVal sp As SeriesSpec, ByVal intCyl As Double, ByVal dblRpm As Double, ByVal dblLoad As Double) As Double
            Return Math.PI / 4 * (sp.Bore / 1000) ^ 2 * sp.Stroke / 1000 * intCyl * dblRpm * 60 * dblLoad / 100
        End Function

        Friend Function ModelName(ByVal intCyl As Short, ByVal strSeri As String, ByVal flgBooster As Short) As String
            Return CStr(intCyl) & Trim(strSeri & "") & If(flgBooster <> 0, "-B", "")
        End Function

        Friend Function IsStandardRef(ByVal strRef As String) As Boolean
            Return Array.IndexOf(Refs, strRef) >= 0 And Array.IndexOf(Refs, strRef) < Array.IndexOf(Refs, "|")
        End Function
    End Module

    ''' <summary>計算: 単段 tandan, 単機二段 CompNidan, 組合せ二段 SepaNidan。Inouts の入力は触らず, 出力欄だけ書く</summary>
    Public Class Rar1
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' 1段の圧縮: 吸入 (T1, P1) から P2 まで, 押しのけ量 Vth m3/h
        Private Sub Stage(ByVal strRef As String, ByVal dblVth As Double, ByVal dblT1 As Double, ByVal dblP1 As Double, ByVal dblP2 As Double,
                          ByVal dblEvCoeff As Double, ByRef dblEv As Double, ByRef dblG As Double, ByRef dblKw As Double, ByRef dblT2 As Double)
            Dim r As Double = dblP2 / dblP1
            ' 隙間容積の再膨張と漏れ・加熱の損失 (圧力比 20 ほどで 0)
            dblEv = (1 - 0.05 * (r ^ (1 / Kappa(strRef, dblT1)) - 1) - 0.03 * (r - 1)) * dblEvCoeff
            dblG = dblVth * dblEv / SpecificVolume(strRef, dblT1, dblP1)
            ' 断熱効率 × 機械効率
            dblKw = dblG * IsentropicWork(strRef, dblT1, dblP1, dblP2) / (Math.Max(0.5, 0.85 - 0.02 * (r - 2)) * 0.9) / 860
            dblT2 = DischargeTemp(strRef, dblT1, dblP1, dblP2)
        End Sub

        ' 液エンタルピー; 臨界温度を超える (CO2 ガスクーラ出口) ときは臨界直下から延ばす
        Private Function LiquidH(ByVal strRef As String, ByVal dblT As Double) As Double
            Dim dblTop As Double = CriticalTemp(strRef) - 1
            Return LiquidEnthalpy(strRef, Math.Min(dblT, dblTop)) + Math.Max(0, dblT - dblTop) * 0.8
        End Function

        ' 入力の確認: 計算できない理由, 計算できれば ""
        Private Function Check(ByVal strRef As String, ByVal sp As SeriesSpec, ByVal dblCyl As Double, ByVal dblRpm As Double, ByVal dblPs As Double, ByVal dblPd As Double) As String
            If Not Known(strRef) Then Return "refrigerant " & strRef
            If sp Is Nothing Or dblCyl <= 0 Or dblRpm <= 0 Then Return "model"
            If dblPs <= 0 Or dblPd <= dblPs Then Return "Pd <= Ps"
            Return ""
        End Function

        ' 異常欄 84-86 を書き, 計算できなければ True
        Private Function Fail(ByVal v() As Object, ByVal strWhy As String) As Boolean
            v(84) = If(strWhy = "", -1, 0)
            v(85) = If(strWhy = "", "", "計算できません (calculation impossible): " & strWhy)
            v(86) = strWhy <> ""
            Return strWhy <> ""
        End Function

        ' 起動トルク kgf·m (77-82) と GD2 kgf·m2
        Private Sub TorqueGD2(ByVal v() As Object, ByVal sp As SeriesSpec, ByVal intCyl As Short, ByVal dblKw As Double, ByVal dblRpm As Double, ByVal flgFly As Object, ByVal strFly As Object, ByVal intGD2 As Short)
            Dim dblT0 As Double = 974 * dblKw / dblRpm
            Dim adblRatio() As Double = {1, 1.5, 0.3, 0.5, 0.2, 0.1}
            For i As Integer = 0 To 5
                v(77 + i) = CSng(dblT0 * adblRatio(i))
            Next
            Dim dblGD2 As Double = 0.004 * CylCount(intCyl) * (sp.Bore / 10) ^ 2 * sp.Stroke / 100
            ' フライホイール "D406 C-6" など: 直径 mm の円板
            If CDbl(flgFly) <> 0 And Left(strFly & "", 1) = "D" Then dblGD2 = dblGD2 + 300 * (Val(Mid(strFly, 2)) / 1000) ^ 5
            v(intGD2) = CSng(dblGD2)
        End Sub

        Public Sub tandan(ByRef Inouts() As Object)
            Dim v() As Object = Inouts
            Dim strRef As String = v(1), sp As SeriesSpec = FindSeries(v(3))
            Dim dblRpm As Double = v(9), dblPe As Double = v(26)
            Dim dblPs As Double = dblPe - v(27), dblPd As Double = v(25) + v(28)
            v(11) = ModelName(v(5), v(3), v(51))
            If Fail(v, Check(strRef, sp, v(5), dblRpm, dblPs, dblPd)) Then Exit Sub
            ' 超臨界なら 15 はガスクーラ出口温度, それ以外は凝縮温度
            Dim dblT3 As Double = If(CBool(v(101)), v(15), v(15) - v(21))
            Dim dblTs As Double = v(16) + v(17)
            Dim dblVth As Double = Displacement(sp, v(5), dblRpm, v(7))
            Dim dblEv, dblG, dblKw, dblTd As Double
            Stage(strRef, dblVth, dblTs, dblPs, dblPd, v(13), dblEv, dblG, dblKw, dblTd)
            If dblEv <= 0 Then
                Fail(v, "Ev <= 0")
                Exit Sub
            End If
            dblKw = dblKw * v(14)
            Dim dblRT As Double = dblG * (VaporEnthalpy(strRef, v(16) + v(18), dblPe) - LiquidH(strRef, dblT3))
            Dim dblW As Double = dblKw * 860, dblOHR As Double = 0.15 * dblW, dblJHR As Double = 0.1 * dblW
            Dim dblQmd As Double = dblG
            If CDbl(v(46)) <> 0 Then dblQmd = dblG + dblOHR / (VaporEnthalpy(strRef, dblT3, dblPd) - LiquidH(strRef, dblT3))
            Dim dblRTh As Double = dblRT + dblW - dblOHR - dblJHR
            v(31) = CSng(dblTd) : v(32) = CSng(dblTs) : v(34) = CSng(dblPs) : v(36) = CSng(dblPd)
            v(37) = CSng(dblVth) : v(39) = CSng(dblRT) : v(40) = CSng(dblKw) : v(42) = CSng(dblEv)
            v(58) = CSng(dblOHR) : v(60) = CSng(dblG)
            v(68) = CSng(dblVth * dblEv) : v(70) = CSng(dblG * SpecificVolume(strRef, dblTd, dblPd))
            v(76) = CSng(dblRT / dblW) : v(89) = CSng(dblQmd) : v(90) = CSng(dblJHR)
            v(91) = CSng(dblVth * 0.0005) : v(98) = CSng(dblRTh) : v(99) = CSng(dblRTh / dblW)
            v(100) = CSng((dblRT + dblRTh) / dblW) : v(105) = CSng(20)
            TorqueGD2(v, sp, v(5), dblKw, dblRpm, v(103), v(104), 92)
        End Sub

        Public Sub CompNidan(ByRef Inouts() As Object)
            Dim v() As Object = Inouts
            Dim sp As SeriesSpec = FindSeries(v(3))
            Dim intLow, intHigh As Short
            SplitCyl(v(5), intLow, intHigh)
            v(11) = ModelName(v(5), v(3), 0)
            If Fail(v, Check(v(1), sp, intHigh, v(9), v(26) - v(27), v(25) + v(28))) Then Exit Sub
            Dim dblW As Double = TwoStage(v, Displacement(sp, intHigh, v(9), v(7)), Displacement(sp, intLow, v(9), v(7)), 1)
            If dblW = 0 Then Exit Sub
            Dim dblOHR As Double = 0.15 * dblW, dblJHR As Double = 0.1 * dblW
            Dim dblRTh As Double = CDbl(v(39)) + CDbl(v(55)) + dblW - dblOHR - dblJHR
            v(58) = CSng(dblOHR) : v(89) = CSng(dblJHR) : v(91) = CSng((CDbl(v(37)) + CDbl(v(38))) * 0.0005)
            v(95) = CSng(20) : v(96) = CSng(dblRTh) : v(97) = CSng(dblRTh / dblW) : v(98) = CSng((CDbl(v(39)) + dblRTh) / dblW)
            DxOilCooler(v, v(46), dblOHR, 65, 73)
            TorqueGD2(v, sp, v(5), dblW / 860, v(9), v(93), v(94), 92)
        End Sub

        Public Sub SepaNidan(ByRef Inouts() As Object)
            Dim v() As Object = Inouts
            Dim spH As SeriesSpec = FindSeries(v(3)), spL As SeriesSpec = FindSeries(v(4))
            v(11) = ModelName(v(5), v(3), 0) : v(12) = ModelName(v(6), v(4), v(51))
            If spH Is Nothing Then spL = Nothing
            If Fail(v, Check(v(1), spL, Math.Min(CDbl(v(5)), CDbl(v(6))), Math.Min(CDbl(v(9)), CDbl(v(10))), v(26) - v(27), v(25) + v(28))) Then Exit Sub
            Dim dblW As Double = TwoStage(v, Displacement(spH, v(5), v(9), v(7)), Displacement(spL, v(6), v(10), v(8)), 2)
            If dblW = 0 Then Exit Sub
            Dim dblWH As Double = CDbl(v(40)) * 860, dblWL As Double = CDbl(v(41)) * 860
            Dim dblRTh As Double = CDbl(v(39)) + CDbl(v(55)) + 0.75 * dblW
            v(58) = CSng(0.15 * dblWH) : v(59) = CSng(0.15 * dblWL) : v(89) = CSng(0.1 * dblWH) : v(90) = CSng(0.1 * dblWL)
            v(91) = CSng(CDbl(v(37)) * 0.0005) : v(92) = CSng(CDbl(v(38)) * 0.0005) : v(93) = CSng(20) : v(94) = CSng(20)
            v(95) = CSng(dblRTh) : v(96) = CSng(dblRTh / dblW) : v(97) = CSng((CDbl(v(39)) + dblRTh) / dblW)
            DxOilCooler(v, v(47), 0.15 * dblWH, 65, 73)
            DxOilCooler(v, v(48), 0.15 * dblWL, 66, 74)
        End Sub

        ' 直膨オイルクーラの冷媒量 (中間圧で蒸発): 質量流量 → intG, 体積流量 → intQv
        Private Sub DxOilCooler(ByVal v() As Object, ByVal flgDX As Object, ByVal dblOHR As Double, ByVal intG As Integer, ByVal intQv As Integer)
            If CDbl(flgDX) = 0 Then v(intG) = CSng(0) : v(intQv) = CSng(0) : Exit Sub
            Dim strRef As String = v(1), dblTm As Double = v(22), dblPm As Double = v(35)
            Dim dblG As Double = dblOHR / (VaporEnthalpy(strRef, dblTm, dblPm) - LiquidH(strRef, v(15) - v(21)))
            v(intG) = CSng(dblG) : v(intQv) = CSng(dblG * SpecificVolume(strRef, dblTm, dblPm))
        End Sub

        ' 二段圧縮の共通部分: 中間圧 Pm を低段と高段の質量収支から二分法で求め, 結果を書いて軸動力計 (kcal/h) を返す。
        ' intKw = 1 なら軸動力を 40 に合計, 2 なら 40 (高段) と 41 (低段) に分ける。成り立たなければ 52 = 0 で 0 を返す
        Private Function TwoStage(ByVal v() As Object, ByVal dblVH As Double, ByVal dblVL As Double, ByVal intKw As Integer) As Double
            Dim strRef As String = v(1)
            Dim dblPe As Double = v(26), dblPs As Double = dblPe - v(27), dblPd As Double = v(25) + v(28)
            Dim dblTs As Double = v(16) + v(17), dblT3 As Double = v(15) - v(21), dblH3 As Double = LiquidH(strRef, dblT3)
            Dim dblShm As Double = v(19), dblScm As Double = v(20), dblCSL As Double = v(29)
            Dim blnIC As Boolean = CDbl(v(53)) <> 0, blnGC As Boolean = CDbl(v(54)) <> 0
            Dim dblLo As Double = Math.Log(dblPs), dblHi As Double = Math.Log(dblPd)
            Dim dblPm, dblTm, dblEvL, dblGL, dblKwL, dblT2L, dblEvH, dblGH, dblKwH, dblT2, dblT2S, dblHLow, dblHVm, dblGmIc, dblGmGc, dblGmSL, dblCap As Double
            For i As Integer = 1 To 40
                dblPm = Math.Exp((dblLo + dblHi) / 2)
                dblTm = SatTemp(strRef, dblPm)
                Stage(strRef, dblVL, dblTs, dblPs, dblPm, v(13), dblEvL, dblGL, dblKwL, dblT2L)
                dblHVm = VaporEnthalpy(strRef, dblTm + dblShm, dblPm)
                ' 中間冷却器: 液を Tm + Scm まで過冷却; 中間ガス冷却器: 低段吐出ガスを Tm + Shm まで冷却
                dblHLow = If(blnIC, LiquidH(strRef, dblTm + dblScm), dblH3)
                dblGmIc = dblGL * (dblH3 - dblHLow) / (dblHVm - dblH3)
                dblGmGc = If(blnGC, dblGL * (VaporEnthalpy(strRef, dblT2L, dblPm) - dblHVm) / (dblHVm - dblH3), 0)
                dblGmSL = dblCSL / (dblHVm - dblH3)
                dblGH = dblGL + dblGmIc + dblGmGc + dblGmSL
                dblT2S = If(blnGC, dblTm + dblShm, (dblGL * dblT2L + (dblGH - dblGL) * (dblTm + dblShm)) / dblGH)
                Stage(strRef, dblVH, dblT2S, dblPm, dblPd, v(13), dblEvH, dblCap, dblKwH, dblT2)
                If dblCap > dblGH Then dblHi = Math.Log(dblPm) Else dblLo = Math.Log(dblPm)
            Next
            ' 収支が取れない, または中間冷却器で過冷却できない
            If dblEvL <= 0 Or dblEvH <= 0 Or Math.Abs(dblCap - dblGH) > 0.01 * dblGH Or (blnIC And dblTm + dblScm >= dblT3) Then
                v(52) = CShort(0)
                Return 0
            End If
            Dim dblKwCoeff As Double = v(14), dblVm As Double = SpecificVolume(strRef, dblTm + dblShm, dblPm)
            Dim dblRT As Double = dblGL * (VaporEnthalpy(strRef, v(16) + v(18), dblPe) - dblHLow)
            dblGH = dblCap
            v(52) = CShort(-1) : v(22) = CSng(dblTm)
            v(30) = CSng(dblT2S) : v(31) = CSng(dblT2) : v(32) = CSng(dblTs) : v(33) = CSng(dblT2L)
            v(34) = CSng(dblPs) : v(35) = CSng(dblPm) : v(36) = CSng(dblPd) : v(37) = CSng(dblVH) : v(38) = CSng(dblVL)
            v(39) = CSng(dblRT) : v(42) = CSng(dblEvH) : v(43) = CSng(dblEvL)
            If intKw = 1 Then v(40) = CSng((dblKwL + dblKwH) * dblKwCoeff) Else v(40) = CSng(dblKwH * dblKwCoeff) : v(41) = CSng(dblKwL * dblKwCoeff)
            v(55) = CSng(dblCSL) : v(56) = CSng(dblGmIc * (dblHVm - dblH3)) : v(57) = CSng(dblGmGc * (dblHVm - dblH3))
            v(60) = CSng(dblGL) : v(61) = CSng(dblGH - dblGL) : v(62) = CSng(dblGH)
            v(63) = CSng(dblGmIc) : v(64) = CSng(dblGmGc) : v(67) = CSng(dblGmSL)
            v(68) = CSng(dblVL * dblEvL) : v(69) = CSng(dblVH * dblEvH) : v(70) = CSng(dblGH * SpecificVolume(strRef, dblT2, dblPd))
            v(71) = CSng(dblGmIc * dblVm) : v(72) = CSng(dblGmGc * dblVm) : v(75) = CSng(dblGmSL * dblVm)
            v(76) = CSng(dblRT / ((dblKwL + dblKwH) * dblKwCoeff * 860))
            Return (dblKwL + dblKwH) * dblKwCoeff * 860
        End Function
    End Class

    ''' <summary>使用範囲の判定: 範囲外なら intFlag = 0 とし, 値を限界値に直す。範囲内なら -1</summary>
    Public Class Rar2
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' sngRefValue: Tdmin では吐出圧力の飽和温度, 10000 は指定なし
        Public Sub RcCompLimitChk(ByVal strItem As String, ByRef intFlag As Short, ByRef sngValue As Single, ByVal strRef As String, ByVal strSeri As String,
                                  ByVal intCyl As Short, ByVal intCor2 As Short, Optional ByVal sngRefValue As Single = 10000)
            Dim sp As SeriesSpec = FindSeries(strSeri)
            Dim dblLo As Double = Double.MinValue, dblHi As Double = Double.MaxValue
            intFlag = -1
            If sp Is Nothing Then Exit Sub
            Select Case strItem
                Case "Rpm" : dblLo = sp.RpmMin : dblHi = sp.RpmMax
                Case "Belt" : dblHi = 0.85 * sp.RpmMax
                Case "Pump" : dblLo = sp.RpmMin + 0.1 * (sp.RpmMax - sp.RpmMin)
                Case "Kw" : dblHi = sp.KwCyl * CylCount(intCyl)
                Case "KwBelt" : dblHi = 0.8 * sp.KwCyl * CylCount(intCyl)
                Case "Pd" : dblHi = sp.PdMax
                Case "Ps", "Pm" : dblLo = 0.25 : dblHi = 0.4 * sp.PdMax
                Case "Head" : dblHi = 0.3 * sp.PdMax
                Case "BB" : dblLo = 0.8
                Case "Pd/Ps" : dblHi = 10
                Case "Pd-Ps" : dblHi = 0.85 * sp.PdMax
                Case "Tc" : dblHi = 70
                Case "Te" : dblLo = -70 : dblHi = 20
                Case "TeSFW" : dblLo = If(strSeri = "SFW", -50, -70)
                Case "TsMin" : dblLo = -65
                Case "Td" : dblHi = 150
                Case "Tdmin" : If sngRefValue <> 10000 Then dblLo = sngRefValue + 5
            End Select
            If sngValue < dblLo Then sngValue = dblLo : intFlag = 0
            If sngValue > dblHi Then sngValue = dblHi : intFlag = 0
        End Sub
    End Class

    ''' <summary>数値の丸めと表示</summary>
    Public Class Rar3
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' 単位に応じた小数桁で四捨五入した文字列 (strRound は常に "Off")
        Public Function RoundFormat(ByVal dblValue As Double, ByVal strRound As String, ByVal strUnit As String) As String
            Dim intDigits As Integer
            Select Case Trim(strUnit & "")
                Case "kcal/h", "kPaA", "kPaG", "mmHgA", "mmHgG", "ppmwt%" : intDigits = 0
                Case "degC", "F", "%", "m3/h", "CFM", "Kg/h", "Kgf/h", "LB/H", "Mcal/h", "kBTU/H", "PSIA", "PSIG", "kg.m", "N.m", "lbf.ft" : intDigits = 1
                Case "MPaA", "MPaG" : intDigits = 3
                Case Else : intDigits = 2
            End Select
            Return (Math.Round(dblValue, intDigits, MidpointRounding.AwayFromZero) + 0.0#).ToString("F" & intDigits, CultureInfo.InvariantCulture)
        End Function

        ' intUnit の倍数に四捨五入
        Public Function RoundS(ByVal intUnit As Short, ByVal sngValue As Single) As Single
            Return CSng(Math.Round(CDec(sngValue) / intUnit, MidpointRounding.AwayFromZero) * intUnit)
        End Function

        ' 小数 intDigits 桁に "Down" 切り捨て, "Up" 切り上げ, "Off" 四捨五入
        Public Function RoundRadixPoint(ByVal intDigits As Short, ByVal sngValue As Single, ByVal strRound As String) As Single
            Dim decScale As Decimal = CDec(10 ^ intDigits), decValue As Decimal = CDec(sngValue) * decScale
            Select Case strRound
                Case "Down" : decValue = Math.Truncate(decValue)
                Case "Up" : decValue = Math.Sign(decValue) * Math.Ceiling(Math.Abs(decValue))
                Case Else : decValue = Math.Round(decValue, MidpointRounding.AwayFromZero)
            End Select
            Return CSng(decValue / decScale)
        End Function

        ' intN 進数の各桁を上の桁から Str(桁) & "s" で並べる (26 → " 1s 0s")
        Public Function NumerationSystem(ByVal intDec As Short, ByVal intN As Short) As String
            Dim strRet As String = ""
            Do
                strRet = Str(intDec Mod intN) & "s" & strRet
                intDec = intDec \ intN
            Loop While intDec <> 0
            Return strRet
        End Function
    End Class

    ''' <summary>機種・冷媒の一覧と組合せ判定。一覧の項目番号 0 は件数を返す</summary>
    Public Class Rar4
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        Public Sub RefEntry(ByVal flgRef As Short, ByVal intIdx As Short, ByRef strEntry As String)
            ListEntry(Refs, flgRef, intIdx, strEntry)
        End Sub

        Public Sub ResinSeriesEntry(ByVal flgOld As Short, ByVal intIdx As Short, ByRef strEntry As String, ByVal strEdition As String)
            ListEntry(ResinSeries, flgOld, intIdx, strEntry)
        End Sub

        Public Sub RecomSeriesEntry(ByVal flgOld As Short, ByVal intIdx As Short, ByRef strEntry As String)
            ListEntry(RecomSeries, flgOld, intIdx, strEntry)
        End Sub

        Public Sub ResepaSeriesEntry(ByVal flgOld As Short, ByVal intIdx As Short, ByRef strEntry As String)
            ListEntry(ResepaSeries, flgOld, intIdx, strEntry)
        End Sub

        Public Sub ResinCylEntry(ByVal strSeri As String, ByVal intIdx As Short, ByRef strEntry As String)
            Dim sp As SeriesSpec = FindSeries(strSeri)
            ListEntry(If(sp Is Nothing, New String() {}, sp.Cyls), 0, intIdx, strEntry)
        End Sub

        Public Sub RecomCylEntry(ByVal flgOld As Short, ByVal strSeri As String, ByVal intIdx As Short, ByRef strEntry As String)
            Dim sp As SeriesSpec = FindSeries(strSeri)
            ListEntry(If(sp Is Nothing, New String() {}, sp.CompCyls), 0, intIdx, strEntry)
        End Sub

        ' 負荷段: 2 気筒ずつアンロード (6 気筒なら 100, 67, 33)
        Public Sub RcLoadEntry(ByVal strRef As String, ByVal strSeri As String, ByVal intCyl As Short, ByVal intIdx As Short, ByRef strEntry As String)
            Dim intN As Integer = CylCount(intCyl), lst As New List(Of String)
            For i As Integer = intN To 2 Step -2
                lst.Add(CStr(Math.Round(100 * i / intN)))
            Next
            If strSeri = "HT" Or lst.Count = 0 Then lst = New List(Of String)({"100"})
            ListEntry(lst.ToArray(), 0, intIdx, strEntry)
        End Sub

        Public Function RcModelName(ByVal strRef As String, ByVal intCyl As Short, ByVal strSeri As String, ByVal flgBooster As Short) As String
            Return ModelName(intCyl, strSeri, flgBooster)
        End Function

        ' 組合せ不可なら 0: 未知のシリーズ, CO2 は HT 専用 (HT は CO2 専用)
        Public Sub RcRefModelChk(ByVal intInitFile As Short, ByVal strRef As String, ByVal strSeri As String, ByVal intCyl As Short, ByRef intFlag As Short)
            intFlag = If(FindSeries(strSeri) Is Nothing Or ((strRef = "CO2") <> (strSeri = "HT")), 0, -1)
        End Sub

        ' 標準のオイルクーラ: アンモニアは水冷, フロンは直膨, CO2 (HT) はなし
        Public Sub RcStdOcSetting(ByVal strRef As String, ByVal strSeri As String, ByRef flgWithOC As Short, ByRef flgDXOC As Short, ByRef flgWOC As Short)
            flgWithOC = If(strRef = "CO2", 0, -1)
            flgDXOC = If(strRef = "CO2" Or strRef = "AMMONIA", 0, -1)
            flgWOC = If(strRef = "AMMONIA", -1, 0)
        End Sub

        ' 圧力比 6 を超えればブースタ弁が要る (-1)
        Public Sub BooostrValChk(ByVal strRef As String, ByVal sngPs As Single, ByVal sngPd As Single, ByRef intFlag As Short)
            intFlag = If(sngPd > 6 * sngPs, -1, 0)
        End Sub

        ' 参考冷媒なら 0
        Public Sub ReferenceRefChk(ByVal strRef As String, ByVal strSeri As String, ByRef intFlag As Short)
            intFlag = If(IsStandardRef(strRef), -1, 0)
        End Sub

        ' 参考冷媒で圧力比 8 を超えれば参考値の範囲外 (-1)
        Public Sub ReferenceValChk(ByVal strRef As String, ByVal strSeri As String, ByVal sngPs As Single, ByVal sngPd As Single, ByVal sngRpm As Single, ByRef intFlag As Short)
            intFlag = If(Not IsStandardRef(strRef) And sngPd > 8 * sngPs, -1, 0)
        End Sub
    End Class

    ''' <summary>付属機器の選定</summary>
    Public Class Rar5
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' 大きさの段から最初に足りるものを選ぶ
        Private Function Pick(ByVal strPrefix As String, ByVal dblValue As Double, ByVal adblSizes() As Double) As String
            For Each dblSize As Double In adblSizes
                If dblValue <= dblSize Then Return strPrefix & CStr(dblSize)
            Next
            Return "------"
        End Function

        ' 油分離器: 吐出ガス体積流量 m3/h から
        Public Sub clsOSselection(ByVal sngFlow As Single, ByRef strName As String)
            strName = Pick("OS-", sngFlow, {5, 10, 20, 40, 80, 160, 320})
        End Sub

        ' 直膨中間冷却器: 液を Tc - Sc から Tm + Scm まで過冷却する熱量 kcal/h から
        Public Sub clsSelectDXI(ByVal strRef As String, ByVal strSeri As String, ByVal intCyl As Short, ByVal sngTm As Single, ByVal sngScm As Single, ByVal sngTc As Single,
                                ByVal sngSc As Single, ByVal sngGL As Single, ByVal sngPm As Single, ByVal sngRpm As Single, ByVal sngTe As Single, ByVal sngT2L As Single,
                                ByVal sngShm As Single, ByRef strName As String)
            Dim dblQ As Double = sngGL * (LiquidEnthalpy(strRef, sngTc - sngSc) - LiquidEnthalpy(strRef, sngTm + sngScm))
            strName = Pick("DXI-", dblQ / 1000, {5, 10, 20, 40, 80, 160, 320})
        End Sub
    End Class
End Namespace
