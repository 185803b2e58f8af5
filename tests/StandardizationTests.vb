Imports CalroLio.Common
Imports S = CalroLio.SCREWW

' 単位換算・丸め・冷媒物性の代替 (ATLStandardization210, ATLRefcat913) をプログラム自身の経路で確かめる
Public Class StandardizationTests

    ' SI/GI/FI の切替で使う換算: 表示単位 → 内部単位 (Calc) と内部単位 → 表示単位 (Indi)
    <Fact>
    Public Sub UnitSystemSwitchConvertsWithStandardFactors()
        Assert.Equal(10.0, basUnit.CalcUnitCh_Temp("F", 50), 9)
        Assert.Equal(50.0, basUnit.IndiUnitCh_Temp("F", 10), 9)
        Assert.Equal(18.0, basUnit.IndiUnitCh_dTemp("F", 10), 9)     ' 温度差に 32 は付かない
        Assert.Equal(10.19716, basUnit.CalcUnitCh_Pres("MPaA", 1), 5)
        Assert.Equal(14.22334, basUnit.IndiUnitCh_Pres("PSIA", 1), 5)
        Assert.Equal(859.845, basUnit.CalcUnitCh_Heat("kW", 1), 3)
        Assert.Equal(3320.0, basUnit.CalcUnitCh_Heat("JRt", 1), 9)
        Assert.Equal(1.0, basUnit.IndiUnitCh_Heat("TR", 3023.95), 5)
        Assert.Equal(4186.8, basUnit.IndiUnitCh_SpecificHeat("J/kgK", 1), 9)
        Assert.Equal(8.34540, basUnit.IndiUnitCh_Density("lb/USgal", 1), 5)
        Assert.Equal(0.588578, basUnit.IndiUnitCh_VolumeFlow_Vap("CFM", 1), 6)

        ' 動力 kW を 3000 rpm の軸トルクで表示
        S.basGlobal.gintCycle = 3 : S.basGlobal.gdblRpm = 3000
        Assert.Equal(318.31, S.basUnit.IndiUnitCh_Power("Nm", 100), 2)
        Assert.Equal(32.4586, S.basUnit.IndiUnitCh_Power("kgfm", 100), 4)
        Assert.Equal(134.102, S.basUnit.IndiUnitCh_Power("HP", 100), 3)
        Assert.Equal(7.23301, S.basUnit.IndiUnitCh_Torque("lbft", 1), 5)
    End Sub

    ' 表示値の丸め: 有効数字、四捨五入 (0 から遠い側へ、2進誤差に左右されない)
    <Fact>
    Public Sub ShownValuesRoundHalfAwayFromZeroToSignificantDigits()
        Assert.Equal("1230", S.basRound.RoundFormat(1234.5, "kcal/h"))
        Assert.Equal("-0.13", S.basRound.RoundFormat(-0.125, "kgf/cm2A"))
        Assert.Equal("0.29", S.basRound.RoundFormat(0.285, "kgf/cm2A"))
    End Sub

    ' 圧力から飽和温度 (CalcTcTe): 公表値に合い、Zpres の逆になり、圧力が高いほど温度が高い
    <Fact>
    Public Sub TypedPressuresGiveMatchingSaturationTemperatures()
        S.basGlobal.gstrRef = "AMMONIA" : S.basGlobal.gdblDrPd = 0 : S.basGlobal.gdblDrPs = 0
        S.basGlobal.gdblPd = 15.856 : S.basGlobal.gdblPs = 2.965   ' NH3: 40 °C 1.5549 MPa, -10 °C 0.2908 MPa
        S.basScreww.CalcTcTe()
        Assert.InRange(S.basGlobal.gdblTc, 39.5, 40.5)
        Assert.InRange(S.basGlobal.gdblTe, -10.5, -9.5)

        S.basGlobal.gstrRef = "R404A" : S.basGlobal.gdblDrPd = 0.3 : S.basGlobal.gdblDrPs = 0.2
        S.basGlobal.gdblPd = S.basGlobal.gobjRefrigerant.Zpres("R404A", 35) + 0.3
        S.basGlobal.gdblPs = S.basGlobal.gobjRefrigerant.Zpres("R404A", -30) - 0.2
        S.basScreww.CalcTcTe()
        Assert.Equal(35.0, S.basGlobal.gdblTc, 6)
        Assert.Equal(-30.0, S.basGlobal.gdblTe, 6)
    End Sub

    ' Refprop の版の確認 (RefpropInfo): 版が見つかり、冷媒オブジェクトの設定は元に戻る
    <Fact>
    Public Sub RefpropProbeFindsVersionsAndRestoresSettings()
        Dim blnFound, bln601, bln700, bln800 As Boolean
        S.basGlobal.gdblTc = 35
        S.basGlobal.gobjRefrigerant.FlgRefprop = False
        S.basScreww.RefpropInfo(blnFound, bln601, bln700, bln800)
        Assert.True(blnFound And bln601 And bln700 And bln800)
        Assert.False(S.basGlobal.gobjRefrigerant.FlgRefprop)
    End Sub
End Class
