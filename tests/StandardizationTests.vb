Imports S = CalroLio.SCREWW

' 丸め・冷媒物性の代替 (ATLStandardization210, ATLRefcat913) を使うプログラム自身の規則: 単位ごとの有効数字、
' 圧力損失を除いた飽和温度、Refprop の版を調べた後の設定の復帰
Public Class StandardizationTests

    ' 表示値の丸め: kcal/h は 10 万未満を有効数字 3 桁で出す
    <Fact>
    Public Sub ShownValuesRoundToTheUnitsSignificantDigits()
        ' 1234.5 kept to three significant digits becomes 1230; the trailing zero stands in for
        ' the dropped digits.
        Assert.Equal("1230", S.basRound.RoundFormat(1234.5, "kcal/h"))
    End Sub

    ' 圧力から飽和温度 (CalcTcTe): 吐出側は圧力損失を引き、吸込側は足した圧力の飽和温度
    <Fact>
    Public Sub TypedPressuresGiveSaturationTemperaturesPastThePressureDrops()
        S.basGlobal.gstrRef = "R404A" : S.basGlobal.gdblDrPd = 0.3 : S.basGlobal.gdblDrPs = 0.2
        ' The discharge pressure is the 35 °C saturation pressure plus the 0.3 drop, so taking the
        ' drop off must give back exactly 35.
        S.basGlobal.gdblPd = S.basGlobal.gobjRefrigerant.Zpres("R404A", 35) + 0.3
        ' The suction pressure is the -30 °C saturation pressure minus the 0.2 drop; adding it
        ' back must recover -30.
        S.basGlobal.gdblPs = S.basGlobal.gobjRefrigerant.Zpres("R404A", -30) - 0.2
        S.basScreww.CalcTcTe()
        Assert.Equal(35.0, S.basGlobal.gdblTc, 6)
        Assert.Equal(-30.0, S.basGlobal.gdblTe, 6)
    End Sub

    ' Refprop の版の確認 (RefpropInfo): 版を調べた後、冷媒オブジェクトの設定は元に戻る
    <Fact>
    Public Sub RefpropProbeRestoresSettings()
        Dim blnFound, bln601, bln700, bln800 As Boolean
        S.basGlobal.gdblTc = 35
        ' Starting from False means the assertion proves the probe put the flag back instead of
        ' leaving whatever it set.
        S.basGlobal.gobjRefrigerant.FlgRefprop = False
        S.basScreww.RefpropInfo(blnFound, bln601, bln700, bln800)
        Assert.False(S.basGlobal.gobjRefrigerant.FlgRefprop)
    End Sub
End Class
