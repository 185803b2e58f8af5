' Code-behind for the compressor form. It loads every caption through basWord.WordCaption, runs
' the calculation and writes the results back into the form's controls. frmCompControlCaption is
' the entry point for captions: it sets the form title, then calls each caption routine in turn.
' Those routines pick their text from the shared globals gintCycle and gstrUnitSystem.
' frmCompCocomputing reads and writes module-level globals (pressures, powers, efficiencies,
' flags) through RefAirconScrew and the helper objects. frmCompDisplay then reads those same
' globals, converts them to the units chosen in the unit combo boxes, and formats them for
' display.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Namespace SCREWW
Partial Friend Class frmComp
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Captions are looked up by numeric index, so changing an index changes the displayed word in
    ''' every language table WordCaption serves.
    ''' </summary>
    Sub frmCompchkCaption()
        chkOilSeparator.Text = basWord.WordCaption(65)
        _chkShortcutRotor_0.Text = basWord.WordCaption(209)
        _chkShortcutRotor_1.Text = basWord.WordCaption(210)
    End Sub
    Sub frmCompfraCaption()
        fraComp.Text = basWord.WordCaption(9)
    End Sub
    Sub frmComplblCaption()
        ' Only cycles 1 and 2 are handled; any other gintCycle value leaves these labels with
        ' whatever text they already had.
        Select Case gintCycle
            Case 1
                lblBKW.Text = basWord.WordCaption(10)
                lblIndiLoH.Text = basWord.WordCaption(15)
                lblIndiLoL.Text = basWord.WordCaption(16)
            Case 2
                lblBKW.Text = basWord.WordCaption(45)
        End Select
        lblRpm.Text = basWord.WordCaption(24)
        lblRT.Text = basWord.WordCaption(25)
        Select Case gintCycle
            Case 1
                lblSModelH.Text = basWord.WordCaption(29)
            Case 2
                lblSModelH.Text = basWord.WordCaption(31)
        End Select
        lblSModelL.Text = basWord.WordCaption(30)
        lblUIndiLoL.Text = basWord.WordCaption(156)
        lblUIndiLoH.Text = basWord.WordCaption(156)
        ' SI and GI share one rpm caption and FI uses another; an unrecognised unit system leaves
        ' both rpm unit labels unchanged.
        Select Case gstrUnitSystem
            Case "SI"
                _lblURpm_0.Text = basWord.WordCaption(157)
                _lblURpm_1.Text = basWord.WordCaption(157)
            Case "GI"
                _lblURpm_0.Text = basWord.WordCaption(157)
                _lblURpm_1.Text = basWord.WordCaption(157)
            Case "FI"
                _lblURpm_0.Text = basWord.WordCaption(217)
                _lblURpm_1.Text = basWord.WordCaption(217)
        End Select
        _lblResult_0.Text = basWord.WordCaption(1)
        lblSpecial.Text = basWord.WordCaption(50)
        _lblShortCutRotor_0.Text = basWord.WordCaption(156)
        _lblShortCutRotor_1.Text = basWord.WordCaption(156)
        ' The intermediate pressure and temperature rows reuse the units chosen in cboPs and
        ' cboTe, so those combos must already hold their unit text when this runs; frmCompDisplay
        ' converts gdblPm and gdblTm with the same two combos.
        _lblpm_0.Text = "-"
        _lblpm_1.Text = cboPs.Text
        _lbltm_0.Text = "-"
        _lbltm_1.Text = cboTe.Text
        lblEditionCaption(lblEdition)
    End Sub

    Sub frmCompmnuCaption()
        mnuFile.Text = basWord.WordCaption(105)
        mnuSSing.Text = basWord.WordCaption(110)
        ' As with the labels, mnuSSepa and later mnuMHS keep their previous text if gintCycle is
        ' neither 1 nor 2.
        Select Case gintCycle
            Case 1
                mnuSSepa.Text = basWord.WordCaption(109)
            Case 2
                mnuSSepa.Text = basWord.WordCaption(108)
        End Select
        mnuRecip.Text = basWord.WordCaption(150)
        mnuScroll.Text = basWord.WordCaption(204)
        mnuPrint.Text = basWord.WordCaption(104)
        mnuExit.Text = basWord.WordCaption(107)
        mnuIndi.Text = basWord.WordCaption(112)
        _mnuUnit_0.Text = basWord.WordCaption(151)
        _mnuUnit_1.Text = basWord.WordCaption(152)
        _mnuUnit_2.Text = basWord.WordCaption(153)
        mnuBeep.Text = basWord.WordCaption(149)
        mnuCustomize.Text = basWord.WordCaption(52)
        mnuDetail.Text = basWord.WordCaption(95)
        mnuHelp.Text = basWord.WordCaption(98)
        mnuOptiA.Text = basWord.WordCaption(115)
        mnuDropPress.Text = basWord.WordCaption(118)
        mnuSh.Text = basWord.WordCaption(119)
        mnuLsc.Text = basWord.WordCaption(72)
        mnuSpecial_OldR134a.Text = basWord.WordCaption(148)
        mnuSpecial_OldR404AR507A.Text = basWord.WordCaption(114)
        mnuRefprop.Text = basWord.WordCaption(145)
        mnuRefpropB.Text = basWord.WordCaption(203)
        mnuOptiB.Text = basWord.WordCaption(116)
        mnuPro.Text = basWord.WordCaption(120)
        mnuProO.Text = basWord.WordCaption(122)
        mnuUSIndi.Text = basWord.WordCaption(123)
        mnuRef.Text = basWord.WordCaption(124)
        mnuRotor.Text = basWord.WordCaption(125)
        mnuEv.Text = basWord.WordCaption(126)
        mnuSEad.Text = basWord.WordCaption(127)
        mnuSEis.Text = basWord.WordCaption(128)
        mnuVi.Text = basWord.WordCaption(129)
        mnuSL.Text = basWord.WordCaption(130)
        mnuJKport.Text = basWord.WordCaption(208)
        mnuManualB.Text = basWord.WordCaption(56)
        mnuCloseB.Text = basWord.WordCaption(102)
        _mnuSpecialB_Oilsup_0.Text = basWord.WordCaption(197)
        _mnuSpecialB_Oilsup_1.Text = basWord.WordCaption(198)
        _mnuSpecialB_Oilsup_2.Text = basWord.WordCaption(199)
        mnuOptiC.Text = basWord.WordCaption(117)
        mnuInjStop.Text = basWord.WordCaption(135)
        mnuInjStopL.Text = basWord.WordCaption(136)
        mnuSpecial_ktrq.Text = basWord.WordCaption(186)
        _mnuSpecial_ktrq_Pra_0.Text = basWord.WordCaption(193)
        _mnuSpecial_ktrq_Pra_1.Text = basWord.WordCaption(187)
        _mnuSpecial_ktrq_Pra_2.Text = basWord.WordCaption(188)
        ' This caption is built by joining two caption entries rather than from a single one.
        _mnuSpecial_ktrq_Pra_3.Text = basWord.WordCaption(71) & basWord.WordCaption(44)
        mnuSpecial_Rotorcut.Text = basWord.WordCaption(189)
        _mnuSpecial_Rotorcut_Pra_0.Text = basWord.WordCaption(190)
        _mnuSpecial_Rotorcut_Pra_1.Text = basWord.WordCaption(191)
        _mnuSpecial_Rotorcut_Pra_2.Text = basWord.WordCaption(192)
        _mnuENA_1.Text = basWord.WordCaption(141)
        mnuManualC.Text = basWord.WordCaption(101)
        mnuCloseC.Text = basWord.WordCaption(102)
        mnuSet.Text = basWord.WordCaption(138)
        Select Case gintCycle
            Case 1
                mnuMHS.Text = basWord.WordCaption(139)
            Case 2
                mnuMHS.Text = basWord.WordCaption(181)
        End Select
        mnuKeisuu.Text = basWord.WordCaption(140)
        mnuCalc.Text = basWord.WordCaption(143)
        mnuOilCooler.Text = basWord.WordCaption(144)
        mnuOil.Text = basWord.WordCaption(146)
        mnuVersion.Text = basWord.WordCaption(147)
    End Sub

    Sub frmCompcmdCaption()
        cmdDetail.Text = basWord.WordCaption(95)
        cmdPrint.Text = basWord.WordCaption(104)
        cmdCalc.Text = basWord.WordCaption(163)

    End Sub


    ''' <summary>
    ''' The title is set first because the project suffix is appended to it; calling this twice
    ''' without resetting would still work, since the title is rebuilt from WordCaption each time.
    ''' </summary>
    Sub frmCompControlCaption()
        Select Case gintCycle
            Case 1
                Me.Text = basWord.WordCaption(88)
            Case 2
                Me.Text = basWord.WordCaption(89)
        End Select
        ' The suffix is added only when a project name has been assigned.
        If Common.basGlobal.gstrProjectName IsNot Nothing Then
            Me.Text = Me.Text & " - Project:" & Common.basGlobal.gstrProjectName
        End If
        ' The sub-routines are independent of each other, but frmComplblCaption copies cboPs.Text
        ' and cboTe.Text into the intermediate-unit labels, so those combos need their units
        ' before this is called.
        frmCompchkCaption()
        frmCompmnuCaption()
        frmComplblCaption()
        frmCompfraCaption()
        frmCompcmdCaption()
        CtlProject1.ctlProjectControlCaption()
    End Sub
    ''' <summary>
    ''' Re-enables every refrigerant, temperature and pressure input combo in one step.
    ''' </summary>
    Private Sub frmCompcboPHTrue()
        cboRef.Enabled = True
        cboTc.Enabled = True
        cboTe.Enabled = True
        cboSh.Enabled = True
        cboSc.Enabled = True
        cboShm.Enabled = True
        cboScm.Enabled = True
        cboPs.Enabled = True
        cboPd.Enabled = True
    End Sub
    ''' <summary>
    ''' aintNum selects which error code is stored when the limit check fails: 1 or 2 map to
    ''' different codes, and any other value leaves gintFlgErrNum untouched.
    ''' </summary>
    Private Sub frmCompCocomputing(ByRef aintNum As Short)
        Dim bln As Boolean
        Dim strSData As String = String.Empty
        Dim intSTemp As Short
        Dim dblDt As Double, dblEf As Double, dblKappa As Double
        Dim pdblLoIpH As Double, pdblLoIp As Double
        ' gdblEv100 and gdblEv100L must hold the volumetric efficiencies at full load (both load
        ' indications equal to 1). When that is already the operating point, a single
        ' RefAirconScrew run provides both the result and those values.
        If gdblLoIp = 1 And gdblLoIpH = 1 Then
            RefAirconScrew()
            gdblEv100 = gdblEVPH : gdblEv100L = gdblEVPL
        Else
            ' At part load, for example gdblLoIp = 0.5 and gdblLoIpH = 1, the code saves 0.5 and
            ' 1, forces both to 1, runs once to capture gdblEVPH/gdblEVPL, and restores 0.5 and 1.
            ' The final run below then computes the real part-load point. When gblnFlgRepeat is
            ' True, the full-load run is skipped and gdblEv100/gdblEv100L keep their earlier
            ' values.
            If Not gblnFlgRepeat Then
                pdblLoIp = gdblLoIp : pdblLoIpH = gdblLoIpH
                gdblLoIp = 1 : gdblLoIpH = 1
                RefAirconScrew()
                gdblEv100 = gdblEVPH : gdblEv100L = gdblEVPL
                gdblLoIp = pdblLoIp : gdblLoIpH = pdblLoIpH
            End If
            RefAirconScrew()
        End If

        ' Motor flag "O" uses its own limit routine; every other flag value goes through JD_H with
        ' the same arguments.
        If gstrFlgMotor = "O" Then
            bln = gobjAppLimit.JD_H_Open(gstrDiam, gstrFlgMotor, gdblKw)
        Else
            bln = gobjAppLimit.JD_H(gstrDiam, gstrFlgMotor, gdblKw)
        End If
        ' The code is stored in gintFlgErrNum before Error Err.Number executes, so the handler
        ' that receives it can tell which limit case applied: "O" gives 12 or 13, other motors
        ' give 10 or 11.
        If bln Then
            Select Case gstrFlgMotor
                Case "O"
                    Select Case aintNum
                        Case 1
                            gintFlgErrNum = 12
                        Case 2
                            gintFlgErrNum = 13
                    End Select
                Case Else
                    Select Case aintNum
                        Case 1
                            gintFlgErrNum = 10
                        Case 2
                            gintFlgErrNum = 11
                    End Select
            End Select
            Error Err.Number
        End If

        ' Each stage's efficiency uses its own pressure span: high stage Pm to Pd, low stage Ps to
        ' Pm, each with displacement times volumetric efficiency. The overall value adds the
        ' low-stage flow compressed Ps to Pd and the flow gdblQvm compressed Pm to Pd, then
        ' divides by the summed shaft power of both stages.
        If gstrFlgEad = "YY" Then
            dblKappa = gobjRefrigerant.Akappa(gstrRef, gstrSeri)
            With gobjThermo
                gdblEadH = .AdiabaticEfficiency(dblKappa, gdblPm, gdblPd, gdblVthH * gdblEVPH, gdblKwPH)
                gdblEadL = .AdiabaticEfficiency(dblKappa, gdblPs, gdblPm, gdblVthL * gdblEVPL, gdblKwPL)
                dblEf = .AdiabaticCompression(dblKappa, gdblPs, gdblPd, gdblVthL * gdblEVPL)
                dblDt = .AdiabaticCompression(dblKappa, gdblPm, gdblPd, gdblQvm)
                gdblEad = (dblEf + dblDt) / (gdblKwPH + gdblKwPL)
            End With
        End If
        ' Same structure as the adiabatic block above, with isothermal formulas that need no kappa
        ' value.
        If gstrFlgEis = "YY" Then
            With gobjThermo
                gdblEisH = .IsothermalEfficiency(gdblPm, gdblPd, gdblVthH * gdblEVPH, gdblKwPH)
                gdblEisL = .IsothermalEfficiency(gdblPs, gdblPm, gdblVthL * gdblEVPL, gdblKwPL)
                dblEf = .IsothermalCompression(gdblPs, gdblPd, gdblVthL * gdblEVPL)
                dblDt = .IsothermalCompression(gdblPm, gdblPd, gdblQvm)
                gdblEis = (dblEf + dblDt) / (gdblKwPH + gdblKwPL)
            End With
        End If

        If gintFlgKtrq > 0 Then '軸トルクを使用している、とき
            If Not gblnFlgKtrqPres Then    '中間圧力を使用しない、とき
                ' Here gdblKtrqPs and gdblKtrqPd must already hold their values before the call,
                ' because only the intermediate pressure is derived from them.
                gdblKtrqPm = gobjKtrq.C_im(gstrRef, gstrModelL, gstrModelH, gdblRpm,
                                            gdblKtrqPs, gdblKtrqPd)
            Else                                    '中間圧力を使用する、とき
                ' In this branch all three torque pressures are simply the current calculation
                ' pressures.
                gdblKtrqPs = gdblPs : gdblKtrqPd = gdblPd : gdblKtrqPm = gdblPm
            End If
            ' Mid takes characters 6 to 9 of the edition string as the first argument. The torque
            ' result goes to gdblKtrq and gdblGD2, and the local intSTemp and strSData are not
            ' read again in this method.
            gobjKtrq.C_T(Mid(Common.basGlobal.gstrEdition, 6, 4), gstrRef, gstrSeri, gstrModelH, gdblRpm,
                                    gstrSpeedRegH, gdblKtrqPs, gdblKtrqPd, gdblKtrqPm,
                                    gdblKwPH, GetRotorMaterial(gintFlgKtrq), gdblKtrq, gdblGD2, intSTemp, strSData)
        End If
    End Sub

    ''' <summary>
    ''' Every value is converted from its internal global into the unit currently selected in the
    ''' paired combo box, then formatted by RoundFormat with that unit.
    ''' </summary>
    Private Sub frmCompDisplay()
        Dim aData As Double
        Dim strUnit As String
        ' The flag stays False while the controls are being rewritten and is set True only at the
        ' end; an exception partway through would leave it False.
        mblnFlgCChange = False
        cboRpmH.Text = RoundFormat(gdblRpmInputH, "rpm")
        cboRpmL.Text = RoundFormat(gdblRpmInputL, "rpm")
        '冷却能力指示値×100
        aData = gobjUnit.Percent_Real_Percent(gdblLoIpH)
        txtIndiLoH.Text = RoundFormat(aData, "(%)")
        aData = gobjUnit.Percent_Real_Percent(gdblLoIp)
        txtIndiLoL.Text = RoundFormat(aData, "(%)")
        _cboShortcutRotor_0.Text = RoundFormat(gstrFlgCutRatioH, "(%)")
        _cboShortcutRotor_1.Text = RoundFormat(gstrFlgCutRatioL, "(%)")
        strUnit = cboTc.Text
        aData = Common.basUnit.IndiUnitCh_Temp(strUnit, gdblTc)
        txtTc.Text = RoundFormat(aData, strUnit)
        strUnit = cboTe.Text
        aData = Common.basUnit.IndiUnitCh_Temp(strUnit, gdblTe)
        txtTe.Text = RoundFormat(aData, strUnit)
        strUnit = cboSh.Text
        aData = Common.basUnit.IndiUnitCh_dTemp(strUnit, gdblSh)
        txtSh.Text = RoundFormat(aData, strUnit)
        strUnit = cboSc.Text
        aData = Common.basUnit.IndiUnitCh_dTemp(strUnit, gdblSc)
        txtSc.Text = RoundFormat(aData, strUnit)
        strUnit = cboShm.Text
        aData = Common.basUnit.IndiUnitCh_dTemp(strUnit, gdblShm)
        txtShm.Text = RoundFormat(aData, strUnit)
        strUnit = cboScm.Text
        aData = Common.basUnit.IndiUnitCh_dTemp(strUnit, gdblScm)
        txtScm.Text = RoundFormat(aData, strUnit)
        ' The intermediate temperature is displayed in the evaporating temperature's unit,
        ' matching the label frmComplblCaption copied from cboTe.
        strUnit = cboTe.Text
        aData = Common.basUnit.IndiUnitCh_Temp(strUnit, gdblTm)
        _lbltm_0.Text = RoundFormat(aData, strUnit)
        strUnit = cboPd.Text
        aData = Common.basUnit.IndiUnitCh_Pres(strUnit, gdblPd)
        txtPd.Text = RoundFormat(aData, strUnit)
        strUnit = cboPs.Text
        aData = Common.basUnit.IndiUnitCh_Pres(strUnit, gdblPs)
        txtPs.Text = RoundFormat(aData, strUnit)
        ' The intermediate pressure likewise uses the suction pressure unit from cboPs.
        strUnit = cboPs.Text
        aData = Common.basUnit.IndiUnitCh_Pres(strUnit, gdblPm)
        _lblpm_0.Text = RoundFormat(aData, strUnit)
        strUnit = cboRT.Text
        aData = Common.basUnit.IndiUnitCh_Heat(strUnit, gdblRt)
        txtRt.Text = RoundFormat(aData, strUnit)
        strUnit = cboKW.Text
        aData = basUnit.IndiUnitCh_Power(strUnit, gdblKw)
        txtBkw.Text = RoundFormat(aData, strUnit)
        Refresh()
        ' Each text colour comes from SetTextColor, as an OLE colour value, applied to the
        ' internal value rather than the displayed one, so unit choice does not affect it.
        txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblSc, 5))
        txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblSh, 0))
        txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblShm, 0))
        txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblScm, 5))
        ' The first four characters of gstrDiam decide which load-indication boxes get recoloured.
        ' "1290"/"1410" leave both unchanged, "1610"/"1612" recolour only the low-stage box, and
        ' every other prefix recolours both.
        Select Case Mid(gstrDiam, 1, 4)
            Case "1290", "1410"
            Case "1610", "1612"
                txtIndiLoL.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblLoIp, 1))
            Case Else
                txtIndiLoH.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblLoIpH, 1))
                txtIndiLoL.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblLoIp, 1))
        End Select

        mblnFlgCChange = True

    End Sub
End Class
End Namespace
