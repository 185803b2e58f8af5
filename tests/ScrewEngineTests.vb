Imports System.IO
Imports S = CalroLio.SCREWW

' スクリュー性能・限界・機種の代替 (ATLRas1005, ATLNeji1753) をプログラム自身の経路 (RefAirconScrew, basProtecion,
' 機種ツリーの読み方) で確かめる
Public Class ScrewEngineTests

    ' 運転点: NH3 等の冷媒、Tc/Te、2950 rpm、全負荷、ツリーの機種名
    Private Sub SetPoint(ByVal intCycle As Short, ByVal dblTc As Double, ByVal dblTe As Double, ByVal strModel As String, Optional ByVal strModelL As String = "")
        With S.basGlobal
            .gintCycle = intCycle : .gstrRef = "AMMONIA" : .gdblTc = dblTc : .gdblTe = dblTe
            .gdblSh = 5 : .gdblSc = 0 : .gdblShm = 5 : .gdblScm = 5 : .gdblToil = 50 : .gdblSL = 0 : .gdblDrPd = 0 : .gdblDrPs = 0
            .gdblPd = .gobjRefrigerant.Zpres("AMMONIA", dblTc) : .gdblPs = .gobjRefrigerant.Zpres("AMMONIA", dblTe)
            .gdblLoIp = 1 : .gdblLoIpH = 1 : .gdblRpmInputH = 2950 : .gdblRpmInputL = 2950
            .gstrSeri = "J" : .gstrSeriL = "J" : .gstrModel_name = strModel : .gstrModelL_name = strModelL
            .gdblEvFH = 1 : .gdblEvFL = 1 : .gdblBkwFH = 1 : .gdblBkwFL = 1 : .gstrFlgCutRatioH = "0" : .gstrFlgCutRatioL = "0"
            .gstrFlgLsc = If(intCycle = 3, "N", "Y") : .gstrFlgLgc = "N" : .gstrFlgAnyVi = "N" : .gstrFlgOCA = "N"
            .gblnFlgInjStop = False : .gblnFlgInjStopL = False : .gblnFlgOptPort = False : .gintFlgErrNum = 0
        End With
    End Sub

    ' 単段: 能力・動力・吐出温度などが出て、Tc を上げると動力が増え能力が減り、負荷を下げると能力が減る
    <Fact>
    Public Sub SingleStageRunFollowsTcAndLoad()
        SetPoint(3, 35, -10, "170JL-V")
        S.basScreww.RefAirconScrew()
        With S.basGlobal
            Assert.True(.gintFlgErrNum < 0)
            Assert.Equal(2950.0, .gdblRpm) : Assert.Equal("1.0", .gstrSpeedRegH)
            Assert.InRange(.gdblEv, 0.6, 1.0) : Assert.Equal(.gdblVth * .gdblEv, .gdblQvs, 6)
            Assert.InRange(.gdblTd, .gdblTc, 130) : Assert.True(.gdblOhr > 0 And .gdblGl > 0)
            Assert.InRange(.gdblRt / 860 / .gdblKw, 2.5, 6)      ' COP
            Dim dblRt As Double = .gdblRt, dblKw As Double = .gdblKw
            .gdblTc = 45 : .gdblPd = .gobjRefrigerant.Zpres("AMMONIA", 45)
            S.basScreww.RefAirconScrew()
            Assert.Equal(45.0, .gdblTc)
            Assert.True(.gdblKw > dblKw And .gdblRt < dblRt)
            dblRt = .gdblRt : .gdblLoIp = 0.5
            S.basScreww.RefAirconScrew()
            Assert.InRange(.gdblRt, 0.3 * dblRt, 0.6 * dblRt)
        End With
    End Sub

    ' 組合せ２段 (高段 170JL / 低段 220JL) と単機２段 (1612LSC): 中間圧が Ps と Pd の間で、両段の動力の和が動力
    <Fact>
    Public Sub TwoStageRunsFindAnIntermediatePressure()
        For Each strModel As String In {"170JL-V", "1612LSC-MBL-*1"}
            SetPoint(If(strModel = "170JL-V", 2S, 1S), 35, -40, strModel, "220JL-V")
            S.basScreww.RefAirconScrew()
            With S.basGlobal
                Assert.True(.gintFlgErrNum < 0)
                Assert.InRange(.gdblPm, 1.1 * .gdblPs, .gdblPd / 1.1)
                Assert.Equal(.gdblKwPH + .gdblKwPL, .gdblKw, 6)
                Assert.True(.gdblKwPL > 0 And .gdblRt > 0 And .gdblGh > .gdblGl And .gdblTdH > .gdblTm)
                Assert.Equal(2950.0, .gdblRpmL) : Assert.Equal("1.0", .gstrSpeedRegL)
            End With
        Next
    End Sub

    ' 計算できない条件 (Tc < Te) はエンジンの誤り番号 1 で RefAirconScrew がエラーにする
    <Fact>
    Public Sub ImpossiblePointRaisesEngineError()
        SetPoint(3, -20, -10, "170JL-V")
        Assert.ThrowsAny(Of Exception)(Sub() S.basScreww.RefAirconScrew())
        Assert.Equal(1S, S.basGlobal.gintFlgErrNum)
    End Sub

    ' 保護チェック: 範囲内は "N"、範囲外は "Y" で限界値へ (保護なしは "RCharc" で値はそのまま)
    <Fact>
    Public Sub LimitChecksFlagOutOfRangeInput()
        Dim f As String = "", x As Double, y As Double
        With S.basGlobal
            .gblnFlgProtIn = True : .gstrLeng = "L     " : .gdblDrPd = 0 : .gdblDrPs = 0
            x = 35 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("N", f)
            x = 90 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("Y", f) : Assert.InRange(x, 40, 70)
            x = -10 : S.basProtecion.ProtectTe_Free("J", "170", "AMMONIA", f, x, "0") : Assert.Equal("N", f)
            x = -80 : S.basProtecion.ProtectTe_Free("J", "170", "AMMONIA", f, x, "0") : Assert.Equal("Y", f) : Assert.InRange(x, -62, -55)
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
            .gblnFlgProtIn = False
            x = 90 : S.basProtecion.ProtectTc_Free("J", "170", "AMMONIA", f, x) : Assert.Equal("RCharc", f) : Assert.Equal(90.0, x)
        End With
    End Sub

    ' 機種ツリー: 版 (Wjpn, Lfac) とサイクルごとにプログラムが開く系列・機種ファイルがあり、各機種の諸元から
    ' 表示型式を作ると Search がたどる機種名 (型式の "-" まで + ポート) に戻る
    <Fact>
    Public Sub ModelListsMatchModelPropertiesAndDisplayNames()
        Dim strSeri, strName, strDiam, strLeng, strPort, strSpeed, strIndi As String
        CalroLio.Common.basGlobal.gstrEdition = "Ejpn_Wjpn_Plab_Upcg_Lfac"
        For Each strCase As String In {"3 Seris", "3 Seris JK", "2 Seris", "2 Seris B", "2 Seris JK", "1 Seric"}
            S.basGlobal.gintCycle = CShort(Left(strCase, 1))
            S.basGlobal.gblnFlgBooster = strCase.EndsWith("B") : S.basGlobal.gblnFlgJKport = strCase.EndsWith("JK")
            For Each strSeries As String In Lines(S.basWord.GetFileName(Mid(strCase, 3, 5)))
                For Each strModel As String In Lines(S.basWord.GetFileName(strSeries))
                    Dim nodSeries As New TreeNode() With {.Name = strSeries}
                    S.basSpecification.GetModelPropertyTreeView(nodSeries.Nodes.Add(strModel, strModel), strSeri, strName, strDiam, strLeng, strPort, strSpeed)
                    Assert.Equal("1.0", strSpeed)
                    If strSeries = "C" Then
                        Assert.Equal(strModel, strDiam)
                    Else
                        Assert.InRange(Val(strDiam), 100, 400)
                        strIndi = Mid(S.basSpecification.PutIndiModel("AMMONIA", strSeri, strDiam, strLeng, strPort, "N", "N", "N", 0, strSpeed), 2)
                        Assert.Equal(strModel, Left(strIndi, InStr(strIndi, "-")) & Left(strPort, 1))
                    End If
                Next
            Next
        Next
        S.basGlobal.gblnFlgBooster = False : S.basGlobal.gblnFlgJKport = False
    End Sub

    Private Function Lines(ByVal strFile As String) As String()
        Dim strLines() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile))
        Assert.NotEmpty(strLines)
        Return strLines
    End Function
End Class
