Namespace RecipW
''' <summary>
''' Conversions route through internal base units: temperature in °C, pressure in kgf/cm2A, heat in
''' kcal/h, power in kW, torque in kg.m, flow in kgf/h and GD2 in kgf.m2. Unit labels are compared
''' as strings, so the labels set in modUnitSystemEntry must match the Case labels used here.
''' </summary>
Module UNIT

    '************************************************************************************
    '   Procedure Name  :   UnitCh_Temp
    '   Function        :   Change the indicated temperature between °C and °F
    '************************************************************************************
    Sub UnitCh_Temp(ByRef UNIT As String, ByRef Memo As String, ByRef IndiTempI As Object, ByRef IndiTempO As Object, ByRef temp As Object)

        ' UNIT is the display unit wanted and Memo is the unit IndiTempI is currently in. temp
        ' always comes back in °C and IndiTempO in UNIT. Example: UNIT "F", Memo "degC", input 20
        ' gives temp 20 and IndiTempO 68.
        Select Case UNIT
            Case "F"
                ' Under "F", any Memo other than "degC" is taken to mean the input is already in
                ' °F.
                If Memo = "degC" Then
                    temp = IndiTempI
                    IndiTempO = C_F(IndiTempI)
                Else
                    ' Example: an input of 68 °F gives temp 20, and the display stays 68.
                    temp = F_C(IndiTempI)
                    IndiTempO = IndiTempI
                End If
            Case Else
                ' Under any other UNIT, only Memo "F" triggers a conversion; every other Memo is
                ' taken as °C.
                If Memo = "F" Then
                    temp = F_C(IndiTempI)
                    ' The display is in °C here, so IndiTempO equals the converted internal value.
                    IndiTempO = temp
                Else
                    IndiTempO = IndiTempI
                    temp = IndiTempI
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Same routing as UnitCh_Temp but for temperature differences, so no 32-degree offset is
    ''' applied: a 10 °C difference shows as 18 °F.
    ''' </summary>
    Sub UnitCh_dTemp(ByRef UNIT As String, ByRef Memo As String, ByRef IndiTempI As Object, ByRef IndiTempO As Object, ByRef temp As Object)

        ' temp returns as a °C difference and IndiTempO as a difference in UNIT.
        Select Case UNIT
            Case "F"
                If Memo = "degC" Then
                    temp = IndiTempI
                    IndiTempO = dC_dF(IndiTempI)
                Else
                    temp = dF_dC(IndiTempI)
                    IndiTempO = IndiTempI
                End If
            Case Else
                If Memo = "F" Then
                    temp = dF_dC(IndiTempI)
                    IndiTempO = temp
                Else
                    IndiTempO = IndiTempI
                    temp = IndiTempI
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Memo is the unit IndiPresI is currently in, and UNIT is the unit to show. Pres always comes
    ''' back in kgf/cm2A and IndiPresO in UNIT. Example: UNIT "MPaA", Memo "barA", input 10 gives
    ''' Pres about 10.197 and IndiPresO 1.0.
    ''' </summary>
    Sub UnitCh_Pres(ByRef UNIT As String, ByRef Memo As String, ByRef IndiPresI As Object, ByRef IndiPresO As Object, ByRef Pres As Object)

        Select Case UNIT
            Case "MPaA"
                Select Case Memo
                    ' With Memo kgf/cm2A the input is already in the internal unit, so it is
                    ' copied to Pres unchanged.
                    Case "kgf/cm2A"
                        Pres = IndiPresI
                        IndiPresO = kgf_MPa(IndiPresI)
                    Case "kPaA"
                        Pres = kPa_kgf(IndiPresI)
                        IndiPresO = kPa_MPa(IndiPresI)
                    Case "barA"
                        Pres = bar_kgf(IndiPresI)
                        IndiPresO = bar_MPa(IndiPresI)
                    Case "PSIA"
                        Pres = psi_kgf(IndiPresI)
                        IndiPresO = psi_MPa(IndiPresI)
                    ' In each UNIT branch, Case Else covers Memo equal to UNIT and any unlisted
                    ' Memo; the input is taken as already being in UNIT.
                    Case Else
                        Pres = MPa_kgf(IndiPresI)
                        IndiPresO = IndiPresI
                End Select

            Case "kPaA"
                Select Case Memo
                    Case "kgf/cm2A"
                        Pres = IndiPresI
                        IndiPresO = kgf_kPa(IndiPresI)
                    Case "MPaA"
                        Pres = MPa_kgf(IndiPresI)
                        IndiPresO = MPa_kPa(IndiPresI)
                    Case "barA"
                        Pres = bar_kgf(IndiPresI)
                        IndiPresO = bar_kPa(IndiPresI)
                    Case "PSIA"
                        Pres = psi_kgf(IndiPresI)
                        IndiPresO = psi_kPa(IndiPresI)
                    Case Else
                        Pres = kPa_kgf(IndiPresI)
                        IndiPresO = IndiPresI
                End Select

            Case "barA"
                Select Case Memo
                    Case "kgf/cm2A"
                        Pres = IndiPresI
                        IndiPresO = kgf_bar(IndiPresI)
                    Case "MPaA"
                        Pres = MPa_kgf(IndiPresI)
                        IndiPresO = MPa_bar(IndiPresI)
                    Case "kPaA"
                        Pres = kPa_kgf(IndiPresI)
                        IndiPresO = kPa_bar(IndiPresI)
                    Case "PSIA"
                        Pres = psi_kgf(IndiPresI)
                        IndiPresO = psi_bar(IndiPresI)
                    Case Else
                        Pres = bar_kgf(IndiPresI)
                        IndiPresO = IndiPresI
                End Select

            Case "PSIA"
                Select Case Memo
                    Case "kgf/cm2A"
                        Pres = IndiPresI
                        IndiPresO = kgf_psi(IndiPresI)
                    Case "MPaA"
                        Pres = MPa_kgf(IndiPresI)
                        IndiPresO = MPa_psi(IndiPresI)
                    Case "kPaA"
                        Pres = kPa_kgf(IndiPresI)
                        IndiPresO = kPa_psi(IndiPresI)
                    Case "barA"
                        Pres = bar_kgf(IndiPresI)
                        IndiPresO = bar_psi(IndiPresI)
                    Case Else
                        Pres = psi_kgf(IndiPresI)
                        IndiPresO = IndiPresI
                End Select

            ' Any UNIT not listed above, including "kgf/cm2A", displays in kgf/cm2A, so IndiPresO
            ' always equals Pres.
            Case Else
                Select Case Memo
                    Case "MPaA"
                        Pres = MPa_kgf(IndiPresI)
                        IndiPresO = Pres
                    Case "kPaA"
                        Pres = kPa_kgf(IndiPresI)
                        IndiPresO = Pres
                    Case "barA"
                        Pres = bar_kgf(IndiPresI)
                        IndiPresO = Pres
                    Case "PSIA"
                        Pres = psi_kgf(IndiPresI)
                        IndiPresO = Pres
                    ' Memo "kgf/cm2A" and any unlisted Memo pass through unconverted.
                    Case Else
                        Pres = IndiPresI
                        IndiPresO = Pres
                End Select

        End Select
    End Sub
    ' The four CalcUnitCh_* Subs here are Private, so RecipW's 2-argument calls bind to Common.basUnit.
    ''' <summary>
    ''' Converts HeatI from the display unit UNIT into kcal/h. "TR" uses the US ton factor of 3024
    ''' kcal/h. Example: 1 kW gives about 859.85 kcal/h, and 1 JRt gives 3320.
    ''' </summary>
    Private Sub CalcUnitCh_Heat(ByRef UNIT As String, ByRef HeatI As Object, ByRef IndiHeatO As Object)
        Select Case UNIT
            Case "kW"
                IndiHeatO = kW_kcal(HeatI)
            Case "Mcal/h"
                IndiHeatO = Mcal_kcal(HeatI)
            Case "kBTU/H"
                IndiHeatO = kBtu_kcal(HeatI)
            Case "JRt"
                IndiHeatO = JRt_kcal(HeatI)
            Case "TR"
                IndiHeatO = USRt_kcal(HeatI)
            Case "kcal/h"
                IndiHeatO = HeatI
            ' An unlisted unit yields 0 rather than raising an error.
            Case Else
                IndiHeatO = 0


        End Select
    End Sub
    Private Sub CalcUnitCh_dTemp(ByRef UNIT As String, ByRef TempI As Object, ByRef IndiTempO As Object)

        ' Converts a displayed temperature difference into a °C difference. Only "F" converts;
        ' every other label passes the value through.
        If UNIT = "F" Then
            IndiTempO = dF_dC(TempI)
        Else
            IndiTempO = TempI
        End If

    End Sub

    Private Sub CalcUnitCh_Temp(ByRef UNIT As String, ByRef TempI As Object, ByRef IndiTempO As Object)

        ' Converts a displayed temperature into °C. Only "F" converts, so "degC" and any other
        ' label pass through. Example: 212 gives 100.
        If UNIT = "F" Then
            IndiTempO = F_C(TempI)
        Else
            IndiTempO = TempI
        End If

    End Sub
    Private Sub CalcUnitCh_Pres(ByRef UNIT As String, ByRef PresI As Object, ByRef IndiPresO As Object)

        ' Converts PresI from UNIT into kgf/cm2A.
        Select Case UNIT
            Case "MPaA"
                IndiPresO = MPa_kgf(PresI)
            Case "kPaA"
                IndiPresO = kPa_kgf(PresI)
            Case "barA"
                IndiPresO = bar_kgf(PresI)
            Case "PSIA"
                IndiPresO = psi_kgf(PresI)
            ' Absolute mmHg and all gauge units leave IndiPresO exactly as the caller passed it
            ' in.
            Case "mmHgA"
                ' 変換なし
            Case "kgf/cm2A"
                IndiPresO = PresI
            Case "MPaG"
                ' 変換なし
            Case "kPaG"
                ' 変換なし
            Case "barG"
                ' 変換なし
            Case "psiG"
                ' 変換なし
            Case "mmHgG"
                ' 変換なし
            Case "kgf/cm2G"
                ' 変換なし
            Case Else
                ' Any other label yields -10000000000 in IndiPresO.
                IndiPresO = -10000000000.0#

        End Select
    End Sub

    '************************************************************************************
    '   Function Name   :   Real_Percent
    '   Function        :   Change from Real to Percent
    '   Return Value    :   Percent value (Percent)
    '   Arguments       :   Real:               (Input) Percent value (Real)
    '************************************************************************************
    Function Real_Percent(ByRef Real) As Object
        ' Example: 0.25 gives 25.
        Real_Percent = Real * 100.0#
    End Function

    '************************************************************************************
    '   Function Name   :   Percent_Real
    '   Function        :   Change from Percent to Real
    '   Return Value    :   Percent value (Real)
    '   Arguments       :   Percent:              (Input) Real value (Percent)
    '************************************************************************************
    Function Percent_Real(ByRef Percent) As Object
        ' Example: 25 gives 0.25.
        Percent_Real = Percent / 100.0#
    End Function

    '************************************************************************************
    '   Procedure Name  :   modUnitChngPower_Indi
    '   Function        :   Change to Instruct unit from kW.
    '   Arguments       :   strNewUnit      - (Input)Change to Units.
    '                       sngCnvtValue    - (Input/Output)Instruct Conversion value.
    '************************************************************************************
    Function modUnitChngPower_Indi(ByRef strNewUnit As String, ByRef sngCnvtValue As Single)
        '※変換値が出力パラメータ
        '（返却したいため）

        '=====< Local variable Declare >======================================================
        Dim strOldUnit As String
        ' sngCnvtValue is taken as kW and only read; the converted value goes out through the
        ' return value. Power stays Nothing for any unit other than kW, HP or PS, and the function
        ' then returns Nothing.
        Dim Power As Object

        modUnitChngPower_Indi = Nothing
        ' RTrim lets labels padded with trailing spaces still match; leading spaces are not
        ' removed.
        strOldUnit = RTrim(strNewUnit)

        Select Case strOldUnit
            '--->
            Case "kW"
                Power = sngCnvtValue

            '--->
            Case "HP"
                Power = kW_HP(sngCnvtValue)

            '--->
            Case "PS"
                Power = KW_PS(sngCnvtValue)

        End Select

        modUnitChngPower_Indi = Power

    End Function

    '************************************************************************************
    '   Procedure Name  :   modUnitChngPower_Kw
    '   Function        :   Change to kW from the given unit.
    '   Arguments       :   strOldUnit      - (Input)Change from Units.
    '                       sngCnvtValue    - (Input/Output)Conversion value.
    '************************************************************************************
    Function modUnitChngPower_Kw(ByRef strOldUnit As String, ByRef sngCnvtValue As Single)
        ' Converts sngCnvtValue from strOldUnit into kW; the argument itself is not changed.
        Dim Power As Object

        ' For a unit other than kW, HP or PS, the result is this bare Object, not a number.
        Power = New Object
        modUnitChngPower_Kw = Nothing

        Select Case RTrim(strOldUnit)
            '--->
            Case "kW"
                Power = sngCnvtValue
            '--->
            Case "HP"
                Power = HP_kW(sngCnvtValue)
            '--->
            Case "PS"
                ' Example: 136 PS gives about 100.03 kW.
                Power = PS_kW(sngCnvtValue)

        End Select
        modUnitChngPower_Kw = Power
    End Function


    '************************************************************************************
    '   Procedure Name  :   modUnitChngWeight_Indi
    '   Function        :   Change to Instruct unit from Kgf/h.
    '   Arguments       :   strNewUnit      - (Input)Change to Units.
    '                       sngCnvtValu     - (Input/Output)Instruct Conversion value.
    '************************************************************************************
    Function modUnitChngWeight_Indi(ByRef strNewUnit As String, ByRef sngCnvtValu As Single)
        ' sngCnvtValu is taken as kgf/h and converted to strNewUnit; the argument is not changed.
        Dim Weight As Object

        ' Any label other than the three below returns this bare Object.
        Weight = New Object
        modUnitChngWeight_Indi = Nothing

        Select Case RTrim(strNewUnit)
            '--->
            Case "Kgf/h"
                ' "Kgf/h" and "Kg/h" give the same number, because kgfph_kgph returns its input
                ' unchanged.
                Weight = kgfph_kgph(sngCnvtValu)
            '--->
            Case "Kg/h"
                Weight = sngCnvtValu
            '--->
            Case "LB/H"
                ' Example: 100 kgf/h gives about 220.46 lb/h.
                Weight = kgfph_lbph(sngCnvtValu)
        End Select

        modUnitChngWeight_Indi = Weight
    End Function

    '************************************************************************************
    '   Function Name   :   F_C
    '   Function        :   Change from °F to °C
    '   Argument        :   °F  (Input)
    '   Return Value    :   °C  - (Output)
    '************************************************************************************
    Function F_C(ByRef F) As Object

        ' 0.5555555555555556 is 5/9. Example: 212 °F gives 100 °C. Use this only for absolute
        ' temperatures; differences go through dF_dC.
        F_C = 0.5555555555555556 * (F - 32)

    End Function

    '************************************************************************************
    '   Function Name   :   C_F
    '   Function        :   Change from °C to °F
    '   Argument        :   °C
    '   Return Value    :   °F
    '************************************************************************************
    Function C_F(ByRef C) As Object
        ' Example: 20 °C gives 68 °F.
        C_F = 1.8 * C + 32

    End Function


    '************************************************************************************
    '   Function Name   :   dF_dC
    '   Function        :   Change from (Difference)°F to (Difference)°C
    '   Argument        :   (Difference)°F
    '   Return Value    :   (Difference)°C
    '************************************************************************************
    Function dF_dC(ByRef dF) As Object

        ' A difference takes no 32 offset: an 18 °F difference gives 10 °C.
        dF_dC = 0.5555555555555556 * dF

    End Function

    '************************************************************************************
    '   Function Name   :   dC_dF
    '   Function        :   Change from (Difference)°C to (Difference)°F
    '   Argument        :   (Difference)°C
    '   Return Value    :   (Difference)°F
    '************************************************************************************
    Function dC_dF(ByRef dC) As Object
        ' Example: a 10 °C difference gives 18 °F.
        dC_dF = 1.8 * dC

    End Function

    '************************************************************************************
    '   Function Name   :   kcal_kBtu
    '   Function        :   Change from kcal to kBTU.
    '   Argument        :   kcal      - (Input)kcal
    '   Return Value    :   kBTU = kcal x (0.00396832 [kBtu/kcal])
    '************************************************************************************
    Function kcal_kBtu(ByRef kcal) As Object

        ' Example: 1000 kcal gives 3.96832 kBtu.
        kcal_kBtu = kcal * 0.00396832

    End Function

    '************************************************************************************
    '   Function Name   :   kBtu_kcal
    '   Function        :   Change from kBTU to kcal.
    '   Argument        :   kBtu      - (Input)kBtu
    '   Return Value    :   kcal = kBtu / (0.00396832 [kBtu/kcal])
    '************************************************************************************
    Function kBtu_kcal(ByRef kBtu) As Object

        ' Example: 3.96832 kBtu gives 1000 kcal.
        kBtu_kcal = kBtu / 0.00396832

    End Function

    '************************************************************************************
    '   Function Name   :   Mcal_kBtu
    '   Function        :   Change from Mcal to kBTU.
    '   Argument        :   Mcal      - (Input)Mcal
    '   Return Value    :   kBTU = Mcal x (1000 [kcal/Mcal]) x (3.96832) / 1000
    '************************************************************************************
    Function Mcal_kBtu(ByRef Mcal) As Object

        ' The ×1000 and ÷1000 cancel, so 1 Mcal gives 3.96832 kBtu.
        Mcal_kBtu = Mcal * 1000 * 3.96832 / 1000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   kBtu_Mcal
    '   Function        :   Change from kBTU to Mcal.
    '   Argument        :   kBtu      - (Input)kBtu
    '   Return Value    :   Mcal = kBtu / (3.96832 [kBtu/Mcal])
    '************************************************************************************
    Function kBtu_Mcal(ByRef kBtu) As Object

        ' Inverse of Mcal_kBtu: 3.96832 kBtu gives 1 Mcal.
        kBtu_Mcal = kBtu / 3.96832

    End Function

    '************************************************************************************
    '   Function Name   :   JRt_kBtu
    '   Function        :   Change from JRt to kBTU.
    '   Argument        :   JRt      - (Input)JRt
    '   Return Value    :   kBTU = JRt x (3320 [kcal/JRt]) x (0.00396832 [kBtu/kcal])
    '************************************************************************************
    Function JRt_kBtu(ByRef JRt) As Object
        Dim k As Object

        ' Goes through kcal: 1 JRt gives 3320 kcal, then about 13.175 kBtu.
        k = JRt_kcal(JRt)
        JRt_kBtu = kcal_kBtu(k)

    End Function

    '************************************************************************************
    '   Function Name   :   kBtu_JRt
    '   Function        :   Change from kBTU to JRt.
    '   Argument        :   kBtu      - (Input)kBtu
    '   Return Value    :   JRt = kBtu / (0.00396832 [kBtu/kcal]) / (3320 [kcal/JRt])
    '************************************************************************************
    Function kBtu_JRt(ByRef kBtu) As Object
        Dim k As Object

        ' Example: about 13.175 kBtu gives 3320 kcal, then 1 JRt.
        k = kBtu_kcal(kBtu)
        kBtu_JRt = kcal_JRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   USRt_kBtu
    '   Function        :   Change from USRt to kBTU.
    '   Argument        :   USRt      - (Input)USRt
    '   Return Value    :   kBTU = USRt x (3024 [kcal/USRt]) x (0.00396832 [kBtu/kcal])
    '************************************************************************************
    Function USRt_kBtu(ByRef USRt) As Object
        Dim k As Object

        ' Goes through kcal: 1 USRt gives 3024 kcal, then about 12.0002 kBtu.
        k = USRt_kcal(USRt)
        USRt_kBtu = kcal_kBtu(k)

    End Function

    '************************************************************************************
    '   Function Name   :   kBtu_USRt
    '   Function        :   Change from kBTU to USRt.
    '   Argument        :   kBtu      - (Input)kBtu
    '   Return Value    :   USRt = kBtu / (0.00396832 [kBtu/kcal]) / (3024 [kcal/USRt])
    '************************************************************************************
    Function kBtu_USRt(ByRef kBtu) As Object
        Dim k As Object

        ' Inverse of USRt_kBtu: about 12.0002 kBtu gives 1 USRt.
        k = kBtu_kcal(kBtu)
        kBtu_USRt = kcal_USRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   kgf_MPa
    '   Function        :   Change from kgf/cm2 to MPa.
    '   Argument        :   kgf      - (Input)kgf/cm2
    '   Return Value    :   MPa = kgf/cm2 x 0.980665 x 100000 / 1000000
    '************************************************************************************
    Function kgf_MPa(ByRef kgf) As Object

        ' The factors reduce to 0.0980665 MPa per kgf/cm2: 10 kgf/cm2 gives 0.980665 MPa.
        kgf_MPa = kgf * 0.980665 * 100000.0# / 1000000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   MPa_kgf
    '   Function        :   Change from MPa to kgf/cm2.
    '   Argument        :   MPa      - (Input)Mpa
    '   Return Value    :   kgf/cm2 = MPa / (0.0980665 [MPa/kgf])
    '************************************************************************************
    Function MPa_kgf(ByRef MPa) As Object

        ' Example: 1 MPa gives about 10.197 kgf/cm2.
        MPa_kgf = MPa / 0.0980665

    End Function

    '************************************************************************************
    '   Function Name   :   kgf_psi
    '   Function        :   Change from kgf/cm2 to psi.
    '   Argument        :   kgf      - (Input)kgf/cm2
    '   Return Value    :   psi = kgf/cm2 x (14.2234 [psi/kgf])
    '************************************************************************************
    Function kgf_psi(ByRef kgf) As Object

        ' 14.2234 agrees with kgf_bar followed by bar_psi (0.980665 × 14.5038 ≈ 14.22337) to about
        ' five figures, so routes through kgf and through bar can differ in the last digits.
        ' Example: 1 kgf/cm2 gives 14.2234 psi.
        kgf_psi = kgf * 14.2234

    End Function

    '************************************************************************************
    '   Function Name   :   psi_kgf
    '   Function        :   Change from psi to kgf/cm2.
    '   Argument        :   psi      - (Input)psi
    '   Return Value    :   kgf/cm2 = psi / (14.2234 [psi/kgf])
    '************************************************************************************
    Function psi_kgf(ByRef psi) As Object

        ' Example: 14.2234 psi gives 1 kgf/cm2.
        psi_kgf = psi / 14.2234

    End Function

    '************************************************************************************
    '   Function Name   :   JRt_kcal
    '   Function        :   Change from JRt to kcal.
    '   Argument        :   JRt      - (Input)JRt
    '   Return Value    :   kcal = JRt (3320 [kcal/JRt])
    '************************************************************************************
    Function JRt_kcal(ByRef JRt) As Object

        ' Example: 1 JRt gives 3320 kcal.
        JRt_kcal = JRt * 3320

    End Function

    '************************************************************************************
    '   Function Name   :   kcal_JRt
    '   Function        :   Change from kcal to JRt.
    '   Argument        :   kcal      - (Input)kcal
    '   Return Value    :   JRt = kcal / (3320 [kcal/JRt])
    '************************************************************************************
    Function kcal_JRt(ByRef kcal) As Object

        ' Example: 6640 kcal gives 2 JRt.
        kcal_JRt = kcal / 3320

    End Function

    '************************************************************************************
    '   Function Name   :   JRt_kW
    '   Function        :   Change from JRt to kW.
    '   Argument        :   JRt      - (Input)JRt
    '   Return Value    :   kW = JRt x (3320 [kcal/JRt]) x (1.163 / 1000 [kW/kcal])
    '************************************************************************************
    Function JRt_kW(ByRef JRt) As Object
        Dim k As Object

        ' 1 JRt gives 3320 kcal, then 3.86116 kW.
        k = JRt_kcal(JRt)
        JRt_kW = kcal_kW(k)

    End Function

    '************************************************************************************
    '   Function Name   :   kW_JRt
    '   Function        :   Change from kW to JRt.
    '   Argument        :   kW      - (Input)kW
    '   Return Value    :   JRt = kW / (0.001163 [kW/kcal]) / (3320 [kcal/JRt])
    '************************************************************************************
    Function kW_JRt(ByRef argKw) As Object
        Dim k As Object

        ' Example: 3.86116 kW gives about 1 JRt.
        k = kW_kcal(argKw)
        kW_JRt = kcal_JRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   USRt_kW
    '   Function        :   Change from USRt to kW.
    '   Argument        :   USRt      - (Input)USRt
    '   Return Value    :   kW = USRt x (3024 [kcal/USRt]) x (1.163 / 1000 [kW/kcal])
    '************************************************************************************
    Function USRt_kW(ByRef USRt) As Object
        Dim k As Object

        ' 1 USRt gives 3024 kcal, then about 3.5169 kW.
        k = USRt_kcal(USRt)
        USRt_kW = kcal_kW(k)

    End Function

    '************************************************************************************
    '   Function Name   :   kW_USRt
    '   Function        :   Change from kW to USRt.
    '   Argument        :   kW      - (Input)kW
    '   Return Value    :   USRt = kW / (0.001163 [kW/kcal]) / (3024 [kcal/USRt])
    '************************************************************************************
    Function kW_USRt(ByRef argKw) As Object
        Dim k As Object

        ' Example: about 3.5169 kW gives 1 USRt.
        k = kW_kcal(argKw)
        kW_USRt = kcal_USRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   lpm_m3ps
    '   Function        :   Change from l/min to m3/s.
    '   Argument        :   l/min      - (Input)l/min
    '   Return Value    :   m3/s = l/min / (1000 [l/m3]) / (60 [s/min])
    '************************************************************************************
    Function lpm_m3ps(ByRef lpm) As Object

        ' Example: 60 l/min gives 0.001 m3/s.
        lpm_m3ps = lpm / 1000 / 60

    End Function

    '************************************************************************************
    '   Function Name   :   m3ph_m3ps
    '   Function        :   Change From m3/Hour To m3/Second
    '   Argument        :   m3/Hour
    '   Return Value    :   m3/Second
    '************************************************************************************
    Function m3ph_m3ps(ByRef m3ph) As Object

        ' Example: 3600 m3/h gives 1 m3/s.
        m3ph_m3ps = m3ph / 3600

    End Function

    '************************************************************************************
    '   Function Name   :   lpm_m3pm
    '   Function        :   Change from l/min to m3/min.
    '   Argument        :   l/min
    '   Return Value    :   m3/min
    '************************************************************************************
    Function lpm_m3pm(ByRef lpm) As Object

        ' Example: 1000 l/min gives 1 m3/min.
        lpm_m3pm = lpm / 1000

    End Function

    '************************************************************************************
    '   Function Name   :   lpm_UKgalpm
    '   Function        :   Change from l/min to UK gal/min.
    '   Argument        :   l/min      - (Input)l/min
    '   Return Value    :   UKgal/min
    '************************************************************************************
    Function lpm_UKgalpm(ByRef lpm) As Object

        ' Uses 4.5460919 litres per UK gallon: 45.46 l/min gives about 10 UK gal/min.
        lpm_UKgalpm = lpm / 4.5460919

    End Function

    '************************************************************************************
    '   Function Name   :   lpm_USgalpm
    '   Function        :   Change from l/min to US gal/min.
    '   Argument        :   l/min      - (Input)l/min
    '   Return Value    :   USgal/min
    '************************************************************************************
    Function lpm_USgalpm(ByRef lpm) As Object

        ' Uses 3.785412 litres per US gallon: 37.85 l/min gives about 10 US gal/min.
        lpm_USgalpm = lpm / 3.785412

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   modPowerEntry
    '   Function        :   Power unit
    '   Return Value    :   strEntry
    '   Arguments       :   intEntry
    '*******************************************************************************************
    Sub modPowerEntry(ByRef intEntry As Short, ByRef strEntry As String)

        ' Index 1 maps to "kW" and index 2 to "HP".
        Select Case intEntry
            '------------------------+----------------------+
            '       KW               !     HP               !
            '------------------------+----------------------+
            Case 1
                strEntry = "kW"
            Case 2
                strEntry = "HP"
            Case Else
                strEntry = "2"

        End Select

    End Sub

    '************************************************************************************
    '   Procedure Name  :   modUnitChngTrq_Indi
    '   Function        :   To convert torque from kg.m to the instructed unit.
    '   Arguments       :   strNewUnit      - (Input)Change to Units.
    '                       sngCnvtValue    - (Input/Output)Instruct Conversion value.
    '************************************************************************************
    Function modUnitChngTrq_Indi(ByRef strNewUnit As String, ByRef sngCnvtValue As Single)
        ' sngCnvtValue is taken as kg.m and only read; the result goes out through the return
        ' value.
        Dim strOldUnit As String

        ' Starting at 0 makes any unit other than kg.m, N.m or lbf.ft return 0.
        modUnitChngTrq_Indi = 0
        strOldUnit = RTrim(strNewUnit)

        Select Case strOldUnit
            '--->
            Case "kg.m"
                modUnitChngTrq_Indi = sngCnvtValue

            '--->
            Case "N.m"
                ' Example: 1 kg.m gives 9.80665 N.m.
                modUnitChngTrq_Indi = kgm_Nm(sngCnvtValue)

            '--->
            Case "lbf.ft"
                ' Example: 1 kg.m gives about 7.233 lbf.ft.
                modUnitChngTrq_Indi = kgm_lbfft(sngCnvtValue)

        End Select

    End Function

    '************************************************************************************
    '   Procedure Name  :   modUnitChngTrq_kgm
    '   Function        :   To convert torque from the given unit to kg.m.
    '   Arguments       :   strNewUnit      - (Input)Change from Units.
    '                       sngCnvtValue    - (Input/Output)Conversion value.
    '************************************************************************************
    Function modUnitChngTrq_kgm(ByRef strNewUnit As String, ByRef sngCnvtValue As Single)
        ' Here strNewUnit names the unit sngCnvtValue arrives in; the result is in kg.m.
        Dim strOldUnit As String

        ' Any unit other than the three below returns 0.
        modUnitChngTrq_kgm = 0
        strOldUnit = RTrim(strNewUnit)

        Select Case strOldUnit
            '--->
            Case "kg.m"
                modUnitChngTrq_kgm = sngCnvtValue

            '--->
            Case "N.m"
                ' Example: 9.80665 N.m gives 1 kg.m.
                modUnitChngTrq_kgm = Nm_kgm(sngCnvtValue)

            '--->
            Case "lbf.ft"
                modUnitChngTrq_kgm = lbfft_kgm(sngCnvtValue)

        End Select

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kgm_Nm
    '   Function        :   Change from kg.m to N.m.
    '   Argument        :   kg.m      - (Input)kg.m
    '   Return Value    :   N.m = kg.m x 9.80665
    '************************************************************************************
    Function kgm_Nm(ByRef kgm) As Object
        ' 9.80665 is standard gravity in m/s2, so 1 kgf equals 9.80665 N.
        kgm_Nm = kgm * 9.80665

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   Nm_kgm
    '   Function        :   Change from N.m to kg.m.
    '   Argument        :   N.m      - (Input)N.m
    '   Return Value    :   kg.m = N.m / 9.80665
    '************************************************************************************
    Function Nm_kgm(ByRef Nm) As Object
        Nm_kgm = Nm / 9.80665

    End Function


    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kgm_lbfft
    '   Function        :   Change from kg.m to lbf.ft.
    '   Argument        :   kg.m      - (Input)kg.m
    '   Return Value    :   lbf.ft = kg.m / (0.13825728 [kg.m/lbf.ft])
    '************************************************************************************
    Function kgm_lbfft(ByRef kgm) As Object
        ' Uses 0.13825728 kg.m per lbf.ft: 1 kg.m gives about 7.233 lbf.ft.
        kgm_lbfft = kgm / 0.13825728

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   lbfft_kgm
    '   Function        :   Change from lbf.ft to kg.m.
    '   Argument        :   lbf.ft      - (Input)lbf.ft
    '   Return Value    :   kg.m = lbf.ft x (0.13825728 [kg.m/lbf.ft])
    '************************************************************************************
    Function lbfft_kgm(ByRef lbfft) As Object
        ' Example: 10 lbf.ft gives about 1.3826 kg.m.
        lbfft_kgm = lbfft * 0.13825728

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kgfph_kgph
    '   Function        :   Change from kgf/h to kg/h.
    '   Argument        :   kgf/h      - (Input)kgf/h
    '   Return Value    :   kg/h = kgf/h
    '************************************************************************************
    Function kgfph_kgph(ByRef kgfph) As Object
        ' Under standard gravity, 1 kgf is the weight of 1 kg, so the number is unchanged.
        kgfph_kgph = kgfph

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kPa_bar
    '   Function        :   Change from kPa to bar.
    '   Argument        :   kPa      - (Input)kPa
    '   Return Value    :   bar = kPa x 1000 x 0.00001
    '************************************************************************************
    Function kPa_bar(ByRef kPa) As Object
        ' 1000 × 0.00001 is 0.01, so 100 kPa gives 1 bar.
        kPa_bar = kPa * 1000.0# * 0.00001
    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kgf_kPa
    '   Function        :   Change from kgf/cm2 to kPa.
    '   Argument        :   kgf/cm2      - (Input)kgf/cm2
    '   Return Value    :   kPa = kgf/cm2 x 0.980665 x 100000 / 1000
    '************************************************************************************
    Function kgf_kPa(ByRef kgf) As Object
        ' The factors reduce to 98.0665 kPa per kgf/cm2.
        kgf_kPa = kgf * 0.980665 * 100000.0# / 1000.0#
    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kPa_kgf
    '   Function        :   Change from kPa to kgf/cm2.
    '   Argument        :   kPa      - (Input)kPa
    '   Return Value    :   kgf/cm2 = kPa / 98.0665
    '************************************************************************************
    Function kPa_kgf(ByRef kPa) As Object

        ' Example: 98.0665 kPa gives 1 kgf/cm2.
        kPa_kgf = kPa / 98.0665
    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kPa_psi
    '   Function        :   Change from kPa to psi.
    '   Argument        :   kPa      - (Input)kPa
    '   Return Value    :   psi = kPa x 1000 x 0.00001 x 14.5038
    '************************************************************************************
    Function kPa_psi(ByRef kPa) As Object
        ' The factors reduce to 0.145038 psi per kPa: 100 kPa gives 14.5038 psi.
        kPa_psi = kPa * 1000.0# * 0.00001 * 14.5038
    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kW_kcal
    '   Function        :   Change from kW to kcal.
    '   Argument        :   kW      - (Input)kW
    '   Return Value    :   kcal = kW / (0.001163 [kW/kcal])
    '*************************************************************************************************************************
    Function kW_kcal(ByRef argKw) As Object
        ' Uses 0.001163 kW per kcal/h: 1 kW gives about 859.85 kcal/h.
        kW_kcal = argKw / 0.001163

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kW_kBtu
    '   Function        :   Change from kW to kBTU.
    '   Argument        :   kW      - (Input)kW
    '   Return Value    :   kBTU = kW  x (3.41214 [kBtu/kW])
    '************************************************************************************
    Function kW_kBtu(ByRef argKw) As Object
        ' Matches kW_kcal followed by kcal_kBtu: 859.85 × 0.00396832 ≈ 3.41214.
        kW_kBtu = argKw * 3.41214

    End Function

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    '   Function Name   :   kW_PS
    '   Function        :   Change from kW To PS.
    '   Argument        :   kW      - (Input)kW
    '   Return Value    :   PS = kW  x (1.3596 [PS/Kw])
    '************************************************************************************
    Function KW_PS(ByRef argKw) As Object

        ' PS and HP use different factors: 1 kW gives 1.3596 PS but 1.341 HP.
        KW_PS = argKw * 1.3596

    End Function

    '************************************************************************************
    '   Function Name   :   PS_kW
    '   Function        :   Change from PS To kW.
    '   Return Value    :   kW = PS / (1.3596 [PS/Kw])
    '************************************************************************************
    Function PS_kW(ByRef PS) As Object

        ' Example: 1.3596 PS gives 1 kW.
        PS_kW = PS / 1.3596

    End Function

    '************************************************************************************
    '   Function Name   :   kW_HP
    '   Function        :   Change from kW To HP.
    '   Return Value    :   HP = kW x (1.341 [HP/kW])
    '************************************************************************************
    Function kW_HP(ByRef argKw) As Object

        ' Example: 10 kW gives 13.41 HP.
        kW_HP = argKw * 1.341

    End Function

    '************************************************************************************
    '   Function Name   :   HP_kW
    '   Function        :   Change from HP To kW.
    '   Return Value    :   kW = HP / (1.341 [HP/kW])
    '************************************************************************************
    Function HP_kW(ByRef HP) As Object

        ' Example: 13.41 HP gives 10 kW.
        HP_kW = HP / 1.341

    End Function

    '************************************************************************************
    '   Function Name   :   kW_Mcal
    '   Function        :   Change from kW to Mcal.
    '   Return Value    :   Mcal = kW / 1.163
    '************************************************************************************
    Function kW_Mcal(ByRef argKw) As Object

        ' Example: 1.163 kW gives 1 Mcal/h.
        kW_Mcal = argKw / 1.163

    End Function

    '************************************************************************************
    '   Function Name   :   kBtu_kW
    '   Function        :   Change from kBTU to kW.
    '   Return Value    :   kW = kBTU / (3.41214 [kBtu/kW])
    '************************************************************************************
    Function kBtu_kW(ByRef kBtu) As Object

        ' Example: 3.41214 kBtu gives 1 kW.
        kBtu_kW = kBtu / 3.41214

    End Function

    '************************************************************************************
    '   Function Name   :   kcal_kW
    '   Function        :   Change from kcal to kW.
    '   Return Value    :   kW = kcal x 1.163 / 1000
    '************************************************************************************
    Function kcal_kW(ByRef kcal) As Object

        ' Example: 1000 kcal gives 1.163 kW.
        kcal_kW = kcal * 1.163 / 1000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   kcal_Mcal
    '   Function        :   Change from kcal to Mcal.
    '   Return Value    :   Mcal = kcal / 1000
    '************************************************************************************
    Function kcal_Mcal(ByRef kcal) As Object

        ' Example: 1500 kcal gives 1.5 Mcal.
        kcal_Mcal = kcal / 1000

    End Function

    '************************************************************************************
    '   Function Name   :   kcal_USRt
    '   Function        :   Change from kcal to USRt.
    '   Return Value    :   USRt = kcal / (3024 [kcal/USRt])
    '************************************************************************************
    Function kcal_USRt(ByRef kcal) As Object

        ' Example: 3024 kcal gives 1 USRt.
        kcal_USRt = kcal / 3024

    End Function

    '************************************************************************************
    '   Function Name   :   Mcal_kcal
    '   Function        :   Change from Mcal to kcal.
    '   Return Value    :   kcal = Mcal x 1000
    '************************************************************************************
    Function Mcal_kcal(ByRef Mcal) As Object

        Mcal_kcal = Mcal * 1000

    End Function

    '************************************************************************************
    '   Function Name   :   Mcal_kW
    '   Function        :   Change from Mcal to kW.
    '   Return Value    :   kW = Mcal x 1000 x 1.163 / 1000
    '************************************************************************************
    Function Mcal_kW(ByRef Mcal) As Object

        ' The ×1000 and ÷1000 cancel: 1 Mcal gives 1.163 kW.
        Mcal_kW = Mcal * 1000 * 1.163 / 1000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   Mcal_JRt
    '   Function        :   Change from Mcal to JRt.
    '************************************************************************************
    Function Mcal_JRt(ByRef Mcal) As Object
        Dim k As Object

        ' 1 Mcal gives 1000 kcal, then about 0.3012 JRt.
        k = Mcal_kcal(Mcal)
        Mcal_JRt = kcal_JRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   Mcal_USRt
    '   Function        :   Change from Mcal to USRt.
    '************************************************************************************
    Function Mcal_USRt(ByRef Mcal) As Object
        Dim k As Object

        ' 1 Mcal gives 1000 kcal, then about 0.3307 USRt.
        k = Mcal_kcal(Mcal)
        Mcal_USRt = kcal_USRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   JRt_Mcal
    '   Function        :   Change from JRt to Mcal.
    '************************************************************************************
    Function JRt_Mcal(ByRef JRt) As Object
        Dim k As Object

        ' Example: 1 JRt gives 3.32 Mcal.
        k = JRt_kcal(JRt)
        JRt_Mcal = kcal_Mcal(k)

    End Function

    '************************************************************************************
    '   Function Name   :   JRt_USRt
    '   Function        :   Change from JRt to USRt.
    '************************************************************************************
    Function JRt_USRt(ByRef JRt) As Object
        Dim k As Object

        ' 1 JRt gives 3320 kcal, then about 1.0979 USRt.
        k = JRt_kcal(JRt)
        JRt_USRt = kcal_USRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   USRt_kcal
    '   Function        :   Change from USRt to kcal.
    '   Return Value    :   kcal = USRt x (3024 [kcal/USRt])
    '************************************************************************************
    Function USRt_kcal(ByRef USRt) As Object

        USRt_kcal = USRt * 3024

    End Function

    '************************************************************************************
    '   Function Name   :   USRt_JRt
    '   Function        :   Change from USRt to JRt.
    '************************************************************************************
    Function USRt_JRt(ByRef USRt) As Object
        Dim k As Object

        ' 1 USRt gives 3024 kcal, then about 0.9108 JRt.
        k = USRt_kcal(USRt)
        USRt_JRt = kcal_JRt(k)

    End Function

    '************************************************************************************
    '   Function Name   :   USRt_Mcal
    '   Function        :   Change from USRt to Mcal.
    '************************************************************************************
    Function USRt_Mcal(ByRef USRt) As Object
        Dim k As Object

        ' Example: 1 USRt gives 3.024 Mcal.
        k = USRt_kcal(USRt)
        USRt_Mcal = kcal_Mcal(k)

    End Function

    '************************************************************************************
    '   Function Name   :   bar_kgf
    '   Function        :   Change from bar to kgf/cm2.
    '   Return Value    :   kgf/cm2 = bar / 0.980665
    '************************************************************************************
    Function bar_kgf(ByRef bar) As Object

        ' Example: 1 bar gives about 1.0197 kgf/cm2.
        bar_kgf = bar / 0.980665

    End Function

    '************************************************************************************
    '   Function Name   :   bar_kPa
    '   Function        :   Change from bar to kPa.
    '   Return Value    :   kPa = bar x 100000 / 1000
    '************************************************************************************
    Function bar_kPa(ByRef bar) As Object

        ' The factors reduce to ×100: 1 bar gives 100 kPa.
        bar_kPa = bar * 100000.0# / 1000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   bar_MPa
    '   Function        :   Change from bar to MPa.
    '   Return Value    :   MPa = bar x 100000 / 1000000
    '************************************************************************************
    Function bar_MPa(ByRef bar) As Object

        ' The factors reduce to ×0.1: 10 bar gives 1 MPa.
        bar_MPa = bar * 100000.0# / 1000000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   bar_psi
    '   Function        :   Change from bar to psi.
    '   Return Value    :   psi = bar x 14.5038
    '************************************************************************************
    Function bar_psi(ByRef bar) As Object

        ' Example: 1 bar gives 14.5038 psi.
        bar_psi = bar * 14.5038

    End Function

    '************************************************************************************
    '   Function Name   :   kgf_bar
    '   Function        :   Change from kgf/cm2 to bar.
    '   Return Value    :   bar = kgf/cm2 x 0.980665
    '************************************************************************************
    Function kgf_bar(ByRef kgf) As Object

        ' Example: 1 kgf/cm2 gives 0.980665 bar.
        kgf_bar = kgf * 0.980665

    End Function

    '************************************************************************************
    '   Function Name   :   kPa_MPa
    '   Function        :   Change from kPa to MPa.
    '   Return Value    :   MPa = kPa / 1000
    '************************************************************************************
    Function kPa_MPa(ByRef kPa) As Object

        kPa_MPa = kPa / 1000

    End Function

    '************************************************************************************
    '   Function Name   :   MPa_bar
    '   Function        :   Change from MPa to bar.
    '   Return Value    :   bar = MPa x 1000000 x 0.00001
    '************************************************************************************
    Function MPa_bar(ByRef MPa) As Object

        ' The factors reduce to ×10: 1 MPa gives 10 bar.
        MPa_bar = MPa * 1000000.0# * 0.00001

    End Function

    '************************************************************************************
    '   Function Name   :   MPa_kPa
    '   Function        :   Change from MPa to kPa.
    '   Return Value    :   kPa = MPa x 1000
    '************************************************************************************
    Function MPa_kPa(ByRef MPa) As Object

        MPa_kPa = MPa * 1000

    End Function

    '************************************************************************************
    '   Function Name   :   MPa_psi
    '   Function        :   Change from MPa to psi.
    '   Return Value    :   psi = MPa x 1000000 x 0.00001 x 14.5038
    '************************************************************************************
    Function MPa_psi(ByRef MPa) As Object

        ' The factors reduce to ×145.038: 1 MPa gives 145.038 psi.
        MPa_psi = MPa * 1000000.0# * 0.00001 * 14.5038

    End Function

    '************************************************************************************
    '   Function Name   :   psi_bar
    '   Function        :   Change from psi to bar.
    '   Return Value    :   bar = psi / 14.5038
    '************************************************************************************
    Function psi_bar(ByRef psi) As Object

        ' Example: 14.5038 psi gives 1 bar.
        psi_bar = psi / 14.5038

    End Function

    '************************************************************************************
    '   Function Name   :   psi_kPa
    '   Function        :   Change from psi to kPa.
    '   Return Value    :   kPa = psi / 0.145038
    '************************************************************************************
    Function psi_kPa(ByRef psi) As Object

        ' Dividing by 0.145038 is about ×6.8948: 1 psi gives about 6.895 kPa.
        psi_kPa = psi / 0.145038

    End Function

    '************************************************************************************
    '   Function Name   :   psi_MPa
    '   Function        :   Change from psi to MPa.
    '   Return Value    :   MPa = psi / 145.038
    '************************************************************************************
    Function psi_MPa(ByRef psi) As Object

        ' Example: 145.038 psi gives 1 MPa.
        psi_MPa = psi / 145.038

    End Function

    '************************************************************************************
    '   Function Name   :   kgfph_kgps
    '   Function        :   Change from kgf/h to kg/s.
    '   Return Value    :   kg/s = kgf/h / 3600
    '************************************************************************************
    Function kgfph_kgps(ByRef kgfph) As Object

        ' Example: 3600 kgf/h gives 1 kg/s.
        kgfph_kgps = kgfph / 3600

    End Function

    '************************************************************************************
    '   Function Name   :   kgfph_lbph
    '   Function        :   Change from kgf/h to lb/h.
    '   Return Value    :   lb/h = kgf/h / 0.45359237
    '************************************************************************************
    Function kgfph_lbph(ByRef kgfph) As Object

        ' Uses 0.45359237 kg per pound: 1 kgf/h gives about 2.2046 lb/h.
        kgfph_lbph = kgfph / 0.45359237

    End Function

    '************************************************************************************
    '   Function Name   :   kgpm3_kgfpl
    '   Function        :   Change from kg/m3 to kgf/l.
    '   Return Value    :   kgf/l = kg/m3 / 1000
    '************************************************************************************
    Function kgpm3_kgfpl(ByRef kgpm3) As Object

        ' Example: 1000 kg/m3 gives 1 kgf/l.
        kgpm3_kgfpl = kgpm3 / 1000.0#

    End Function

    '************************************************************************************
    '   Function Name   :   m3ph_ft3ph
    '   Function        :   Change from m3/h to ft3/h.
    '   Return Value    :   ft3/h = m3/h / 0.028316846592
    '************************************************************************************
    Function m3ph_ft3ph(ByRef m3ph) As Object

        ' Uses 0.028316846592 m3 per cubic foot: 1 m3/h gives about 35.315 ft3/h.
        m3ph_ft3ph = m3ph / 0.028316846592000004

    End Function

    '************************************************************************************
    '   Function Name   :   m3ph_ft3pm
    '   Function        :   Change from m3/h to ft3/min.
    '   Return Value    :   ft3/min = m3/h / 0.028316846592 / 60
    '************************************************************************************
    Function m3ph_ft3pm(ByRef m3ph) As Object

        ' Example: 1 m3/h gives about 0.5886 ft3/min.
        m3ph_ft3pm = m3ph / 0.028316846592000004 / 60

    End Function

    '************************************************************************************
    '   Function Name   :   CapacityTonstxt
    '   Function        :   Capacity ton unit of the edition
    '   Return Value    :   "JRt" / "TR" / empty
    '************************************************************************************
    Function CapacityTonstxt(ByRef astrEdition As String) As String

        ' The result stays empty when the edition code matches neither entry.
        CapacityTonstxt = String.Empty

        ' Reads characters 11 to 14, counting from 1. A string shorter than 14 characters yields a
        ' shorter slice, which matches neither case.
        Select Case Mid(astrEdition, 11, 4)
            Case "Pjpn"
                CapacityTonstxt = "JRt"
            Case "Pena"
                CapacityTonstxt = "TR"
        End Select

    End Function

    '************************************************************************************
    '   Procedure Name  :   modUnitSystemEntry
    '   Function        :   Set the units of the selected unit system (SI / GI / FI).
    '************************************************************************************
    Sub modUnitSystemEntry()

        ' RTrim tolerates trailing padding. An unlisted system leaves every unit global as it was.
        ' gstrSstcPresUnit and gstrLengthUnit are never set by this routine. The labels assigned
        ' here are the ones this module's converters test for, so the spellings must stay
        ' identical.
        Select Case RTrim(gstrUnitSystem)
            Case "SI"
                gstrCapaUnit = "kW"
                gstrPowerUnit = "kW"
                gstrPresUnit = "MPaA"
                gstrTempUnit = "degC"
                gstrVolumeUnit = "m3/h"
                gstrWeightUnit = "Kg/h"
                ' Both ton labels are the same in all three systems.
                gstrCapatonUnit = "TR"
                gstrCapatonUnitJ = "JRt"
                gstrTrqUnit = "N.m"
                gstrGD2Unit = "kg.m2"
            Case "GI"
                gstrCapaUnit = "Mcal/h"
                gstrPowerUnit = "kW"
                gstrPresUnit = "kgf/cm2A"
                gstrTempUnit = "degC"
                gstrVolumeUnit = "m3/h"
                gstrWeightUnit = "Kgf/h"
                gstrCapatonUnit = "TR"
                gstrCapatonUnitJ = "JRt"
                gstrTrqUnit = "kg.m"
                gstrGD2Unit = "kgf.m2"
            Case "FI"
                gstrCapaUnit = "kBTU/H"
                gstrPowerUnit = "HP"
                gstrPresUnit = "PSIA"
                gstrTempUnit = "F"
                gstrVolumeUnit = "CFM"
                gstrWeightUnit = "LB/H"
                gstrCapatonUnit = "TR"
                gstrCapatonUnitJ = "JRt"
                gstrTrqUnit = "lbf.ft"
                gstrGD2Unit = "lbf.ft2"
        End Select

    End Sub

    '************************************************************************************
    '   Procedure Name  :   modUnitChngGD2_Indi
    '   Function        :   To convert GD2 from kgf.m2 to the instructed unit.
    '   Arguments       :   strNewUnit      - (Input)Change to Units.
    '                       sngCnvtValue    - (Input)Conversion value.
    '************************************************************************************
    Function modUnitChngGD2_Indi(ByRef strNewUnit As String, ByRef sngCnvtValue As Single)

        ' sngCnvtValue is taken as kgf.m2 and widened to Double for the helpers. Any unit other
        ' than the three below returns 0.
        modUnitChngGD2_Indi = 0

        Select Case RTrim(strNewUnit)
            '--->
            Case "kgf.m2"
                modUnitChngGD2_Indi = sngCnvtValue

            '--->
            Case "kg.m2"
                ' Example: 4 kgf.m2 gives 1 kg.m2.
                modUnitChngGD2_Indi = GD2_kgfm2_Nm2(sngCnvtValue)

            '--->
            Case "lbf.ft2"
                ' Example: 1 kgf.m2 gives about 23.73 lbf.ft2.
                modUnitChngGD2_Indi = GD2_kgfm2_lbft2(sngCnvtValue)

        End Select

    End Function

    '************************************************************************************
    '   Function Name   :   GD2_kgfm2_Nm2
    '   Function        :   Change GD2 (kgf.m2) to moment of inertia (kg.m2).
    '   Return Value    :   kg.m2 = kgf.m2 / 4
    '************************************************************************************
    Function GD2_kgfm2_Nm2(ByVal kgfm2 As Double) As Double

        ' Moment of inertia is GD2 divided by 4: 4 kgf.m2 gives 1 kg.m2.
        Return kgfm2 / 4.0#

    End Function

    '************************************************************************************
    '   Function Name   :   GD2_kgfm2_lbft2
    '   Function        :   Change GD2 from kgf.m2 to lbf.ft2.
    '   Return Value    :   lbf.ft2 = kgf.m2 / 0.45359237 / 0.09290304
    '************************************************************************************
    Function GD2_kgfm2_lbft2(ByVal kgfm2 As Double) As Double

        ' Divides by 0.45359237 kg per pound and 0.09290304 m2 per square foot: 1 kgf.m2 gives
        ' about 23.73.
        Return kgfm2 / 0.45359237 / 0.09290304

    End Function

End Module
End Namespace
