' Stand-in for the refrigerant property engine behind the outside library ATLRefcat913 (not available here):
' a plain corresponding-states model (Lee-Kesler vapour pressure, Pitzer virial gas, Pitzer heat of vaporization)
' computed from each fluid's published constants. Units: °C, kgf/cm2 abs, m3/kg, kcal/kg (100 kcal/kg liquid at 0 °C).
Namespace ATLRefcat913
    ''' <summary>shared plain refrigerant model (corresponding states) used by ATLRefcat and the engine stand-ins</summary>
    Public Module RefProps
        Private Const R As Double = 8.314462618     ' J/(mol K)
        Private Const KGF As Double = 98066.5       ' Pa per kgf/cm2
        Private Const KCAL As Double = 4186.8       ' J per kcal
        Private Const TK As Double = 273.15
        Private Const T25 As Double = 298.15

        ' 名前, モル質量 g/mol, Tc K, Pc MPa, 偏心因子 ω, 理想気体 cp0(25°C) J/(mol K), dcp0/dT J/(mol K2)
        ' (混合冷媒は擬似純物質として扱う)
        Friend ReadOnly Table() As String = {
            "AMMONIA 17.031 405.40 11.333 0.256 35.6 0.031",
            "R22 86.47 369.30 4.990 0.221 55.9 0.090",
            "R134a 102.03 374.21 4.059 0.327 86.7 0.160",
            "R404A 97.60 345.27 3.735 0.293 83.0 0.150",
            "R507A 98.86 343.77 3.705 0.286 84.0 0.150",
            "R407C 86.20 359.35 4.632 0.363 68.0 0.140",
            "R407F 82.10 355.00 4.750 0.360 65.0 0.130",
            "R410A 72.58 344.49 4.901 0.296 59.0 0.100",
            "R23 70.01 299.29 4.832 0.263 51.0 0.090",
            "CO2 44.01 304.13 7.377 0.224 37.1 0.041",
            "DME 46.07 400.38 5.337 0.200 65.6 0.120",
            "PROPANE 44.10 369.83 4.248 0.152 73.6 0.200",
            "PROPYLENE 42.08 364.90 4.600 0.142 64.3 0.150",
            "R11 137.37 471.11 4.408 0.189 78.0 0.060",
            "R12 120.91 385.12 4.136 0.179 72.3 0.070",
            "R13 104.46 302.00 3.879 0.172 66.7 0.070",
            "R13B1 148.91 340.08 3.964 0.170 69.3 0.070",
            "R14 88.00 227.51 3.750 0.179 61.1 0.080",
            "R113 187.38 487.21 3.392 0.253 120.0 0.100",
            "R114 170.92 418.83 3.257 0.252 110.0 0.110",
            "R142b 100.50 410.26 4.055 0.232 90.0 0.140",
            "R152a 66.05 386.41 4.517 0.275 68.0 0.160",
            "R502 111.63 355.30 4.020 0.210 78.0 0.080",
            "R503 87.30 292.70 4.340 0.180 58.0 0.080"}

        Private Class Fluid
            Public M, Tc, Pc, W, C0, C1 As Double   ' kg/mol, K, Pa, -, J/(mol K), J/(mol K2)
        End Class
        Private mFluids As Dictionary(Of String, Fluid)

        ' 名前の正規化: 大文字小文字を区別せず、Refprop の ".MIX"/".FLD" を除く
        Private Function Key(ByVal strRef As String) As String
            Dim s As String = Trim(strRef & "")
            If InStr(s, ".") > 0 Then s = Left(s, InStr(s, ".") - 1)
            Return UCase(s)
        End Function

        ' 未知の冷媒名は表の先頭 (AMMONIA) とする
        Private Function Fl(ByVal strRef As String) As Fluid
            If mFluids Is Nothing Then
                Dim d As New Dictionary(Of String, Fluid)
                For Each strLine As String In Table
                    Dim v() As String = strLine.Split(" "c)
                    Dim c As New Fluid
                    c.M = Val(v(1)) / 1000 : c.Tc = Val(v(2)) : c.Pc = Val(v(3)) * 1000000.0# : c.W = Val(v(4))
                    c.C0 = Val(v(5)) : c.C1 = Val(v(6))
                    d(UCase(v(0))) = c
                Next
                mFluids = d
            End If
            Dim f As Fluid = Nothing
            If mFluids.TryGetValue(Key(strRef), f) Then Return f
            Return mFluids("AMMONIA")
        End Function

        Function Known(ByVal strRef As String) As Boolean
            Fl("")
            Return mFluids.ContainsKey(Key(strRef))
        End Function

        Function CriticalTemp(ByVal strRef As String) As Double
            Return Fl(strRef).Tc - TK
        End Function

        ' Lee-Kesler: ln Pr = f0(Tr) + ω f1(Tr)
        Private Function LnPr(ByVal f As Fluid, ByVal Tr As Double) As Double
            Return 5.92714 - 6.09648 / Tr - 1.28862 * Math.Log(Tr) + 0.169347 * Tr ^ 6 _
                + f.W * (15.2518 - 15.6875 / Tr - 13.4721 * Math.Log(Tr) + 0.43577 * Tr ^ 6)
        End Function

        Function SatPres(ByVal strRef As String, ByVal dblT As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Return f.Pc * Math.Exp(LnPr(f, (dblT + TK) / f.Tc)) / KGF
        End Function

        Function SatTemp(ByVal strRef As String, ByVal dblP As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Dim dblLo As Double = 0.2, dblHi As Double = 1.5, dblMid As Double
            Dim dblTarget As Double = Math.Log(dblP * KGF / f.Pc)
            For i As Integer = 1 To 60
                dblMid = (dblLo + dblHi) / 2
                If LnPr(f, dblMid) < dblTarget Then dblLo = dblMid Else dblHi = dblMid
            Next
            Return (dblLo + dblHi) / 2 * f.Tc - TK
        End Function

        ' 第二ビリアル係数 (Pitzer-Tsonopoulos 簡略形) m3/mol とその温度微分
        Private Function B(ByVal f As Fluid, ByVal T As Double) As Double
            Dim Tr As Double = T / f.Tc
            Return R * f.Tc / f.Pc * (0.083 - 0.422 / Tr ^ 1.6 + f.W * (0.139 - 0.172 / Tr ^ 4.2))
        End Function

        Private Function dBdT(ByVal f As Fluid, ByVal T As Double) As Double
            Dim Tr As Double = T / f.Tc
            Return R / f.Pc * (0.6752 / Tr ^ 2.6 + f.W * 0.7224 / Tr ^ 5.2)
        End Function

        Function SpecificVolume(ByVal strRef As String, ByVal dblT As Double, ByVal dblP As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Dim T As Double = dblT + TK
            Return (R * T / (dblP * KGF) + B(f, T)) / f.M
        End Function

        Private Function Cp0(ByVal f As Fluid, ByVal T As Double) As Double
            Return f.C0 + f.C1 * (T - T25)
        End Function

        Function Kappa(ByVal strRef As String, ByVal dblT As Double) As Double
            Dim c As Double = Cp0(Fl(strRef), dblT + TK)
            Return c / (c - R)
        End Function

        ' 気体のモルエンタルピー・エントロピー (理想気体 + ビリアル残余項), J/mol, J/(mol K)
        Private Function Hm(ByVal f As Fluid, ByVal T As Double, ByVal P As Double) As Double
            Return f.C0 * (T - T25) + f.C1 / 2 * (T - T25) ^ 2 + P * (B(f, T) - T * dBdT(f, T))
        End Function

        Private Function Sm(ByVal f As Fluid, ByVal T As Double, ByVal P As Double) As Double
            Return (f.C0 - f.C1 * T25) * Math.Log(T / T25) + f.C1 * (T - T25) - R * Math.Log(P / 101325) - P * dBdT(f, T)
        End Function

        ' 蒸発潜熱 (Pitzer), J/mol; 臨界温度以上は 0
        Private Function Hvap(ByVal f As Fluid, ByVal T As Double) As Double
            Dim x As Double = 1 - T / f.Tc
            If x <= 0 Then Return 0
            Return R * f.Tc * (7.08 * x ^ 0.354 + 10.95 * f.W * x ^ 0.456)
        End Function

        Function VaporEnthalpy(ByVal strRef As String, ByVal dblT As Double, ByVal dblP As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Dim dblH0 As Double = Hvap(f, TK) - Hm(f, TK, SatPres(strRef, 0) * KGF)
            Return 100 + (dblH0 + Hm(f, dblT + TK, dblP * KGF)) / f.M / KCAL
        End Function

        Function LiquidEnthalpy(ByVal strRef As String, ByVal dblT As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Return VaporEnthalpy(strRef, dblT, SatPres(strRef, dblT)) - Hvap(f, dblT + TK) / f.M / KCAL
        End Function

        Function DischargeTemp(ByVal strRef As String, ByVal dblT1 As Double, ByVal dblP1 As Double, ByVal dblP2 As Double) As Double
            Dim f As Fluid = Fl(strRef)
            Dim dblS1 As Double = Sm(f, dblT1 + TK, dblP1 * KGF)
            Dim dblLo As Double = dblT1 + TK - 150, dblHi As Double = dblT1 + TK + 400, dblMid As Double
            For i As Integer = 1 To 60
                dblMid = (dblLo + dblHi) / 2
                If Sm(f, dblMid, dblP2 * KGF) < dblS1 Then dblLo = dblMid Else dblHi = dblMid
            Next
            Return (dblLo + dblHi) / 2 - TK
        End Function

        Function IsentropicWork(ByVal strRef As String, ByVal dblT1 As Double, ByVal dblP1 As Double, ByVal dblP2 As Double) As Double
            Return VaporEnthalpy(strRef, DischargeTemp(strRef, dblT1, dblP1, dblP2), dblP2) - VaporEnthalpy(strRef, dblT1, dblP1)
        End Function
    End Module
End Namespace
