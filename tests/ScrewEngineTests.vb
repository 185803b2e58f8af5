Imports System.IO
Imports S = CalroLio.SCREWW
Imports G = CalroLio.SCREWW.basGlobal

' スクリュー性能・限界・機種の代替 (ATLRas1005, ATLNeji1753) をプログラム自身の経路 (RefAirconScrew, basProtecion,
' 機種ツリーの読み方) で確かめる
Public Class ScrewEngineTests

    ' 運転点: NH3 等の冷媒、Tc/Te、2950 rpm、全負荷、ツリーの機種名
    Private Sub SetPoint(ByVal intCycle As Short, ByVal dblTc As Double, ByVal dblTe As Double, ByVal strModel As String, Optional ByVal strModelL As String = "")
        G.gintCycle = intCycle : G.gstrRef = "AMMONIA" : G.gdblTc = dblTc : G.gdblTe = dblTe
        G.gdblSh = 5 : G.gdblSc = 0 : G.gdblShm = 5 : G.gdblScm = 5 : G.gdblToil = 50 : G.gdblSL = 0 : G.gdblDrPd = 0 : G.gdblDrPs = 0
        G.gdblPd = G.gobjRefrigerant.Zpres("AMMONIA", dblTc) : G.gdblPs = G.gobjRefrigerant.Zpres("AMMONIA", dblTe)
        G.gdblLoIp = 1 : G.gdblLoIpH = 1 : G.gdblRpmInputH = 2950 : G.gdblRpmInputL = 2950
        G.gstrSeri = "J" : G.gstrSeriL = "J" : G.gstrModel_name = strModel : G.gstrModelL_name = strModelL
        G.gdblEvFH = 1 : G.gdblEvFL = 1 : G.gdblBkwFH = 1 : G.gdblBkwFL = 1 : G.gstrFlgCutRatioH = "0" : G.gstrFlgCutRatioL = "0"
        G.gstrFlgLsc = If(intCycle = 3, "N", "Y") : G.gstrFlgLgc = "N" : G.gstrFlgAnyVi = "N" : G.gstrFlgOCA = "N"
        G.gblnFlgInjStop = False : G.gblnFlgInjStopL = False : G.gblnFlgOptPort = False : G.gintFlgErrNum = 0
    End Sub

    ' 単段: 能力・動力・吐出温度などが出て、Tc を上げると動力が増え能力が減り、負荷を下げると能力が減る
    <Fact>
    Public Sub SingleStageRunFollowsTcAndLoad()
        SetPoint(3, 35, -10, "170JL-V")
        S.basScreww.RefAirconScrew()
        Assert.True(G.gintFlgErrNum < 0)
        Assert.Equal(2950.0, G.gdblRpm) : Assert.Equal("1.0", G.gstrSpeedRegH)
        Assert.InRange(G.gdblEv, 0.6, 1.0) : Assert.Equal(G.gdblVth * G.gdblEv, G.gdblQvs, 6)
        Assert.InRange(G.gdblTd, G.gdblTc, 130.0) : Assert.True(G.gdblOhr > 0 And G.gdblGl > 0)
        Assert.InRange(G.gdblRt / 860 / G.gdblKw, 2.5, 6.0)      ' COP
        Dim dblRt As Double = G.gdblRt, dblKw As Double = G.gdblKw
        G.gdblTc = 45 : G.gdblPd = G.gobjRefrigerant.Zpres("AMMONIA", 45)
        S.basScreww.RefAirconScrew()
        Assert.Equal(45.0, G.gdblTc)
        Assert.True(G.gdblKw > dblKw And G.gdblRt < dblRt)
        dblRt = G.gdblRt : G.gdblLoIp = 0.5
        S.basScreww.RefAirconScrew()
        Assert.InRange(G.gdblRt, 0.3 * dblRt, 0.6 * dblRt)
    End Sub

    ' 組合せ２段 (高段 170JL / 低段 220JL) と単機２段 (1612LSC): 中間圧が Ps と Pd の間で、両段の動力の和が動力
    <Fact>
    Public Sub TwoStageRunsFindAnIntermediatePressure()
        For Each strModel As String In {"170JL-V", "1612LSC-MBL-*1"}
            SetPoint(If(strModel = "170JL-V", 2S, 1S), 35, -40, strModel, "220JL-V")
            S.basScreww.RefAirconScrew()
            Assert.True(G.gintFlgErrNum < 0)
            Assert.InRange(G.gdblPm, 1.1 * G.gdblPs, G.gdblPd / 1.1)
            Assert.Equal(G.gdblKwPH + G.gdblKwPL, G.gdblKw, 6)
            Assert.True(G.gdblKwPL > 0 And G.gdblRt > 0 And G.gdblGh > G.gdblGl And G.gdblTdH > G.gdblTm)
            Assert.Equal(2950.0, G.gdblRpmL) : Assert.Equal("1.0", G.gstrSpeedRegL)
        Next
    End Sub

    ' 計算できない条件 (Tc < Te) はエンジンの誤り番号 1 で RefAirconScrew がエラーにする
    <Fact>
    Public Sub ImpossiblePointRaisesEngineError()
        SetPoint(3, -20, -10, "170JL-V")
        Assert.ThrowsAny(Of Exception)(Sub() S.basScreww.RefAirconScrew())
        Assert.Equal(1S, G.gintFlgErrNum)
    End Sub

    ' 保護チェック: 範囲内は "N"、範囲外は "Y" で限界値へ (保護なしは "RCharc" で値はそのまま)
    <Fact>
    Public Sub LimitChecksFlagOutOfRangeInput()
        Dim f As String = "", x As Double, y As Double
        G.gblnFlgProtIn = True : G.gstrLeng = "L     " : G.gdblDrPd = 0 : G.gdblDrPs = 0
        x = 35 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("N", f)
        x = 90 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("Y", f) : Assert.InRange(x, 40.0, 70.0)
        x = -10 : S.basProtecion.ProtectTe_Free("J", "170", "AMMONIA", f, x, "0") : Assert.Equal("N", f)
        x = -80 : S.basProtecion.ProtectTe_Free("J", "170", "AMMONIA", f, x, "0") : Assert.Equal("Y", f) : Assert.InRange(x, -62.0, -55.0)
        x = 5 : S.basProtecion.ProtectSc(35, -10, f, x) : Assert.Equal("N", f)
        x = 60 : S.basProtecion.ProtectSc(35, -10, f, x) : Assert.Equal("Y", f) : Assert.Equal(45.0, x)
        x = 0.1 : y = 0.5 : S.basProtecion.ProtectDropPress(3, 14, f, x, y) : Assert.Equal("N", f)
        x = 2 : y = 0.5 : S.basProtecion.ProtectDropPress(3, 14, f, x, y) : Assert.Equal("Ys", f)
        Assert.Equal("N", S.basProtecion.ProtectRefrigerant("AMMONIA"))
        Assert.Equal("Y", S.basProtecion.ProtectRefrigerant("R999"))
        ' 許容軸動力は対象の段 (2 桁コード) だけ判定する
        S.basProtecion.ProtectAbsorbedPower_1612H("12", 2950, 100, f) : Assert.Equal("N", f)
        S.basProtecion.ProtectAbsorbedPower_1612H("12", 2950, 1000, f) : Assert.Equal("Y", f)
        S.basProtecion.ProtectAbsorbedPower_1612H("16", 2950, 1000, f) : Assert.Equal("N", f)
        G.gblnFlgProtIn = False
        x = 90 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("RCharc", f) : Assert.Equal(90.0, x)
    End Sub

    ' 機種ツリー: 版 (Wjpn, Lfac) とサイクルごとにプログラムが開く系列・機種ファイルがあり、各機種の諸元から
    ' 表示型式を作ると Search がたどる機種名 (型式の "-" まで + ポート) に戻る
    <Fact>
    Public Sub ModelListsMatchModelPropertiesAndDisplayNames()
        Dim strSeri As String = "", strName As String = "", strDiam As String = "", strLeng As String = "", strPort As String = "", strSpeed As String = "", strIndi As String
        Dim strEdition As String = CalroLio.Common.basGlobal.gstrEdition
        CalroLio.Common.basGlobal.gstrEdition = "Ejpn_Wjpn_Plab_Upcg_Lfac"
        For Each strCase As String In {"3 Seris", "3 Seris JK", "2 Seris", "2 Seris B", "2 Seris JK", "1 Seric"}
            G.gintCycle = CShort(Left(strCase, 1))
            G.gblnFlgBooster = strCase.EndsWith("B") : G.gblnFlgJKport = strCase.EndsWith("JK")
            For Each strSeries As String In Lines(S.basWord.GetFileName(Mid(strCase, 3, 5)))
                For Each strModel As String In Lines(S.basWord.GetFileName(strSeries))
                    Dim nodSeries As New TreeNode() With {.Name = strSeries}
                    S.basSpecification.GetModelPropertyTreeView(nodSeries.Nodes.Add(strModel, strModel), strSeri, strName, strDiam, strLeng, strPort, strSpeed)
                    Assert.Equal("1.0", strSpeed)
                    If strSeries = "C" Then
                        Assert.Equal(strModel, strDiam)
                    Else
                        Assert.InRange(Val(strDiam), 100.0, 400.0)
                        strIndi = Mid(S.basSpecification.PutIndiModel("AMMONIA", strSeri, strDiam, strLeng, strPort, "N", "N", "N", 0, strSpeed), 2)
                        Assert.Equal(strModel, Left(strIndi, InStr(strIndi, "-")) & Left(strPort, 1))
                    End If
                Next
            Next
        Next
        G.gblnFlgBooster = False : G.gblnFlgJKport = False : CalroLio.Common.basGlobal.gstrEdition = strEdition
    End Sub

    Private Function Lines(ByVal strFile As String) As String()
        Dim strLines() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile))
        Assert.NotEmpty(strLines)
        Return strLines
    End Function
End Class
