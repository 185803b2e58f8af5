' Stand-in for the outside library ATLNeji1753 (not available here): screw application limits (Neji2) as plain
' ranges of speed, pressure, temperature, pressure ratio and power, and model properties (Neji3) from the model
' geometry of ATLRas1005.vb. Limit flags: "Y" (or "Y1"/"Y2"...) out of range, "RCharc" outside the reference
' range, "N" in range.
Imports ATLRefcat913
Imports ATLRas1005
Namespace ATLNeji1753
    Friend Module Limits
        Friend Const PsMin As Double = 0.2      ' kgf/cm2 abs

        ' 吐出圧力の上限 kgf/cm2 abs
        Friend Function PdMax(ByVal strRef As String) As Double
            Return If(strRef = "CO2", 52, 26)
        End Function

        Friend Function TcMax(ByVal strRef As String) As Double
            Return Math.Min(RefProps.SatTemp(strRef, PdMax(strRef)), RefProps.CriticalTemp(strRef) - 5)
        End Function

        Friend Function TeMin(ByVal strRef As String) As Double
            Return Math.Max(-60, RefProps.SatTemp(strRef, PsMin))
        End Function

        ' 許容軸動力 kW: ロータのトルク上限 (∝ D^3) × 回転数
        Friend Function PowerMax(ByVal dblDiamMM As Double, ByVal dblRpm As Double) As Double
            Return 40 * (dblDiamMM / 1000) ^ 3 * dblRpm
        End Function

        ' 範囲 [dblLo, dblHi] の外: 入力保護ありは限界値にして下限 strLo / 上限 strHi、なしは "RCharc"。
        ' 参考範囲 [dblRefLo, dblRefHi] の外は "RCharc"、内は "N"
        Friend Function Range(ByVal blnProtIn As Boolean, ByRef dblX As Double, ByVal dblLo As Double, ByVal dblHi As Double,
                              ByVal dblRefLo As Double, ByVal dblRefHi As Double, ByVal strLo As String, ByVal strHi As String) As String
            If dblX < dblLo Or dblX > dblHi Then
                If Not blnProtIn Then Return "RCharc"
                Range = If(dblX < dblLo, strLo, strHi)
                dblX = Math.Min(dblHi, Math.Max(dblLo, dblX))
                Return Range
            End If
            Return If(dblX < dblRefLo Or dblX > dblRefHi, "RCharc", "N")
        End Function
    End Module

    ''' <summary>性能 (SCREWW はこのオブジェクトを作るだけで使わない)</summary>
    Public Class Neji1
    End Class

    ''' <summary>使用限界のチェック</summary>
    Public Class Neji2
        ' 回転数: 1000 rpm 〜 4500 (径 200 以下) / 3600 rpm, 参考 1450 〜 3600 rpm; "Y1" 超過, "Y2" 不足
        Public Sub K_T_KK(ByVal blnProtIn As Boolean, ByVal strDiam As String, ByVal strLeng As String, ByRef strFlg As String, ByRef dblRpm As Double, ByVal strSeri As String)
            strFlg = Range(blnProtIn, dblRpm, 1000, If(DiamMM(strDiam) <= 200, 4500, 3600), 1450, 3600, "Y2", "Y1")
        End Sub

        Public Sub K_N_KK(ByVal blnProtIn As Boolean, ByVal strDiam As String, ByRef strFlg As String, ByRef dblRpm As Double)
            K_T_KK(blnProtIn, strDiam, "", strFlg, dblRpm, "C")
        End Sub

        Public Sub A_T_KK(ByVal blnProtIn As Boolean, ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String, ByVal strLeng As String, ByRef strFlg As String, ByRef dblPd As Double)
            strFlg = Range(blnProtIn, dblPd, PsMin, PdMax(strRef), PsMin, 0.9 * PdMax(strRef), "Y", "Y")
        End Sub

        Public Sub A_K_KK(ByVal blnProtIn As Boolean, ByVal strSeri As String, ByVal strDiam As String, ByVal strRef As String, ByVal strLeng As String, ByRef strFlg As String, ByRef dblPs As Double, ByVal strCutRatio As String)
            strFlg = Range(blnProtIn, dblPs, PsMin, PdMax(strRef) / 2, 2 * PsMin, PdMax(strRef) / 2, "Y", "Y")
        End Sub

        ' 油圧は吐出圧力 + 1 以上
        Public Sub A_KY_KK(ByVal blnProtIn As Boolean, ByVal dblKappa As Double, ByVal strSeri As String, ByVal strDiam As String, ByVal strLeng As String,
                           ByVal dblPd As Double, ByVal dblPs As Double, ByVal strRef As String, ByVal strPort As String, ByRef strFlg As String, ByVal dblPoil As Double)
            strFlg = If(dblPoil - dblPd < 1, "RCharc", "N")
        End Sub

        ' 中間圧で油を噴射するには吐出との差が 1 以上 ("Y", 単段は "Y3")
        Public Sub A_C2(ByVal strJacket As String, ByVal strOcd As String, ByVal dblPd As Double, ByVal dblPm As Double, ByVal strDiam As String, ByRef strFlg As String, ByVal intCycle As Short)
            strFlg = If(dblPd - dblPm < 1, If(intCycle = 3, "Y3", "Y"), "N")
        End Sub

        ' 320LL / 250LL は吐出 20 kgf/cm2 abs まで
        Public Function A_T_S(ByVal strDiam As String, ByVal strLeng As String, ByVal dblP As Double) As Boolean
            Return dblP > 20
        End Function

        Public Function A_T_S250(ByVal strDiam As String, ByVal strLeng As String, ByVal dblP As Double) As Boolean
            Return dblP > 20
        End Function

        ' カット率は 15 % まで
        Public Sub CUT(ByVal strSeri As String, ByVal strDiam As String, ByVal strCutRatio As String, ByRef strFlg As String)
            strFlg = If(Val(strCutRatio) < 0 Or Val(strCutRatio) > 15, "Y", "N")
        End Sub

        ' 給油温度 25 〜 65 °C, 参考 55 °C まで (値は変えない)
        Public Sub O_KY_KK(ByVal blnProtIn As Boolean, ByVal strDiam As String, ByRef strFlg As String, ByVal dblToil As Double)
            strFlg = Range(blnProtIn, dblToil, 25, 65, 25, 55, "Y", "Y")
        End Sub

        ' FM: 差圧が 3 未満なら油差圧を 3 にする
        Public Sub P_FM(ByVal strRef As String, ByVal dblKappa As Double, ByVal strDiam As String, ByVal dblPd As Double, ByVal dblPs As Double, ByRef blnFlg As Boolean, ByRef dbldPoil As Double)
            blnFlg = (dblPd - dblPs < 3)
            If blnFlg Then dbldPoil = Math.Max(dbldPoil, 3)
        End Sub

        ' 軸受荷重: 差圧 25 まで, 参考 20 まで
        Public Sub S_KY_KK(ByVal blnProtIn As Boolean, ByVal dblKappa As Double, ByVal strSeri As String, ByVal strDiam As String, ByVal strLeng As String, ByVal strPort As String,
                           ByVal dblPd As Double, ByVal dblPs As Double, ByRef strFlg As String, ByVal dbldPoil As Double)
            Dim dblDp As Double = dblPd - dblPs
            strFlg = Range(blnProtIn, dblDp, -1.0E+30, 25, -1.0E+30, 20, "Y", "Y")
        End Sub

        ' J: 給油差圧 Pd + dPoil - P が 5.1 未満で "Y"; その他: 差圧 Pd - P が 25 を超えると "Y" (保護ありは Pd を下げる)
        Public Sub S_S_KK(ByVal blnProtIn As Boolean, ByVal dblKappa As Double, ByVal strSeri As String, ByVal strDiam As String, ByVal dblP As Double,
                          ByVal dbldPoil As Double, ByVal strPort As String, ByRef strFlg As String, ByRef dblPd As Double)
            If strSeri = "J" Then
                strFlg = If(dblPd + dbldPoil - dblP < 5.1, "Y", "N")
            Else
                Dim dblDp As Double = dblPd - dblP
                strFlg = Range(blnProtIn, dblDp, -1.0E+30, 25, -1.0E+30, 25, "Y", "Y")
                dblPd = dblP + dblDp
            End If
        End Sub

        ' 圧縮比 30 まで
        Public Function C_R(ByVal dbldPoil As Double, ByVal dblPlow As Double, ByVal dblPhigh As Double, ByVal strSeri As String, ByVal strDiam As String) As String
            Return If(dblPhigh <= dblPlow Or dblPhigh > 30 * dblPlow, "Y", "N")
        End Function

        ' 単段の圧縮比 20 (エコノマイザ付 25) まで
        Public Function C_R_max(ByVal dbldPoil As Double, ByVal dblPs As Double, ByVal dblPd As Double, ByVal strSeri As String, ByVal strDiam As String, ByVal strLsc As String, ByVal strPort As String) As String
            Return If(dblPd > If(strLsc = "Y", 25, 20) * dblPs, "Y", "N")
        End Function

        ' 吐出温度 130 °C まで
        Public Function O_T(ByVal dblTd As Double, ByVal strSeri As String, ByVal strDiam As String) As String
            Return If(dblTd > 130, "Y", "N")
        End Function

        ' 吐出過熱度 10 K 未満は液戻りのおそれ
        Public Function O_Tsh(ByVal dblTd As Double, ByVal dblTc As Double, ByVal strRef As String) As String
            Return If(dblTd - dblTc < 10, "Y", "N")
        End Function

        ' 負荷 10 〜 100 %
        Public Sub SK(ByVal strSeri As String, ByVal strDiam As String, ByVal blnHiStage As Boolean, ByRef dblLo As Double, ByRef strFlg As String)
            strFlg = Range(True, dblLo, 0.1, 1, 0.1, 1, "Y", "Y")
        End Sub

        ' FM / i の負荷刻みは 25 % 以上
        Public Function SK_FM(ByVal dblStep As Double) As Double
            Return Math.Max(dblStep, 0.25)
        End Function

        Public Sub Vi(ByRef strFlg As String, ByVal dblVi As Double)
            strFlg = If(dblVi < 1.5 Or dblVi > 7, "Y", "N")
        End Sub

        Public Function YS_E(ByVal strSeri As String, ByVal strPort As String) As Double
            Return 0.3
        End Function

        ' 電動機: 開放形は機械の許容軸動力 (3600 rpm), 密閉形 "22H" などは 220 kW
        Public Function JD_H_Open(ByVal strDiam As String, ByVal strMotor As String, ByVal dblKw As Double) As Boolean
            Return dblKw > PowerMax(DiamMM(strDiam), 3600)
        End Function

        Public Function JD_H(ByVal strDiam As String, ByVal strMotor As String, ByVal dblKw As Double) As Boolean
            Return dblKw > Val(strMotor) * 10
        End Function

        ' 許容軸動力: strDiam が対象の径 (単機２段機は 2 桁コード) のときだけ判定する
        Private Sub JD(ByVal strWant As String, ByVal dblMM As Double, ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            strFlg = If(strDiam = strWant And dblKw > PowerMax(dblMM, dblRpm), "Y", "N")
        End Sub

        Public Sub JD_S(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("320", 320, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S2016(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("2016", 200, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S1610H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("10", 100, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S1612H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("12", 125, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S2016H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("16", 160, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S2520H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("20", 200, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S3225H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("25", 250, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S4032H(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("32", 320, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S1610L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("16", 160, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S1612L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("16", 160, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S2016L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("20", 200, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S2520L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("25", 250, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S3225L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("32", 320, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S4032L(ByVal strDiam As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("40", 400, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S125(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("125", 125, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S140(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("140", 140, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S160(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("160", 160, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S200(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("200", 200, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S250(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("250", 250, strDiam, dblRpm, dblKw, strFlg)
        End Sub
        Public Sub JD_S400(ByVal strDiam As String, ByVal strLeng As String, ByVal dblRpm As Double, ByVal dblKw As Double, ByRef strFlg As String)
            JD("400", 400, strDiam, dblRpm, dblKw, strFlg)
        End Sub
    End Class

    ''' <summary>機種の諸元</summary>
    Public Class Neji3
        ' ロータ回転数 = 入力回転数 × 増速比
        Public Function K_MK(ByVal strSeri As String, ByVal strSpeedReg As String, ByVal dblRpmInput As Double) As Double
            Return dblRpmInput * SpeedRatio(strSpeedReg)
        End Function

        Public Function K_NK(ByVal strSeri As String, ByVal strSpeedReg As String, ByVal dblRpm As Double) As Double
            Return dblRpm / SpeedRatio(strSpeedReg)
        End Function

        ' 機種コード: 径 3 + 長さ 6 + ポート 4 桁
        Public Function K_G(ByVal strDiam As String, ByVal strLeng As String, ByVal strPort As String) As String
            Return Left(strDiam & Space(3), 3) & Left(strLeng & Space(6), 6) & Left(strPort & Space(4), 4)
        End Function

        ' 機種コードの行程容積 m3/h
        Public Function RO_2(ByVal strModel As String, ByVal strOld As String, ByVal dblRpm As Double, ByVal strOpt As String) As Double
            Return Swept(Left(strModel, 3), Mid(strModel & " ", 4, 6), dblRpm)
        End Function

        ' ポートの内部容積比 (可変 V ポートは 3.65)
        Public Function Vi(ByVal strPort As String, ByVal strSeri As String) As Double
            Return If(PortVi(strPort, strSeri) > 0, PortVi(strPort, strSeri), 3.65)
        End Function

        Public Function K_P(ByVal blnOptPort As Boolean, ByVal blnOptBooster As Boolean, ByVal strOptPort As String) As String
            Return Left(Left(strOptPort & " ", 1) & If(blnOptBooster, "B", "") & Space(3), 3)
        End Function

        ' 単機２段機の高段・低段の機種コード
        Public Sub K_S1(ByVal strDiam As String, ByRef strModelL As String, ByRef strModelH As String, ByRef dblKAinputH As Double)
            Dim dL, lL, pL, dH, lH, pH As String
            Compound(strDiam, dL, lL, pL, dH, lH, pH)
            strModelL = K_G(dL, lL, pL) : strModelH = K_G(dH, lH, pH) : dblKAinputH = 1
        End Sub
    End Class
End Namespace
