Imports System.Reflection
Imports R = CalroLio.RecipW
Imports G = CalroLio.RecipW.basGlobal
Imports C = CalroLio.Common.basGlobal

' レシプロ計算の代替 (ATLRar1071) を三つの画面の経路で確かめる: 入力欄 → Inouts → 計算 → 結果表示と datarres.tmp
Public Class RecipEngineTests

    ' 起動 (DraviDor) と開始画面 (frmRecipW) の Init と同じく字体と言葉ファイル (日本語版) を読み、ボタンと同じく
    ' 画面を置いて開く (画面の Init が一覧を埋める)。メッセージは出さない
    Private Function Open(Of T As Form)(ByVal f As T) As T
        Common.basCommon.GetAppPath()
        C.gstrEdition = "Ejpn_Wjpn_Pjpn_Upcg_Lfac" : C.gblnFlgRetrieve = False
        R.basRECIPW.modFileNameSetting(New ToolStripMenuItem)
        Common.basCommon.LoadFileFont()
        G.frmResin_1 = TryCast(f, R.frmResin) : G.frmReCom_1 = TryCast(f, R.frmReCom) : G.frmReSepa_1 = TryCast(f, R.frmReSepa)
        f.Show()
        Return f
    End Function

    ' 入力欄に打って離れる (画面の Leave の処理)
    Private Sub Type(ByVal f As Form, ByVal box As TextBox, ByVal strText As String)
        box.Text = strText
        f.GetType().GetMethod(box.Name & "_Leave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {box, EventArgs.Empty})
    End Sub

    Private Function Result() As String
        Return IO.File.ReadAllText("datarres.tmp", Text.Encoding.Default)
    End Function

    ' 単段: 機種・能力・動力が出て、能力も動力も回転数に比例し、詳細の datarres.tmp が書かれる
    <Fact>
    Public Sub SingleStageResultsFollowSpeed()
        Dim f = Open(New R.frmResin)
        Type(f, f.txtTe, "-10") : Type(f, f.txtTc, "35")
        f.cmdCalc.PerformClick()
        Assert.Equal("2K", f.lblModelIndi.Text)
        Dim dblRT As Double = Val(f.lblRTIndi.Text), dblKw As Double = Val(f.lblKwIndi.Text)
        Assert.InRange(dblRT / dblKw, 2.5, 5)
        Type(f, f.txtRpm, "1500") : f.cmdCalc.PerformClick()
        Assert.InRange(Val(f.lblRTIndi.Text) / dblRT, 1.49, 1.51)
        Assert.InRange(Val(f.lblKwIndi.Text) / dblKw, 1.49, 1.51)
        Assert.Contains("2K", Result())
        f.Dispose()
    End Sub

    ' 単機二段: 中間圧力は Ps と Pd の間にあり中間温度の飽和圧力、蒸発温度を上げると能力が増える
    <Fact>
    Public Sub CompoundShowsIntermediateStage()
        Dim f = Open(New R.frmReCom)
        Type(f, f.txtTe, "-40") : Type(f, f.txtTc, "35")
        f.cmdCalc.PerformClick()
        Assert.Equal("42A", f.lblModelIndi.Text)
        Dim dblPm As Double = Common.basUnit.CalcUnitCh_Pres(Trim(f.cboPm.Text), Val(f.lblPmIndi.Text))
        Dim dblTm As Double = Common.basUnit.CalcUnitCh_Temp(Trim(f.cboTm.Text), Val(f.lblTmIndi.Text))
        With G.gobjRefrigerant
            Assert.InRange(dblPm, .Zpres("AMMONIA", -40), .Zpres("AMMONIA", 35))
            Assert.Equal(.Zpres("AMMONIA", dblTm), dblPm, 1)
        End With
        Dim dblRT As Double = Val(f.lblRTIndi.Text)
        Type(f, f.txtTe, "-30") : f.cmdCalc.PerformClick()
        Assert.True(Val(f.lblRTIndi.Text) > 1.2 * dblRT)
        f.Dispose()
    End Sub

    ' 組合せ二段: 高段・低段の機種と動力が出て、低段の回転数を上げると能力と中間圧力が上がる
    <Fact>
    Public Sub SeparateTwoStageFollowsLowStageSpeed()
        Dim f = Open(New R.frmReSepa)
        Type(f, f.txtTc, "35")
        Type(f, f.txtPe, CStr(Common.basUnit.IndiUnitCh_Pres(Trim(f.cboPe.Text), G.gobjRefrigerant.Zpres("AMMONIA", -40))))
        f.cmdCalc.PerformClick()
        Assert.Equal({"2K", "2K-B"}, {f.lblModelIndiH.Text, f.lblModelIndiL.Text})
        Assert.True(Val(f.lblKwIndiH.Text) > 0 And Val(f.lblKwIndiL.Text) > 0)
        Dim dblRT As Double = Val(f.lblRTIndi.Text), dblPm As Double = Val(f.lblPmIndi.Text)
        Type(f, f.txtRpmL, "1500") : f.cmdCalc.PerformClick()
        Assert.True(Val(f.lblRTIndi.Text) > dblRT And Val(f.lblPmIndi.Text) > dblPm)
        f.Dispose()
    End Sub

    ' 使用範囲: 範囲外の吐出圧力・回転数は限界値に直され、保護解除で計算すると回転数の限界の言葉が結果に入る
    <Fact>
    Public Sub OutOfRangeSpeedAndPressureAreLimited()
        Dim f = Open(New R.frmResin)
        Type(f, f.txtTe, "-10") : Type(f, f.txtTc, "60")      ' NH3 60 °C は K の最高吐出圧力を超える
        Assert.InRange(Val(f.txtTc.Text), 45, 55)
        Type(f, f.txtRpm, "2500")
        Assert.Equal("1800", Trim(f.txtRpm.Text))
        f.mnuProtect.Checked = True
        Type(f, f.txtRpm, "2500") : f.cmdCalc.PerformClick()
        Assert.Equal("2500", Trim(f.txtRpm.Text))
        Assert.Contains(R.basRECIPW.modWordReading(G.gstrMainWordFile, 224), Result())
        f.Dispose()
    End Sub

    ' 計算できない点: 単段は致命的エラーで結果を出さず、二段は計算不能 (52 = 0) の列に印を書く
    <Fact>
    Public Sub ImpossiblePointsAreReported()
        Dim f = Open(New R.frmResin)
        Type(f, f.txtTe, "-60") : Type(f, f.txtTc, "45")       ' 圧力比が大きすぎて体積効率がない
        f.cmdCalc.PerformClick()
        Assert.True(G.gblnFlgFatalErr)
        Assert.Equal("", f.lblRTIndi.Text)
        f.Dispose()
        Dim h = Open(New R.frmReCom)
        Type(h, h.txtTe, "-40") : Type(h, h.txtTc, "35") : Type(h, h.txtScm, "60")   ' 中間冷却器で過冷却できない
        h.cmdCalc.PerformClick()
        Assert.False(G.gblnFlgFatalErr)
        Assert.Contains(vbTab & "XXXXX", Result())             ' 計算不能の列の印
        h.Dispose()
    End Sub

    ' 一覧のどのシリーズ・気筒にも使用範囲と負荷段があり、機種名は気筒とシリーズから
    <Fact>
    Public Sub EverySeriesInTheListsHasLimitsAndLoads()
        Dim f = Open(New R.frmResin), cbo As New ComboBox, box As New TextBox, strFirst As String = "", intCyl As Short
        For Each blnCompound As Boolean In {False, True}
            If blnCompound Then R.basRECIPW.RecomSeriCboSetting(cbo, -1, strFirst) Else R.basRECIPW.ResinSeriCboSetting(cbo, -1, strFirst, "")
            For Each strSeri As String In cbo.Items
                If blnCompound Then R.basRECIPW.RecomCylCboSetting(f.cboCyl, strSeri, -1, intCyl) Else R.basRECIPW.ResinCylCboSetting(f.cboCyl, strSeri, intCyl)
                For Each strCyl As String In f.cboCyl.Items
                    box.Text = "99999"
                    R.basRECIPW.modChkRpm(box, f.mnuProtect, "AMMONIA", strSeri, CShort(strCyl), 0, 3, 0)
                    Assert.InRange(Val(box.Text), 400, 2000)
                    R.basRECIPW.RcLoadCboSetting(f.cboLoad, "AMMONIA", strSeri, CShort(strCyl))
                    Assert.Equal("100", f.cboLoad.Items(0))
                    Assert.Equal(strCyl & strSeri, G.gobjRar4.RcModelName("AMMONIA", CShort(strCyl), strSeri, 0))
                Next
            Next
        Next
        f.Dispose()
    End Sub
End Class
