' Stand-in for the outside library ATLRas1005 (not available here): screw performance (Ras1), refrigerant and model
' limits (Ras2) and model properties (Ras3), computed from the inputs with a plain model: geometric swept volume,
' simple volumetric and adiabatic efficiencies, and the refrigerant properties of RefProps.vb.
Imports ATLRefcat913
Imports ATLNeji1753
Namespace ATLRas1005
    ''' <summary>機種名と諸元 (径 mm 3 桁, 長さ 6 桁, ポート 3 桁) の相互変換と行程容積</summary>
    Friend Module Screw
        Friend ReadOnly Refs() As String = {"AMMONIA", "R22", "R134a", "R404A", "R507A", "R407C", "R410A", "CO2", "PROPANE", "PROPYLENE"}

        ' 機種名 "170JL-V", "250VLLD-M", "i125S-M", "160L**-M Booster" → 径, 長さ, ポート
        Friend Sub Parse(ByVal strName As String, ByRef strDiam As String, ByRef strLeng As String, ByRef strPort As String)
            Dim s As String = strName & "-"
            Dim strBody As String = Left(s, InStr(s, "-") - 1), strTail As String = Mid(s, InStr(s, "-") + 1)
            If Left(strBody, 1) = "i" Then strBody = Mid(strBody, 2)
            strDiam = Left(strBody, 3)
            Dim strRest As String = Mid(strBody, 4)
            If Left(strRest, 1) = "J" Or Left(strRest, 1) = "V" Then strRest = Mid(strRest, 2)
            strLeng = ""
            Do While Len(strRest) > 0 AndAlso InStr("SMLX", Left(strRest, 1)) > 0
                strLeng = strLeng & Left(strRest, 1) : strRest = Mid(strRest, 2)
            Loop
            strLeng = Left(strLeng & Space(6), 6)
            strPort = Left(Left(strTail, 1) & If(InStr(strTail, "Booster") > 0, "B", "") & Space(3), 3)
        End Sub

        ' 単機２段機 "1612LSC-MBL-*1", "4032XLLL": 低段径 2 桁, 高段径 2 桁, 低段長さ, 高段長さ, "-" 高段ポート B 低段ポート
        Friend Sub Compound(ByVal strName As String, ByRef strDiamL As String, ByRef strLengL As String, ByRef strPortL As String,
                            ByRef strDiamH As String, ByRef strLengH As String, ByRef strPortH As String)
            Dim s As String = strName & "--", strLen(1) As String, p As Integer = 5
            strDiamL = CStr(CodeMM(Mid(s, 1, 2))) : strDiamH = CStr(CodeMM(Mid(s, 3, 2)))
            For i As Integer = 0 To 1
                strLen(i) = If(Mid(s, p, 2) = "LL" Or Mid(s, p, 2) = "XL", Mid(s, p, 2), Mid(s, p, 1))
                p = p + Len(strLen(i))
            Next
            strLengL = Left(strLen(0) & Space(6), 6) : strLengH = Left(strLen(1) & Space(6), 6)
            Dim strPorts As String = Mid(s, InStr(s, "-") + 1) & "M L"
            strPortH = Left(strPorts, 1) & "  "
            strPortL = Mid(strPorts, 3, 1) & If(Mid(strPorts, 2, 1) = "B", "B ", "  ")
        End Sub

        ' 径の 2 桁コード: 12 → 125, 90 → 90, その他 ×10
        Friend Function CodeMM(ByVal strCode As String) As Double
            Dim v As Double = Val(strCode)
            If v = 12 Then Return 125
            Return If(v >= 50, v, v * 10)
        End Function

        ' 径 mm ("170", K_G 形式 "170S     V   ", 単機２段機の名前は低段径)
        Friend Function DiamMM(ByVal strDiam As String) As Double
            Dim v As Double = Val(strDiam)
            Return If(v > 999, CodeMM(Left(strDiam, 2)), v)
        End Function

        ' 機種名の本体 (ポートの前): Parse の逆
        Friend Function Body(ByVal strSeri As String, ByVal strDiam As String, ByVal strLeng As String) As String
            Dim d As String = Trim(strDiam), l As String = Trim(strLeng)
            Select Case strSeri
                Case "J" : Return d & "J" & l
                Case "SCV" : Return d & "V" & l & If(Val(d) >= 320 Or l = "LL", "D", "*")
                Case "SCV(VR)" : Return d & "V" & l & "**"
                Case "UD/G" : Return d & l & If(d = "320" Or (d = "400" And (l = "L" Or l = "LL")), "UD", "**")
                Case "i" : Return "i" & d & l
                Case "C" : Return d
                Case Else : Return d & l & "**"
            End Select
        End Function

        Friend Function PortText(ByVal strPort As String) As String
            Return Left(strPort & " ", 1) & If(Mid(strPort & "  ", 2, 1) = "B", " Booster", "")
        End Function

        ' 表示型式の冷媒記号 (SCREWW の Search が外す文字数と同じ)
        Friend Function RefPrefix(ByVal strRef As String) As String
            If strRef = "PROPYLENE" Then Return "PRO"
            If Left(strRef, 1) = "R" Or strRef = "AMMONIA" Or strRef = "PROPANE" Or strRef = "CO2" Or strRef = "DME" Then Return Left(strRef, 1)
            Return ""
        End Function

        ' 長さ/径の比
        Friend Function LD(ByVal strLeng As String) As Double
            Select Case Trim(strLeng)
                Case "S" : Return 1.1
                Case "L" : Return 1.65
                Case "LL" : Return 1.9
                Case "XL" : Return 2.2
                Case Else : Return 1.35
            End Select
        End Function

        ' 行程容積 m3/h = 0.5 D^2 L × 回転数
        Friend Function Swept(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double) As Double
            Return 0.5 * (DiamMM(strDiam) / 1000) ^ 3 * LD(strLeng) * dblRpm * 60
        End Function

        ' ポートの内部容積比 (V ポートは可変: 0)
        Friend Function PortVi(ByVal strPort As String, ByVal strSeri As String) As Double
            Dim i As Integer = InStr("LMH", Left(strPort & " ", 1))
            If i = 0 Then Return 0
            Return If(strSeri = "J", Choose(i, 2.5, 3.5, 5.0), Choose(i, 2.63, 3.65, 5.8))
        End Function

        Friend Function SpeedRatio(ByVal strSpeedReg As String) As Double
            Return If(Val(strSpeedReg) > 0, Val(strSpeedReg), 1)
        End Function
    End Module

    ''' <summary>性能計算: varArrays の入力スロットから出力スロットを埋める (スロット 131 は成功で -1)</summary>
    Public Class Ras1
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        Private Class Stg
            Public Vth, Ev, Qvs, G, W, Lad, Lis, Td, Ohr, Qvd, Qla, Vi, Rpm As Double
            Public Port As String = ""
        End Class
        Private mDiam(1), mLeng(1), mPort(1) As String
        Private mNoOil As Boolean

        Public Sub Rastandan(ByRef varArrays() As Object)
            Calc(varArrays, False)
        End Sub
        Public Sub Rasnidan(ByRef varArrays() As Object)
            Calc(varArrays, False)
        End Sub
        ' 1290SSC/1410SSC: 油インジェクションなし
        Public Sub Rasnidanmhs(ByRef varArrays() As Object)
            Calc(varArrays, True)
        End Sub

        ' 段 k (0: 単段/高段, 1: 低段) の圧縮: T1 °C, P1→P2 kgf/cm2 abs
        Private Function Stage(ByVal v() As Object, ByVal k As Integer, ByVal dblLo As Double, ByVal dblT1 As Double, ByVal dblP1 As Double, ByVal dblP2 As Double) As Stg
            Dim s As New Stg, strRef As String = CStr(v(114)), dblToil As Double = CDbl(v(16))
            Dim dblPi As Double = dblP2 / dblP1, dblK As Double = RefProps.Kappa(strRef, dblT1)
            s.Rpm = CDbl(v(37 + k))
            s.Vth = Swept(mDiam(k), mLeng(k), s.Rpm) * (1 - Val(v(If(k = 0, 154, 176))) / 100)
            s.Vi = If(CStr(v(140)) = "Y", CDbl(v(92 + k)), PortVi(mPort(k), CStr(v(118 + k))))
            If s.Vi <= 0 Then s.Vi = Math.Min(5.8, Math.Max(2.2, dblPi ^ (1 / dblK)))
            ' 最適ポート: 必要な容積比に最も近いもの
            s.Port = If(dblPi ^ (1 / dblK) < 3.1, "L", If(dblPi ^ (1 / dblK) < 4.7, "M", "H"))
            s.Ev = (0.98 - 0.012 * dblPi - 150 / s.Rpm) * CDbl(v(155 + k)) * dblLo
            s.Qvs = s.Vth * s.Ev
            s.G = s.Qvs / RefProps.SpecificVolume(strRef, dblT1, dblP1)
            Dim dblEta As Double = Math.Max(0.2, (0.82 - 0.1 * Math.Abs(Math.Log(dblPi / s.Vi ^ dblK))) * (0.55 + 0.45 * dblLo))
            s.Lad = s.G * RefProps.IsentropicWork(strRef, dblT1, dblP1, dblP2) / 860
            s.W = s.Lad / dblEta * CDbl(v(157 + k))
            s.Lis = New ATLStandardization210.Thermodynamics().IsothermalCompression(dblP1, dblP2, s.Qvs)
            Dim dblTa As Double = dblT1 + (RefProps.DischargeTemp(strRef, dblT1, dblP1, dblP2) - dblT1) / dblEta
            s.Td = dblTa
            ' 油インジェクションは吐出ガスを油温側へ冷やし、その分を油が持ち去る
            If Not (mNoOil Or CBool(v(136 + k))) Then
                s.Td = dblToil + 0.35 * (dblTa - dblToil)
                s.Ohr = Math.Max(0, s.G * (RefProps.VaporEnthalpy(strRef, dblTa, dblP2) - RefProps.VaporEnthalpy(strRef, s.Td, dblP2)))
            End If
            s.Qvd = s.G * RefProps.SpecificVolume(strRef, s.Td, dblP2)
            s.Qla = s.Vth * dblLo - s.Qvs
            Return s
        End Function

        ' 段の出力 (k: 0 高段, 1 低段) と油量 L/min
        Private Sub PutStage(ByVal v() As Object, ByVal k As Integer, ByVal s As Stg)
            Dim dblSH As Double = If(CDbl(v(108)) > 0, CDbl(v(108)), 0.47), dblD As Double = If(CDbl(v(109)) > 0, CDbl(v(109)), 0.88)
            Dim dblOil As Double = s.Ohr / (dblSH * dblD * Math.Max(5, s.Td - CDbl(v(16)))) / 60
            v(35 + k) = s.Rpm : v(116 + k) = s.Port : v(120 + k) = s.Vi
            v(44 + k) = s.Ev : v(49 + k) = s.W : v(55 + k) = s.Ohr : v(80 + k) = s.Vth
            v(60 + 2 * k) = s.Lad : v(61 + 2 * k) = s.Lis : v(68 + 2 * k) = If(s.W > 0, s.Lad / s.W, 0) : v(69 + 2 * k) = If(s.W > 0, s.Lis / s.W, 0)
            v(15 - k) = s.Td
            ' 油量: 噴射 I 70 %, 軸受 J 20 %, F 10 %, 合計 T = 主系統
            v(94 + 7 * k) = 0.7 * dblOil : v(95 + 7 * k) = 0.2 * dblOil : v(96 + 7 * k) = 0.1 * dblOil
            v(97 + 7 * k) = dblOil : v(98 + 7 * k) = 0 : v(99 + 7 * k) = dblOil : v(100 + 7 * k) = 0
            v(110 + k) = 1 : v(112 + k) = 0
        End Sub

        Private Sub Calc(ByRef v() As Object, ByVal blnNoOil As Boolean)
            Dim strRef As String = CStr(v(114)), intCycle As Integer = CInt(v(115))
            Dim dblTc As Double = CDbl(v(1)), dblTe As Double = CDbl(v(3)), dblSh As Double = CDbl(v(4)), dblSc As Double = CDbl(v(5))
            Dim dblShm As Double = CDbl(v(7)), dblScm As Double = CDbl(v(8)), dblPd As Double = CDbl(v(18)), dblPs As Double = CDbl(v(20))
            Dim dblT1 As Double = dblTe + If(CStr(v(147)) = "Y", CDbl(v(9)), dblSh)
            Dim blnLsc As Boolean = (CStr(v(148)) = "Y"), dblSL As Double = CDbl(v(64))
            mNoOil = blnNoOil
            v(131) = -1 : v(168) = ""
            ' 回転数・増速比・オプションポートは計算できないときも埋める
            For k As Integer = 0 To 1
                v(35 + k) = CDbl(v(37 + k)) : v(39 + k) = "1.0" : v(116 + k) = "" : v(120 + k) = 0.0 : v(122 + k) = False
            Next
            If intCycle = 1 Then
                Compound(CStr(v(125)), mDiam(1), mLeng(1), mPort(1), mDiam(0), mLeng(0), mPort(0))
            Else
                For k As Integer = 0 To If(intCycle = 2, 1, 0)
                    Parse(CStr(v(125 + k)), mDiam(k), mLeng(k), mPort(k))
                Next
            End If
            If dblPs <= 0 Or dblPd <= dblPs * 1.02 Or dblTc >= RefProps.CriticalTemp(strRef) Or dblTe >= dblTc Or CDbl(v(37)) <= 0 Or
               DiamMM(mDiam(0)) <= 0 Or (intCycle <> 3 And CDbl(v(38)) <= 0) Then
                v(131) = 1 : Exit Sub
            End If
            Dim dblHl As Double = RefProps.LiquidEnthalpy(strRef, dblTc - dblSc), dblH1 As Double = RefProps.VaporEnthalpy(strRef, dblTe + dblSh, dblPs)
            Dim dblPm, dblTm, dblGl, dblGh, dblRt, dblHv, dblVm As Double
            Dim sH, sL As Stg
            If intCycle = 3 Then
                sH = Stage(v, 0, CDbl(v(29)), dblT1, dblPs, dblPd)
                dblGl = sH.G : dblGh = sH.G : dblRt = sH.G * (dblH1 - dblHl) : dblTm = CDbl(v(2))
                ' エコノマイザ (中間圧は √(Ps Pd)) とサイドロード (Tm で蒸発)
                If blnLsc Or dblSL > 0 Then
                    dblPm = If(dblSL > 0 And dblTm > dblTe And dblTm < dblTc, RefProps.SatPres(strRef, dblTm), Math.Sqrt(dblPs * dblPd))
                    dblTm = RefProps.SatTemp(strRef, dblPm)
                    dblHv = RefProps.VaporEnthalpy(strRef, dblTm + dblShm, dblPm) : dblVm = RefProps.SpecificVolume(strRef, dblTm + dblShm, dblPm)
                    Dim dblGLsc As Double = 0, dblGSl As Double = dblSL / (dblHv - dblHl)
                    If blnLsc Then
                        Dim dblHl2 As Double = RefProps.LiquidEnthalpy(strRef, dblTm + dblScm)
                        dblGLsc = sH.G * (dblHl - dblHl2) / (dblHv - dblHl)
                        dblRt = sH.G * (dblH1 - dblHl2)
                    End If
                    dblGh = sH.G + dblGLsc + dblGSl
                    sH.W = sH.W + (dblGh - sH.G) * RefProps.IsentropicWork(strRef, dblTm + dblShm, dblPm, dblPd) / 860 * sH.W / sH.Lad
                    v(86) = dblGLsc : v(88) = dblGSl : v(75) = dblGLsc * dblVm : v(77) = dblGSl * dblVm
                End If
                sL = New Stg
            Else
                ' 中間圧: 高段の吸込量が低段から来る量 (中間冷却器の蒸発分を含む) に釣り合う圧力を二分法で求める
                Dim dblLo As Double = Math.Log(dblPs * 1.02), dblHi As Double = Math.Log(dblPd / 1.02), dblF As Double
                For i As Integer = 1 To 40
                    dblPm = Math.Exp((dblLo + dblHi) / 2)
                    dblTm = RefProps.SatTemp(strRef, dblPm)
                    sL = Stage(v, 1, CDbl(v(29)), dblT1, dblPs, dblPm)
                    Dim dblT1H As Double = If(blnLsc, dblTm + dblShm, sL.Td), dblHlL As Double = dblHl
                    dblGh = sL.G
                    If blnLsc Then
                        dblHlL = RefProps.LiquidEnthalpy(strRef, dblTm + dblScm)
                        dblGh = sL.G * (RefProps.VaporEnthalpy(strRef, sL.Td, dblPm) - dblHlL) / (RefProps.VaporEnthalpy(strRef, dblT1H, dblPm) - dblHl)
                    End If
                    sH = Stage(v, 0, CDbl(v(30)), dblT1H, dblPm, dblPd)
                    dblF = sH.G - dblGh
                    If dblF > 0 Then dblHi = Math.Log(dblPm) Else dblLo = Math.Log(dblPm)
                    v(12) = dblT1H
                Next
                If Math.Abs(dblF) > 0.02 * dblGh Then v(131) = 3 : Exit Sub
                dblGl = sL.G : dblRt = sL.G * (dblH1 - If(blnLsc, RefProps.LiquidEnthalpy(strRef, dblTm + dblScm), dblHl))
                dblVm = RefProps.SpecificVolume(strRef, CDbl(v(12)), dblPm)
                v(11) = dblT1 : v(86) = dblGh - dblGl : v(75) = (dblGh - dblGl) * dblVm
            End If
            PutStage(v, 0, sH)
            If intCycle <> 3 Then PutStage(v, 1, sL)
            v(2) = dblTm : v(19) = dblPm : v(10) = dblT1 : v(13) = sH.Td
            v(43) = sH.Ev : v(48) = sH.W + sL.W : v(51) = v(48) : v(52) = dblRt : v(53) = dblRt
            v(54) = sH.Ohr + sL.Ohr : v(57) = CDbl(v(48)) / 0.95 : v(65) = v(48)
            v(58) = sH.Lad + sL.Lad : v(59) = sH.Lis + sL.Lis : v(66) = CDbl(v(58)) / CDbl(v(48)) : v(67) = CDbl(v(59)) / CDbl(v(48))
            v(72) = If(intCycle = 3, sH.Qvs, sL.Qvs) : v(73) = sH.Qvd : v(74) = (dblGh - dblGl) * dblVm : v(79) = If(intCycle = 3, sH.Vth, sL.Vth)
            v(82) = sH.Qla + sL.Qla : v(83) = dblGh : v(84) = dblGl : v(85) = dblGh - dblGl
            ' アクアマイザ: 油の熱を液噴射で除く
            v(90) = If(CStr(v(146)) = "Y", CDbl(v(54)) / (RefProps.VaporEnthalpy(strRef, sH.Td, dblPd) - dblHl), 0)
            If Not (dblRt > 0 And CDbl(v(48)) > 0) Then v(131) = 1
        End Sub
    End Class

    ''' <summary>冷媒・機種の制限チェック。入力保護 (ProtIn) ありで範囲外は "Y" と限界値へ、なしは "RCharc"</summary>
    Public Class Ras2
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' "Y" 不可, "R" 参考, "N" 可
        Public Function PrtRef(ByVal strRef As String) As String
            If Array.IndexOf(Refs, strRef) >= 0 Then Return "N"
            Return If(RefProps.Known(strRef), "R", "Y")
        End Function

        Public Sub PrtRandM_3(ByVal strSeri As String, ByVal strDiam As String, ByVal strLeng As String, ByVal strPort As String, ByVal strRef As String, ByRef blnErr As Boolean)
            blnErr = (PrtRef(strRef) = "Y")
        End Sub

        Public Sub PrtPdR134a(ByVal strRef As String, ByVal dblDrPd As Double, ByRef strFlg As String, ByRef dblPd As Double)
            strFlg = "N"
            If strRef = "R134a" And dblPd > 16 Then strFlg = "Y" : dblPd = 16
        End Sub

        Public Sub PrtSc(ByVal dblTc As Double, ByVal dblTe As Double, ByRef strFlg As String, ByRef dblSc As Double)
            strFlg = Range(True, dblSc, 0, dblTc - dblTe, 0, dblTc - dblTe, "Y", "Y")
        End Sub

        ' アクアマイザ: 油温 Tc + Shh
        Public Sub PrtShh(ByVal blnProtIn As Boolean, ByRef strFlg As String, ByRef dblShh As Double, ByVal dblTc As Double, ByVal strSeri As String)
            strFlg = Range(blnProtIn, dblShh, 5, 70 - dblTc, 5, 65 - dblTc, "Y", "Y2")
        End Sub

        Public Sub PrtShInt(ByVal dblSh As Double, ByRef strFlg As String, ByRef dblShIn As Double)
            strFlg = Range(True, dblShIn, 0, dblSh, 0, dblSh, "Y", "Y")
        End Sub

        Public Sub PrtTc(ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String, ByVal blnProtIn As Boolean, ByVal strLeng As String, ByVal dblDrPd As Double, ByRef strFlg As String, ByRef dblTc As Double)
            strFlg = Range(blnProtIn, dblTc, -20, TcMax(strRef), -20, TcMax(strRef) - 5, "Y", "Y")
        End Sub

        Public Sub PrtTe(ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String, ByVal blnProtIn As Boolean, ByVal dblDrPs As Double, ByVal strLeng As String, ByRef strFlg As String, ByRef dblTe As Double, ByVal strCutRatio As String)
            strFlg = Range(blnProtIn, dblTe, TeMin(strRef), 20, TeMin(strRef) + 10, 15, "Y", "Y")
        End Sub

        Public Sub PrtTs(ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String, ByVal blnProtIn As Boolean, ByVal dblDrPs As Double, ByVal strLeng As String, ByRef strFlg As String, ByRef dblTs As Double, ByVal strCutRatio As String)
            strFlg = Range(blnProtIn, dblTs, TeMin(strRef), 30, TeMin(strRef), 25, "Y", "Y")
        End Sub

        ' 圧損: 吸込は Ps の 30 %、吐出は Pd の 10 % まで
        Public Sub PrtDrP(ByVal dblPs As Double, ByVal dblPd As Double, ByRef strMsgId As String, ByRef dblDrPs As Double, ByRef dblDrPd As Double)
            Dim s As String = Range(True, dblDrPs, 0, 0.3 * dblPs, 0, 0.3 * dblPs, "Y", "Y"), d As String = Range(True, dblDrPd, 0, 0.1 * dblPd, 0, 0.1 * dblPd, "Y", "Y")
            strMsgId = If(s = "Y", If(d = "Y", "Ysd", "Ys"), If(d = "Y", "Yd", "N"))
        End Sub

        ' SCV チラー: 蒸発温度 -45 °C 未満
        Public Sub PrtChi(ByVal strSeries As String, ByVal strPorts As String, ByVal dblT1 As Double, ByRef strFlg As String, ByRef blnErrGBL As Boolean)
            strFlg = If(strSeries = "SCV" And dblT1 < -45, "Y", "N")
            If strFlg = "Y" Then blnErrGBL = True
        End Sub

        ' アクアマイザ噴射量 / 電動機冷却流量は吸込流量の 30 % / 50 % まで
        Public Sub PrtAqa(ByVal dblGi As Double, ByVal dblGl As Double, ByVal strEdition As String, ByRef strFlg As String, ByRef blnErrGBL As Boolean)
            strFlg = If(dblGi > 0.3 * dblGl, "Y", "N")
            If strFlg = "Y" Then blnErrGBL = True
        End Sub

        Public Sub PrtEFlow(ByVal dblGM As Double, ByVal dblGl As Double, ByVal strEdition As String, ByRef strFlg As String, ByRef blnErrGBL As Boolean)
            strFlg = If(dblGM > 0.5 * dblGl, "Y", "N")
            If strFlg = "Y" Then blnErrGBL = True
        End Sub

        ' R404A/R507A は 1290SSC/1410SSC で参考扱い
        Public Function PrtRR404AR507A(ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String) As Boolean
            Return (strRef = "R404A" Or strRef = "R507A") And (strDiam = "1290SSC" Or strDiam = "1410SSC")
        End Function
    End Class

    ''' <summary>機種の諸元・表示型式・初期値</summary>
    Public Class Ras3
        Public Property FlgRefprop As Boolean
        Public Property intRefpropVer As Short

        ' ツリーの機種名から諸元 (単機２段機は機種名がそのまま径)
        Public Sub ModelProp(ByVal intCycle As Short, ByVal strSeries As String, ByVal strModel As String, ByRef strSeri As String, ByRef strDiam As String,
                             ByRef strLeng As String, ByRef strPort As String, ByRef strSpeedReg As String)
            strSeri = strSeries : strSpeedReg = "1.0"
            If intCycle = 1 Then
                strDiam = strModel : strLeng = "" : strPort = ""
            Else
                Parse(strModel, strDiam, strLeng, strPort)
            End If
        End Sub

        Public Function DisModel(ByVal strRef As String, ByVal strSeri As String, ByVal strDiam As String, ByVal strLeng As String, ByVal strPort As String,
                                 ByVal strLsc As String, ByVal strOcd As String, ByVal strLiq As String, ByVal dblSL As Double, ByVal strSpeedReg As String,
                                 ByVal intCycle As Short, ByVal strType As String, ByVal strJacket As String) As String
            Return RefPrefix(strRef) & Body(strSeri, strDiam, strLeng) & "-" & PortText(strPort)
        End Function

        Public Function DisModelComp(ByVal strRef As String, ByVal strCompound As String) As String
            Return RefPrefix(strRef) & strCompound
        End Function

        ' 0: 件数, 1..: 冷媒名
        Public Function EntRef(ByVal intEntry As Short) As String
            Return If(intEntry = 0, CStr(Refs.Length), Refs(intEntry - 1))
        End Function

        Public Function IniRef() As String
            Return "AMMONIA"
        End Function

        Public Function InidPoil(ByVal strSeri As String, ByVal strDiam As String) As Double
            Return 2
        End Function

        Public Function IniToil(ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String) As Double
            Return 50
        End Function

        Public Function Ini1stOilInj_Stop(ByVal intCycle As Short, ByVal strRef As String, ByVal strDiam As String, ByVal intPN46 As Short) As Boolean
            Return False
        End Function

        ' 油の比熱 kcal/(kg °C) と密度 kg/L
        Public Sub IniPropOil(ByVal strRef As String, ByVal strFlgOil As String, ByVal intPN46 As Short, ByRef dblSHoil As Double, ByRef dblDoil As Double)
            dblSHoil = If(strFlgOil = "EO", 0.45, 0.47)
            dblDoil = If(strFlgOil = "EO", 0.96, 0.88)
        End Sub
    End Class
End Namespace
