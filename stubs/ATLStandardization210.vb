' Stand-in for the outside library ATLStandardization210 (not available here): unit conversion with the
' standard factors, rounding rules and ideal compression power, computed from the arguments.
Namespace ATLStandardization210
    ''' <summary>単位換算: X_A_B は値を A から B へ換算する</summary>
    Public Class UnitConversion
        Private Const KCAL As Double = 4.1868           ' kJ/kcal (IT)
        Private Const BTU As Double = 1.05505585262     ' kJ/Btu (IT)
        Private Const KGF As Double = 9.80665           ' N/kgf
        Private Const LB As Double = 0.45359237         ' kg/lb
        Private Const FT As Double = 0.3048             ' m/ft
        Private Const USGAL As Double = 3.785411784     ' L/USgal
        Private Const USRT As Double = 12000 * BTU / KCAL   ' kcal/h (12000 Btu/h)
        Private Const JRT As Double = 3320              ' kcal/h (日本冷凍トン)

        Public Function Temp_C_F(ByVal dblValue As Double) As Double
            Return dblValue * 1.8 + 32
        End Function
        Public Function Temp_F_C(ByVal dblValue As Double) As Double
            Return (dblValue - 32) / 1.8
        End Function
        Public Function Temp_dC_dF(ByVal dblValue As Double) As Double
            Return dblValue * 1.8
        End Function
        Public Function Temp_dF_dC(ByVal dblValue As Double) As Double
            Return dblValue / 1.8
        End Function

        ' 熱量 (kcal/h 基準)
        Public Function Capacity_kcal_kW(ByVal dblValue As Double) As Double
            Return dblValue * KCAL / 3600
        End Function
        Public Function Capacity_kW_kcal(ByVal dblValue As Double) As Double
            Return dblValue * 3600 / KCAL
        End Function
        Public Function Capacity_kcal_Mcal(ByVal dblValue As Double) As Double
            Return dblValue / 1000
        End Function
        Public Function Capacity_Mcal_kcal(ByVal dblValue As Double) As Double
            Return dblValue * 1000
        End Function
        Public Function Capacity_kcal_kBtu(ByVal dblValue As Double) As Double
            Return dblValue * KCAL / BTU / 1000
        End Function
        Public Function Capacity_kBtu_kcal(ByVal dblValue As Double) As Double
            Return dblValue * 1000 * BTU / KCAL
        End Function
        Public Function Capacity_kcal_JRt(ByVal dblValue As Double) As Double
            Return dblValue / JRT
        End Function
        Public Function Capacity_JRt_kcal(ByVal dblValue As Double) As Double
            Return dblValue * JRT
        End Function
        Public Function Capacity_kcal_USRt(ByVal dblValue As Double) As Double
            Return dblValue / USRT
        End Function
        Public Function Capacity_USRt_kcal(ByVal dblValue As Double) As Double
            Return dblValue * USRT
        End Function

        ' 圧力 (kgf/cm2 基準)
        Public Function Pres_kgf_MPa(ByVal dblValue As Double) As Double
            Return dblValue * 0.0980665
        End Function
        Public Function Pres_MPa_kgf(ByVal dblValue As Double) As Double
            Return dblValue / 0.0980665
        End Function
        Public Function Pres_kgf_kPa(ByVal dblValue As Double) As Double
            Return dblValue * 98.0665
        End Function
        Public Function Pres_kPa_kgf(ByVal dblValue As Double) As Double
            Return dblValue / 98.0665
        End Function
        Public Function Pres_kgf_bar(ByVal dblValue As Double) As Double
            Return dblValue * 0.980665
        End Function
        Public Function Pres_bar_kgf(ByVal dblValue As Double) As Double
            Return dblValue / 0.980665
        End Function
        Public Function Pres_kgf_psi(ByVal dblValue As Double) As Double
            Return dblValue * (FT / 12 * 100) ^ 2 / LB
        End Function
        Public Function Pres_psi_kgf(ByVal dblValue As Double) As Double
            Return dblValue * LB / (FT / 12 * 100) ^ 2
        End Function

        ' 比熱: 1 Btu/(lb·°F) = 1 kcal/(kg·°C)
        Public Function SpecificHeat_kcalpkgC_JpkgK(ByVal dblValue As Double) As Double
            Return dblValue * KCAL * 1000
        End Function
        Public Function SpecificHeat_JpkgK_kcalpkgC(ByVal dblValue As Double) As Double
            Return dblValue / KCAL / 1000
        End Function
        Public Function SpecificHeat_kcalpkgC_BtuplbF(ByVal dblValue As Double) As Double
            Return dblValue
        End Function
        Public Function SpecificHeat_BtuplbF_kcalpkgC(ByVal dblValue As Double) As Double
            Return dblValue
        End Function

        ' 密度 (kg/L 基準)
        Public Function Density_kgpL_kgpm3(ByVal dblValue As Double) As Double
            Return dblValue * 1000
        End Function
        Public Function Density_kgpm3_kgpL(ByVal dblValue As Double) As Double
            Return dblValue / 1000
        End Function
        Public Function Density_kgpL_lbpUSgal(ByVal dblValue As Double) As Double
            Return dblValue * USGAL / LB
        End Function
        Public Function Density_lbpUSgal_kgpL(ByVal dblValue As Double) As Double
            Return dblValue * LB / USGAL
        End Function

        ' 流量
        Public Function Flow_m3ph_ft3pm(ByVal dblValue As Double) As Double
            Return dblValue / FT ^ 3 / 60
        End Function
        Public Function Flow_lpm_USgalpm(ByVal dblValue As Double) As Double
            Return dblValue / USGAL
        End Function
        Public Function Flow_kgfph_kgph(ByVal dblValue As Double) As Double
            Return dblValue
        End Function
        Public Function Flow_kgfph_lbph(ByVal dblValue As Double) As Double
            Return dblValue / LB
        End Function

        ' 動力 kW から HP, PS, 回転数 rpm での軸トルク N·m, kgf·m へ
        Public Function Power_kW_HP(ByVal dblValue As Double) As Double
            Return dblValue * 1000 / (550 * FT * LB * KGF)
        End Function
        Public Function Power_kW_PS(ByVal dblValue As Double) As Double
            Return dblValue * 1000 / (75 * KGF)
        End Function
        Public Function Power_kW_Nm(ByVal dblValue As Double, ByVal dblRpm As Double) As Double
            Return dblValue * 1000 / (2 * Math.PI * dblRpm / 60)
        End Function
        Public Function Power_kW_kgfm(ByVal dblValue As Double, ByVal dblRpm As Double) As Double
            Return Power_kW_Nm(dblValue, dblRpm) / KGF
        End Function

        Public Function Torque_kgfm_Nm(ByVal dblValue As Double) As Double
            Return dblValue * KGF
        End Function
        Public Function Torque_kgfm_lbft(ByVal dblValue As Double) As Double
            Return dblValue / (LB * FT)
        End Function
        Public Function GD2_kgfm2_lbft2(ByVal dblValue As Double) As Double
            Return dblValue / (LB * FT ^ 2)
        End Function

        Public Function Percent_Real_Percent(ByVal dblValue As Double) As Double
            Return dblValue * 100
        End Function
        Public Function Percent_Percent_Real(ByVal dblValue As Double) As Double
            Return dblValue / 100
        End Function
    End Class

    ''' <summary>数値の丸め</summary>
    Public Class Number
        ''' 小数点以下 intDigit 桁に丸める: "Off" 四捨五入, "Up" 切り上げ, "Down" 切り捨て (絶対値で)
        Public Function RoundRadixPoint(ByVal intDigit As Integer, ByVal dblValue As Double, ByVal strMode As String) As Double
            Return RoundScaled(10 ^ intDigit, dblValue, strMode)
        End Function

        ''' 有効数字 intDigit 桁に丸める
        Public Function RoundSigDig(ByVal intDigit As Integer, ByVal dblValue As Double, ByVal strMode As String) As Double
            If dblValue = 0 Then Return 0
            Return RoundScaled(10 ^ (intDigit - 1 - Math.Floor(Math.Log10(Math.Abs(dblValue)))), dblValue, strMode)
        End Function

        Private Function RoundScaled(ByVal dblScale As Double, ByVal dblValue As Double, ByVal strMode As String) As Double
            Dim dblX As Double = Math.Round(Math.Abs(dblValue) * dblScale, 6)  ' 2進表現の誤差を除く
            Select Case strMode
                Case "Up" : dblX = Math.Ceiling(dblX)
                Case "Down" : dblX = Math.Floor(dblX)
                Case Else : dblX = Math.Round(dblX, MidpointRounding.AwayFromZero)
            End Select
            If dblValue < 0 Then dblX = -dblX
            Return dblX / dblScale
        End Function

        ''' 最大値から最小値まで刻み dblStep で取る点の数 (刻み 0 は 1 点)
        Public Function RepeatNumber(ByVal dblMax As Double, ByVal dblMin As Double, ByVal dblStep As Double) As Integer
            If dblStep = 0 Then Return 1
            Return CInt(Math.Floor(Math.Round(Math.Abs(dblMax - dblMin) / Math.Abs(dblStep), 6))) + 1
        End Function

        ''' 最大値から最小値へ向かう符号付きの刻み
        Public Function RepeatStep(ByVal dblMax As Double, ByVal dblMin As Double, ByVal dblStep As Double) As Double
            If dblMax > dblMin Then Return -Math.Abs(dblStep)
            Return Math.Abs(dblStep)
        End Function
    End Class

    ''' <summary>理想気体の圧縮動力 [kW] と効率: P kgf/cm2 abs, 吸込体積流量 Qv m3/h, 軸動力 kW</summary>
    Public Class Thermodynamics
        Public Function AdiabaticCompression(ByVal dblKappa As Double, ByVal dblP1 As Double, ByVal dblP2 As Double, ByVal dblQv As Double) As Double
            Return dblKappa / (dblKappa - 1) * dblP1 * 98066.5 * dblQv / 3600 * ((dblP2 / dblP1) ^ ((dblKappa - 1) / dblKappa) - 1) / 1000
        End Function
        Public Function IsothermalCompression(ByVal dblP1 As Double, ByVal dblP2 As Double, ByVal dblQv As Double) As Double
            Return dblP1 * 98066.5 * dblQv / 3600 * Math.Log(dblP2 / dblP1) / 1000
        End Function
        Public Function AdiabaticEfficiency(ByVal dblKappa As Double, ByVal dblP1 As Double, ByVal dblP2 As Double, ByVal dblQv As Double, ByVal dblKw As Double) As Double
            Return AdiabaticCompression(dblKappa, dblP1, dblP2, dblQv) / dblKw
        End Function
        Public Function IsothermalEfficiency(ByVal dblP1 As Double, ByVal dblP2 As Double, ByVal dblQv As Double, ByVal dblKw As Double) As Double
            Return IsothermalCompression(dblP1, dblP2, dblQv) / dblKw
        End Function
    End Class
End Namespace
