' Supplies the unit labels shown for each quantity, chosen by the global unit-system code
' gstrUnitSystem ("SI", "GI" or "FI"), and converts values held in internal units into a requested
' display unit. The UnitItem_ functions return the label strings. The IndiUnitCh_ functions take
' one of those labels as astrUnit and delegate the arithmetic to gobjUnit, so the label strings
' and the Case strings in the converters must stay spelled identically. Power conversion also
' reads the global speed, cycle and power values.
Option Strict Off
Option Explicit On
Namespace SCREWW
Module basUnit

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列（$Note = ヒートバランス）
    '----------------------------------------------------------------------
    Public Function UnitItem_Heat() As String
        ' Starting from String.Empty means any code other than the three listed returns an empty
        ' label. The other UnitItem_ functions that switch on gstrUnitSystem follow the same
        ' pattern.
        UnitItem_Heat = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_Heat = "kW"
            Case "GI" : UnitItem_Heat = "Mcal/h"
            Case "FI" : UnitItem_Heat = "kBTU/H"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列（$Note = 物性値）
    '----------------------------------------------------------------------
    Public Function UnitItem_SpecificHeat() As String
        UnitItem_SpecificHeat = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_SpecificHeat = "J/kgK"
            Case "GI" : UnitItem_SpecificHeat = "kcal/kgC"
            Case "FI" : UnitItem_SpecificHeat = "Btu/lbF"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列（$Note = 物性値）
    '----------------------------------------------------------------------
    Public Function UnitItem_Density() As String
        UnitItem_Density = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_Density = "kg/m3"
            Case "GI" : UnitItem_Density = "kg/L"
            Case "FI" : UnitItem_Density = "lb/USgal"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列（$Note = 容量[液]）
    '----------------------------------------------------------------------
    Public Function UnitItem_VolFlow_L() As String
        UnitItem_VolFlow_L = String.Empty

        Select Case gstrUnitSystem
            ' SI and GI share the same liquid flow label; only FI differs.
            Case "SI" : UnitItem_VolFlow_L = "L/min"
            Case "GI" : UnitItem_VolFlow_L = "L/min"
            Case "FI" : UnitItem_VolFlow_L = "USGPM"
        End Select
    End Function

    '----------------------------------------------------------------------
    '    単位変換後の値：動力/Power(From ユニット)
    '----------------------------------------------------------------------
    Public Function IndiUnitCh_Power(ByRef astrUnit As String, ByVal adblValue As Double) As Double
        ' Holds the low-stage result in the two-stage branches. It is declared here so both the
        ' "Nm" and "kgfm" cases can share it.
        Dim dblKW_1 As Double
        Select Case astrUnit
            ' CSng narrows the Double argument to Single before the call, so the result carries
            ' only single precision.
            Case "HP" : IndiUnitCh_Power = gobjUnit.Power_kW_HP(CSng(adblValue))
            Case "PS" : IndiUnitCh_Power = gobjUnit.Power_kW_PS(CSng(adblValue))
            ' Torque-style units cannot be converted without speed, so this case and "kgfm" also
            ' read the global gdblRpm.
            Case "Nm"
                'ベース値はkW
                IndiUnitCh_Power = gobjUnit.Power_kW_Nm(CSng(adblValue), CSng(gdblRpm))
                ' When gintCycle is 2, the value computed just above is discarded. The result is
                ' rebuilt from the global high and low stage values instead, so adblValue is not
                ' used at all.
                If gintCycle = 2 Then
                    Dim dblP_kWH As Double
                    ' The high stage is converted with gdblKwPH at gdblRpm.
                    dblP_kWH = gobjUnit.Power_kW_Nm(CSng(gdblKwPH), CSng(gdblRpm))
                    ' The low stage is converted with gdblKwPL at its own speed, gdblRpmL.
                    dblKW_1 = gobjUnit.Power_kW_Nm(CSng(gdblKwPL), CSng(gdblRpmL))
                    ' The two stage results are summed. For example, stage results of 30 and 20
                    ' return 50.
                    IndiUnitCh_Power = dblKW_1 + dblP_kWH
                End If
            Case "kgfm"
                'ベース値はkW
                IndiUnitCh_Power = gobjUnit.Power_kW_kgfm(CSng(adblValue), CSng(gdblRpm))
                ' This mirrors the "Nm" two-stage branch but uses the kgfm conversion.
                If gintCycle = 2 Then
                    Dim dblP_kWH As Double
                    dblP_kWH = gobjUnit.Power_kW_kgfm(CSng(gdblKwPH), CSng(gdblRpm))
                    dblKW_1 = gobjUnit.Power_kW_kgfm(CSng(gdblKwPL), CSng(gdblRpmL))
                    IndiUnitCh_Power = dblKW_1 + dblP_kWH
                End If
            ' "kW" and any unrecognised label fall through here and return the value unchanged,
            ' unlike the mass flow, torque and GD2 converters, which return 0.
            Case Else : IndiUnitCh_Power = adblValue
        End Select

    End Function

    '----------------------------------------------------------------------
    '    入力番号から動力の単位文字列を取得
    '----------------------------------------------------------------------
    Public Sub UnitEntry_Power(ByRef IEntry As Short, ByRef Entry As String)
        ' Entry is a ByRef output. Numbers 1 to 5 yield the labels that IndiUnitCh_Power
        ' recognises, with "kW" passing through that function unchanged.
        Select Case IEntry
            Case 1 : Entry = "kW"
            Case 2 : Entry = "HP"
            Case 3 : Entry = "PS"
            Case 4 : Entry = "Nm"
            Case 5 : Entry = "kgfm"
            Case Else : Entry = "5"
        End Select
    End Sub

    '----------------------------------------------------------------------
    '    単位変換後の単位文字列：動力/Power
    '----------------------------------------------------------------------
    Public Function UnitItem_Power() As String
        UnitItem_Power = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_Power = "kW"
            Case "GI" : UnitItem_Power = "kW"
            ' "HP" is also a case in IndiUnitCh_Power, so this label can be passed straight to it.
            Case "FI" : UnitItem_Power = "HP"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：圧力/Pressure
    '----------------------------------------------------------------------
    Public Function UnitItem_Pres() As String
        UnitItem_Pres = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_Pres = "MPaA"
            Case "GI" : UnitItem_Pres = "kgf/cm2A"
            Case "FI" : UnitItem_Pres = "PSIA"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：温度/Temperature
    '----------------------------------------------------------------------
    Public Function UnitItem_Temp() As String
        UnitItem_Temp = String.Empty

        Select Case gstrUnitSystem
            ' SI and GI both display Celsius; only FI switches.
            Case "SI" : UnitItem_Temp = "degC"
            Case "GI" : UnitItem_Temp = "degC"
            Case "FI" : UnitItem_Temp = "F"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：容量[気]
    '----------------------------------------------------------------------
    Public Function UnitItem_VolFlow_V() As String
        UnitItem_VolFlow_V = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_VolFlow_V = "m3/h"
            Case "GI" : UnitItem_VolFlow_V = "m3/h"
            Case "FI" : UnitItem_VolFlow_V = "CFM"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：重量流量
    '----------------------------------------------------------------------
    Public Function UnitItem_MasFlow() As String
        UnitItem_MasFlow = String.Empty

        Select Case gstrUnitSystem
            ' These three labels are exactly the Case strings in IndiUnitCh_MassFlow.
            Case "SI" : UnitItem_MasFlow = "kg/h"
            Case "GI" : UnitItem_MasFlow = "kgf/h"
            Case "FI" : UnitItem_MasFlow = "LB/H"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の値:重量流量
    '----------------------------------------------------------------------
    Public Function IndiUnitCh_MassFlow(ByRef astrUnit As String, ByVal adblValue As Double) As Double
        Select Case astrUnit
            ' "kgf/h" is the internal base here, so only the other two labels need a gobjUnit
            ' call.
            Case "kg/h" : IndiUnitCh_MassFlow = gobjUnit.Flow_kgfph_kgph(CSng(adblValue))
            Case "LB/H" : IndiUnitCh_MassFlow = gobjUnit.Flow_kgfph_lbph(CSng(adblValue))
            Case "kgf/h" : IndiUnitCh_MassFlow = adblValue
            ' An unknown label yields 0 rather than the input value.
            Case Else : IndiUnitCh_MassFlow = 0#
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：冷凍ton
    '----------------------------------------------------------------------
    Public Function UnitItem_RtTon() As String
        ' Mid$ takes the 4 characters starting at position 6 (1-based) of the edition string. If
        ' the string is too short, the slice cannot equal "Wjpn", so the "TR" branch is taken.
        If Mid$(Common.basGlobal.gstrEdition, 6, 4) = "Wjpn" Then
            UnitItem_RtTon = "JRt"      '国内は日本冷凍ton
        Else
            ' This label does not depend on gstrUnitSystem, only on the edition string.
            UnitItem_RtTon = "TR"       '海外は米国冷凍ton
        End If
    End Function


    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：トルク
    '----------------------------------------------------------------------
    Public Function UnitItem_Torque() As String
        UnitItem_Torque = String.Empty

        Select Case gstrUnitSystem
            Case "SI" : UnitItem_Torque = "Nm"
            Case "GI" : UnitItem_Torque = "kgfm"
            Case "FI" : UnitItem_Torque = "lbft"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の単位文字列：GD2
    '----------------------------------------------------------------------
    Public Function UnitItem_GD2() As String
        UnitItem_GD2 = String.Empty

        Select Case gstrUnitSystem
            ' These three labels match the Case strings in IndiUnitCh_GD2.
            Case "SI" : UnitItem_GD2 = "kg.m2"
            Case "GI" : UnitItem_GD2 = "kgfm2"
            Case "FI" : UnitItem_GD2 = "lbft2"
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の値：トルク(内部値はkgfm)
    '----------------------------------------------------------------------
    Public Function IndiUnitCh_Torque(ByRef astrUnit As String, ByVal adblValue As Double) As Double
        Select Case astrUnit
            ' The internal torque value is kgfm, so "kgfm" returns it as is. The other two labels
            ' convert through gobjUnit without a CSng narrowing.
            Case "Nm" : IndiUnitCh_Torque = gobjUnit.Torque_kgfm_Nm(adblValue)
            Case "lbft" : IndiUnitCh_Torque = gobjUnit.Torque_kgfm_lbft(adblValue)
            Case "kgfm" : IndiUnitCh_Torque = adblValue
            ' An unknown label yields 0.
            Case Else : IndiUnitCh_Torque = 0#
        End Select
    End Function

    '----------------------------------------------------------------------
    '   単位変換後の値：GD2(内部値はkgfm2)
    '   kg.m2 の場合は係数 4.0 で割る
    '----------------------------------------------------------------------
    Public Function IndiUnitCh_GD2(ByRef astrUnit As String, ByVal adblValue As Double) As Double
        Select Case astrUnit
            ' The "kg.m2" label converts by plain division with no gobjUnit call. For example, an
            ' internal 10 kgfm2 becomes 2.5.
            Case "kg.m2" : IndiUnitCh_GD2 = adblValue / 4.0#
            Case "lbft2" : IndiUnitCh_GD2 = gobjUnit.GD2_kgfm2_lbft2(adblValue)
            Case "kgfm2" : IndiUnitCh_GD2 = adblValue
            ' Any label outside the three cases returns 0.
            Case Else : IndiUnitCh_GD2 = 0#
        End Select
    End Function


End Module
End Namespace
