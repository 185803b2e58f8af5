' Maps numeric unit codes to the label strings defined in basGlobal, and converts values between
' the application's base units and the unit a user has selected. The UnitEntry routines fill list
' controls: the caller passes a code and receives the label through the ByRef string. The
' conversion functions come in Calc/Indi pairs per quantity. Each pair calls opposite-direction
' methods on the shared gobjUnit1 converter, and both return the value unchanged when the label is
' the base unit. Results depend only on the label text matched in Select Case, so the labels
' passed in must equal the basGlobal constants.
Option Explicit On

Namespace Common
Module basUnit
    '------------------------------------------------------------------------------
    '   概要    ：ComboBox,ListBoxに入力する単位を出力する
    '   引数    ：IEntry　-> コード値
    '             Entry　 <- 単位
    '   復帰値　：なし
    '   備考    ：
    '
    Public Sub UnitEntry_Temp(ByRef IEntry As Short, ByRef Entry As String)
        ' Code 1 gives degC and code 2 gives F. Any other code, including 0 or a negative, writes
        ' "2", the number of codes handled, as text instead of a label. IEntry is ByRef but is
        ' never changed.
        Select Case IEntry
            Case 1
                Entry = gcstrDEGC
            Case 2
                Entry = gcstrDEGF
            Case Else
                Entry = "2"
        End Select
    End Sub

    '------------------------------------------------------------------------------
    '   概要    ：ComboBox,ListBoxに入力する単位を出力する
    '   引数    ：IEntry　-> コード値
    '             Entry　 <- 単位
    '   復帰値　：なし
    '   備考    ：
    '
    Public Sub UnitEntry_Heat(ByRef IEntry As Short, ByRef Entry As String)
        ' Codes 1 to 6 follow the order Mcal/h, kcal/h, kBTU/H, kW, JRt, TR. Any other code writes
        ' "6", the count of codes, instead of a label.
        Select Case IEntry
            Case 1
                Entry = gcstrMCPH
            Case 2
                Entry = gcstrKCPH
            Case 3
                Entry = gcstrKBPH
            Case 4
                Entry = gcstrKW
            Case 5
                Entry = gcstrJRT
            Case 6
                Entry = gcstrUSRT
            Case Else
                Entry = "6"
        End Select
    End Sub

    '------------------------------------------------------------------------------
    '   概要    ：ComboBox,ListBoxに入力する単位を出力する
    '   引数    ：IEntry　-> コード値
    '             Entry　 <- 単位
    '   復帰値　：なし
    '   備考    ：
    '
    Public Sub UnitEntry_SpecificHeat(ByRef IEntry As Short, ByRef Entry As String)
        ' Codes 1 to 3 give kcal/kgC, J/kgK and Btu/lbF. Code 0 or 4 writes "3".
        Select Case IEntry
            Case 1
                Entry = gcstrKCPKGC
            Case 2
                Entry = gcstrJPKGK
            Case 3
                Entry = gcstrBPLBF
            Case Else
                Entry = "3"
        End Select
    End Sub

    '------------------------------------------------------------------------------
    '   概要    ：ComboBox,ListBoxに入力する単位を出力する
    '   引数    ：IEntry　-> コード値
    '             Entry　 <- 単位
    '   復帰値　：なし
    '   備考    ：
    '
    Public Sub UnitEntry_Density(ByRef IEntry As Short, ByRef Entry As String)
        ' Codes 1 to 3 give kg/L, kg/m3 and lb/USgal. Anything else writes "3".
        Select Case IEntry
            Case 1
                Entry = gcstrKGPL
            Case 2
                Entry = gcstrKGPM3
            Case 3
                Entry = gcstrLBPGAL
            Case Else
                Entry = "3"
        End Select
    End Sub

    '------------------------------------------------------------------------------
    '   概要    ：ComboBox,ListBoxに入力する単位を出力する
    '   引数    ：IEntry　-> コード値
    '             Entry　 <- 単位
    '   復帰値　：なし
    '   備考    ：
    '
    Public Sub UnitEntry_Pres(ByRef IEntry As Short, ByRef Entry As String)
        ' Only the five absolute labels have codes here; gauge units and mmHgA cannot be chosen
        ' through this routine. Any other code writes "5".
        Select Case IEntry
            Case 1
                Entry = gcstrMPAA
            Case 2
                Entry = gcstrKPAA
            Case 3
                Entry = gcstrBARA
            Case 4
                Entry = gcstrKPCA
            Case 5
                Entry = gcstrPSIA
            Case Else
                Entry = "5"
        End Select
    End Sub

    '------------------------------------------------------------------------------
    '   概要    ：温度単位をＣと見て、摂氏表示に単位換算する
    '             （主に、温度差の変換で使用）
    '   引数    ：astrUnit                  -> 温度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：函数名                    <- 換算後の値
    '
    Public Function CalcUnitCh_dTemp(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' A temperature difference converts by scale only, with no offset, so the F branch calls
        ' the d-prefixed method. By the standard scale, a rise of 18 F is a rise of 10 degC. Any
        ' label other than "F", including degC, Nothing or an unknown string, returns the value
        ' unchanged. astrUnit is ByRef but never assigned, so the caller's variable is untouched.
        Select Case astrUnit
            Case gcstrDEGF
                CalcUnitCh_dTemp = gobjUnit1.Temp_dF_dC(adblValue)
            Case Else
                CalcUnitCh_dTemp = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：温度単位をＣと見て、摂氏表示に単位換算する
    '   引数    ：astrUnit                  -> 温度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：函数名                    <- 換算後の値
    '
    Public Function CalcUnitCh_Temp(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Converts an actual reading, so the Fahrenheit offset applies as well as the scale. With
        ' any label other than "F", the input is taken as already in degC and passed through.
        Select Case astrUnit
            Case gcstrDEGF
                CalcUnitCh_Temp = gobjUnit1.Temp_F_C(adblValue)
            Case Else
                CalcUnitCh_Temp = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：摂氏表示することを前提に温度単位への換算
    '             （主に、温度差の変換で使用）
    '   引数    ：astrUnit                  -> 温度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：函数名                    <- 換算後の値
    '
    Public Function IndiUnitCh_dTemp(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Mirror of CalcUnitCh_dTemp: the same label test, with the library call in the opposite
        ' direction. Use it for displaying differences, not readings.
        Select Case astrUnit
            Case gcstrDEGF
                IndiUnitCh_dTemp = gobjUnit1.Temp_dC_dF(adblValue)
            Case Else
                IndiUnitCh_dTemp = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：摂氏表示することを前提に温度単位への換算
    '　　　　　　　（温度そのものを扱う時、及び圧力の摂氏単位への換算時に使用）
    '
    '   引数    ：astrUnit                  -> 温度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：函数名                    <- 換算後の値
    '
    Public Function IndiUnitCh_Temp(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Use this, not the d variant, for absolute temperatures. Mixing the two shifts a
        ' Fahrenheit result by the scale offset.
        Select Case astrUnit
            Case gcstrDEGF
                IndiUnitCh_Temp = gobjUnit1.Temp_C_F(adblValue)
            Case Else
                IndiUnitCh_Temp = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：熱量単位をkcal/hと見て、指定された熱量単位に
    '   　　　　　単位換算する
    '   引数    ：astrUnit                  -> 比熱単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    Public Function CalcUnitCh_Heat(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' There is no Case Else. A label outside the six heat constants, such as Nothing or a
        ' misspelt unit, matches nothing, and the function returns the Double default 0, not the
        ' input value.
        Select Case astrUnit

            Case gcstrKW

                'kcal/hをkWに変換
                CalcUnitCh_Heat = gobjUnit1.Capacity_kW_kcal(adblValue)

            Case gcstrMCPH

                'kcal/hをMcal/hに変換
                CalcUnitCh_Heat = gobjUnit1.Capacity_Mcal_kcal(adblValue)

            Case gcstrKBPH

                'kcal/hをkBtu/Hに変換
                CalcUnitCh_Heat = gobjUnit1.Capacity_kBtu_kcal(adblValue)

            Case gcstrJRT

                'kcal/hをJRtに変換
                CalcUnitCh_Heat = gobjUnit1.Capacity_JRt_kcal(adblValue)

            Case gcstrUSRT

                'kcal/hをTRに変換
                CalcUnitCh_Heat = gobjUnit1.Capacity_USRt_kcal(adblValue)

            ' kcal/h is the base unit, so no library call is made.
            Case gcstrKCPH

                'kcal/hをkcal/hに変換
                CalcUnitCh_Heat = adblValue

        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：熱量単位をkcal/hと見て、指定された熱量単位に
    '   　　　　　単位換算する
    '   引数    ：astrUnit                  -> 比熱単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    Public Function IndiUnitCh_Heat(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Each branch calls the library method with kcal first in its name, the reverse of
        ' CalcUnitCh_Heat for the same label. An unmatched label again returns 0.
        Select Case astrUnit

            Case gcstrKW

                'kcal/hをkWに変換
                IndiUnitCh_Heat = gobjUnit1.Capacity_kcal_kW(adblValue)

            Case gcstrMCPH

                'kcal/hをMCalに変換
                IndiUnitCh_Heat = gobjUnit1.Capacity_kcal_Mcal(adblValue)

            Case gcstrKBPH

                'kcal/hをkBtu/Hに変換
                IndiUnitCh_Heat = gobjUnit1.Capacity_kcal_kBtu(adblValue)

            Case gcstrJRT

                'kcal/hをJRtに変換
                IndiUnitCh_Heat = gobjUnit1.Capacity_kcal_JRt(adblValue)

            Case gcstrUSRT

                'kcal/hをTRに変換
                IndiUnitCh_Heat = gobjUnit1.Capacity_kcal_USRt(adblValue)

            Case gcstrKCPH

                'kcal/hをkcal/hに変換
                IndiUnitCh_Heat = adblValue

        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：比熱単位をkcal/kgKと見て、指定された比熱単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 比熱単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                          <- 換算後の値
    '
    Public Function CalcUnitCh_SpecificHeat(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' The kcal/kgC label is the base and is returned as is. J/kgK and Btu/lbF go through
        ' gobjUnit1. Any other label falls through every case and returns 0.
        Select Case astrUnit
            Case gcstrJPKGK
                CalcUnitCh_SpecificHeat = gobjUnit1.SpecificHeat_JpkgK_kcalpkgC(adblValue)
            Case gcstrBPLBF
                CalcUnitCh_SpecificHeat = gobjUnit1.SpecificHeat_BtuplbF_kcalpkgC(adblValue)
            Case gcstrKCPKGC
                CalcUnitCh_SpecificHeat = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：比熱単位をkcal/kgKと見て、指定された比熱単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 比熱単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    Public Function IndiUnitCh_SpecificHeat(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Reverse direction of CalcUnitCh_SpecificHeat, with the same three labels and the same 0
        ' result for an unknown label.
        Select Case astrUnit
            Case gcstrJPKGK
                IndiUnitCh_SpecificHeat = gobjUnit1.SpecificHeat_kcalpkgC_JpkgK(adblValue)
            Case gcstrBPLBF
                IndiUnitCh_SpecificHeat = gobjUnit1.SpecificHeat_kcalpkgC_BtuplbF(adblValue)
            Case gcstrKCPKGC
                IndiUnitCh_SpecificHeat = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：密度単位をkg/lと見て、指定された単位質量単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 密度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                          <- 換算後の値
    '
    Public Function CalcUnitCh_Density(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' kg/L is the base and passes through. kg/m3 and lb/USgal go through gobjUnit1. An
        ' unmatched label returns 0.
        Select Case astrUnit
            Case gcstrKGPM3
                CalcUnitCh_Density = gobjUnit1.Density_kgpm3_kgpL(adblValue)
            Case gcstrLBPGAL
                CalcUnitCh_Density = gobjUnit1.Density_lbpUSgal_kgpL(adblValue)
            Case gcstrKGPL
                CalcUnitCh_Density = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：密度単位をkg/lと見て、指定された単位質量単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 密度単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    Public Function IndiUnitCh_Density(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Reverse direction of CalcUnitCh_Density; an unknown label returns 0.
        Select Case astrUnit
            Case gcstrKGPM3
                IndiUnitCh_Density = gobjUnit1.Density_kgpL_kgpm3(adblValue)
            Case gcstrLBPGAL
                IndiUnitCh_Density = gobjUnit1.Density_kgpL_lbpUSgal(adblValue)
            Case gcstrKGPL
                IndiUnitCh_Density = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：圧力単位をｋｇ／ｃ㎡と見て、指定された圧力単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 圧力単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    '   備考    ：アプリケーション上、大気圧の２単位系列の圧力単位は、各々
    '             絶対圧力相当、ゲージ圧力相当（大気圧を0とした）とする
    '
    Public Function CalcUnitCh_Pres(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' There are three outcomes. The four SI and imperial absolute labels convert through
        ' gobjUnit1, and kgf/cm2A passes through. The gauge labels, mmHgA and kgf/cm2G leave by
        ' Exit Function before any assignment, so they return 0. Only a label that matches none of
        ' the listed constants, such as "atm" or Nothing, returns -1E+10. That makes an
        ' unrecognised label distinguishable from a recognised but unconverted one.
        Select Case astrUnit

            Case gcstrMPAA

                'kgf/cm2をMPaAに変換
                CalcUnitCh_Pres = gobjUnit1.Pres_MPa_kgf(adblValue)

            Case gcstrKPAA

                'kgf/cm2をkPaAに変換
                CalcUnitCh_Pres = gobjUnit1.Pres_kPa_kgf(adblValue)

            Case gcstrBARA

                'kgf/cm2をbarAに変換
                CalcUnitCh_Pres = gobjUnit1.Pres_bar_kgf(adblValue)

            Case gcstrPSIA

                'kgf/cm2をPSIAに変換
                CalcUnitCh_Pres = gobjUnit1.Pres_psi_kgf(adblValue)

            Case gcstrMPAG

                ' Exit Function here returns the function's default value, 0. No gauge-to-absolute
                ' offset is applied anywhere in this routine.
                Exit Function

            Case gcstrKPAG

                Exit Function

            Case gcstrBARG

                Exit Function

            Case gcstrPSIG

                Exit Function

            Case gcstrHGA

                Exit Function

            Case gcstrHGG

                Exit Function

            ' kgf/cm2A is the base unit, so the value is returned unchanged.
            Case gcstrKPCA

                'kgf/cm2をkgf/cm2に変換
                CalcUnitCh_Pres = adblValue

            Case gcstrKPCG

                Exit Function

            Case Else

                CalcUnitCh_Pres = -1E+10

        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：圧力単位をｋｇ／ｃ㎡と見て、指定された圧力単位に
    '             単位換算する
    '   引数    ：astrUnit                  -> 圧力単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    '   備考    ：アプリケーション上、大気圧の２単位系列の圧力単位は、各々
    '             絶対圧力相当、ゲージ圧力相当（大気圧を0とした）とする
    '
    Public Function IndiUnitCh_Pres(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Mirrors CalcUnitCh_Pres with library calls in the opposite direction. It has the same
        ' split: converted absolute labels, a kgf/cm2A pass-through, 0 for gauge labels and mmHgA,
        ' and -1E+10 for unlisted labels.
        Select Case astrUnit

            Case gcstrMPAA

                'kgf/cm2をMPaAに変換
                IndiUnitCh_Pres = gobjUnit1.Pres_kgf_MPa(adblValue)

            Case gcstrKPAA

                'kgf/cm2をkPaAに変換
                IndiUnitCh_Pres = gobjUnit1.Pres_kgf_kPa(adblValue)

            Case gcstrBARA

                'kgf/cm2をbarAに変換
                IndiUnitCh_Pres = gobjUnit1.Pres_kgf_bar(adblValue)

            Case gcstrPSIA

                'kgf/cm2をPSIAに変換
                IndiUnitCh_Pres = gobjUnit1.Pres_kgf_psi(adblValue)

            Case gcstrMPAG

                ' Returns 0 without conversion, as do the other Exit Function branches below.
                Exit Function

            Case gcstrKPAG

                Exit Function

            Case gcstrBARG

                Exit Function

            Case gcstrPSIG

                Exit Function

            Case gcstrHGA

                Exit Function

            Case gcstrHGG

                Exit Function

            Case gcstrKPCA

                'kgf/cm2をkgf/cm2に変換
                IndiUnitCh_Pres = adblValue

            Case gcstrKPCG

                Exit Function

            Case Else

                IndiUnitCh_Pres = -1E+10

        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：体積流量（気体）単位をm3/hと見て、指定された体積
    '             流量単位に単位換算する
    '   引数    ：astrUnit                  -> 体積流量単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    '   備考    ：アプリケーション上、ＣＦＭのみ決定している
    '
    Public Function IndiUnitCh_VolumeFlow_Vap(ByRef astrUnit As String, ByVal adblValue As Double) As Double

        ' Only CFM and m3/h are recognised. m3/h is the base and passes through, and any other
        ' label, including the liquid-flow labels, returns 0.
        Select Case astrUnit
            Case gcstrF3PM
                'm3/hをCFMに変換
                IndiUnitCh_VolumeFlow_Vap = gobjUnit1.Flow_m3ph_ft3pm(adblValue)
            Case gcstrM3PH
                IndiUnitCh_VolumeFlow_Vap = adblValue
        End Select

    End Function

    '------------------------------------------------------------------------------
    '   概要    ：体積流量（液体）単位をL/minと見て、指定された体積
    '             流量単位に単位換算する
    '   引数    ：astrUnit                  -> 体積流量単位
    '             adblValue                  -> 単位換算前の値
    '   復帰値　：                      　　<- 換算後の値
    '
    '   備考    ：アプリケーション上、"USGPM"のみ決定している
    '
    Public Function IndiUnitCh_VolumeFlow_Liq(ByRef astrUnit As String, ByVal adblValue As Double) As Double
        ' L/min is the base and passes through, and USGPM converts through gobjUnit1. Any other
        ' label, such as the gas-flow labels m3/h or CFM, returns 0.
        Select Case astrUnit

            Case gcstrUSGPM

                'L/minをUSGPMに変換
                IndiUnitCh_VolumeFlow_Liq = gobjUnit1.Flow_lpm_USgalpm(adblValue)

            Case gcstrLPM

                'L/minをL/minに変換
                IndiUnitCh_VolumeFlow_Liq = adblValue

        End Select

    End Function

End Module
End Namespace
