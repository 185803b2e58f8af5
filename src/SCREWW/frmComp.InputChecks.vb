' Validates the compressor form's operating inputs against application limits, shows warnings, and
' recolours the affected controls. The main check first refreshes the model and indicators. It
' then runs speed, cut-ratio, temperature, superheat/subcool, oil and bearing checks in a fixed
' order, reusing one result string, strHit_Err, that each Select reads right after its call. From
' the checked temperatures it derives discharge and suction pressures, unless mblnFlgCInputPress
' says pressures were entered directly. The redisplay routine repeats that branch to refresh
' pressures and oil pressure, and the menu helpers switch the same five menus on or off together.
Imports Newtone.ProtectKit.Win.Password
Imports CalroLio.Common

Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form

    Private Sub frmCompMainErrCheck()

        Dim blnFmRing As Boolean
        Dim dblPcc As Double
        Dim dblPee As Double
        Dim dblPs As Double
        Dim strHit_Err As String = String.Empty
        frmCompModel()

        ' Saves the current refrigerant so later code can compare against the value in force when
        ' this check began.
        mstrRefMemo = gstrRef

        If gblnFlgRetrieve Then
            ' The high-stage indicator is refreshed only when gblnFlgRetrieve is set, but the
            ' low-stage indicator below is refreshed on every call.
            ProtectIndicater(gstrSeri, gstrDiam, True, gdblLoIpH)
        End If
        ProtectIndicater(gstrSeriL, gstrDiamL, False, gdblLoIp)

        Select Case gintCycle
            Case 1
                ' On single-stage runs, the speed limit is checked only for diameters ending in
                ' "*1", or for the two SSC diameters when gstrFlgFreq is "O".
                If (Microsoft.VisualBasic.Right(gstrDiam, 2) = "*1") Or (gstrFlgFreq = "O" And (gstrDiam = "1290SSC" Or gstrDiam = "1410SSC")) Then
                    gdblRpm = gobjProperty.K_MK(gstrSeri, gstrSpeedRegH, gdblRpmInputH)

                    gobjAppLimit.K_N_KK(gblnFlgProtIn, gstrDiam, strHit_Err, gdblRpm)
                    If gblnFlgRetrieve Then
                        gdblRpmInputH = gobjProperty.K_NK(gstrSeri, gstrSpeedRegH, gdblRpm)
                    End If
                    ' Red or lime left from an earlier check is cleared to black first, so the
                    ' colour reflects only this check; a deliberately set black or other colour is
                    ' kept.
                    If ColorTranslator.ToOle(cboRpmH.ForeColor) = ColorTranslator.ToOle(Color.Red) Or ColorTranslator.ToOle(cboRpmH.ForeColor) = ColorTranslator.ToOle(Color.Lime) Then cboRpmH.ForeColor = Color.Black
                    If gstrUnitSystem = "FI" Then
                        Select Case strHit_Err
                            Case "Y1"
                                MsgWarning(120)
                            Case "Y2"
                                MsgWarning(121)
                            Case "Y3"
                                MsgWarning(122)
                            Case "Y4"
                                MsgWarning(123)
                            Case "Y5"
                                MsgWarning(125)
                            Case "Y6"
                                MsgWarning(129)
                            Case Else
                                ' Right(…, 6) matches any code ending in RCharc, such as
                                ' "XRCharc", but not "RCharc134", whose last six characters are
                                ' "arc134".
                                If Microsoft.VisualBasic.Right(strHit_Err, 6) = "RCharc" Then
                                    cboRpmH.ForeColor = Color.Red
                                End If
                        End Select
                    Else
                        Select Case strHit_Err
                            Case "Y1"
                                MsgWarning(6)
                            Case "Y2"
                                MsgWarning(7)
                            Case "Y3"
                                MsgWarning(8)
                            Case "Y4"
                                MsgWarning(9)
                            Case "Y5"
                                MsgWarning(52)
                            Case "Y6"
                                MsgWarning(68)
                            Case Else
                                If Microsoft.VisualBasic.Right(strHit_Err, 6) = "RCharc" Then
                                    cboRpmH.ForeColor = Color.Red
                                End If
                        End Select
                    End If

                    ' CStr turns the double 2950.0 into "2950", so lime appears only when the
                    ' entered speed is exactly one of these two whole numbers; this runs after the
                    ' red check, so lime overrides red.
                    If CStr(gdblRpmInputH) = "2950" Or CStr(gdblRpmInputH) = "3550" Then cboRpmH.ForeColor = Color.Lime

                End If
            Case 2
                ' Vi values are refetched only when mnuVi is unchecked, so a checked menu keeps
                ' whatever Vi values were already set.
                If Not mnuVi.Checked Then
                    gdblViNomi = gobjProperty.Vi(gstrPort, gstrSeri)
                    gdblViNomiL = gobjProperty.Vi(gstrPortL, gstrSeriL)
                End If
                ' The same speed check runs once per stage with that stage's series, diameter,
                ' length, combo box and speed fields.
                frmCompRpmCheck(gstrSeri, gstrDiam, gstrLeng, cboRpmH, gdblRpm, gstrSpeedRegH, gdblRpmInputH)
                frmCompRpmCheck(gstrSeriL, gstrDiamL, gstrLengL, cboRpmL, gdblRpmL, gstrSpeedRegL, gdblRpmInputL)
        End Select

        ' The high-stage cut ratio is checked first; if the result is "Y", warning 101 is shown
        ' before lime marking for ratio "5" or "11".
        gobjAppLimit.CUT(gstrSeri, gstrDiam, gstrFlgCutRatioH, strHit_Err)

        If ColorTranslator.ToOle(_cboShortcutRotor_0.ForeColor) = ColorTranslator.ToOle(Color.Red) Or ColorTranslator.ToOle(_cboShortcutRotor_0.ForeColor) = ColorTranslator.ToOle(Color.Lime) Then _cboShortcutRotor_0.ForeColor = _
            Color.Black
        Select Case strHit_Err
            Case "Y"
                MsgWarning(101)
            Case Else
        End Select
        If gstrFlgCutRatioH = "5" Or gstrFlgCutRatioH = "11" Then _cboShortcutRotor_0.ForeColor = Color.Lime

        ' The low-stage ratio is checked with the high-stage series and diameter, as written.
        gobjAppLimit.CUT(gstrSeri, gstrDiam, gstrFlgCutRatioL, strHit_Err)

        If ColorTranslator.ToOle(_cboShortcutRotor_1.ForeColor) = ColorTranslator.ToOle(Color.Red) Or ColorTranslator.ToOle(_cboShortcutRotor_1.ForeColor) = ColorTranslator.ToOle(Color.Lime) Then _cboShortcutRotor_1.ForeColor = _
            Color.Black
        Select Case strHit_Err
            Case "Y"
                MsgWarning(101)
            Case Else
        End Select
        If gstrFlgCutRatioL = "5" Or gstrFlgCutRatioL = "11" Then _cboShortcutRotor_1.ForeColor = Color.Lime

        frmViewShortcutRotor()

        ' Only red is cleared from the four temperature/pressure boxes, so checks below can mark
        ' them afresh.
        If ColorTranslator.ToOle(txtTc.ForeColor) = ColorTranslator.ToOle(Color.Red) Then txtTc.ForeColor = Color.Black
        If ColorTranslator.ToOle(txtPd.ForeColor) = ColorTranslator.ToOle(Color.Red) Then txtPd.ForeColor = Color.Black
        If ColorTranslator.ToOle(txtTe.ForeColor) = ColorTranslator.ToOle(Color.Red) Then txtTe.ForeColor = Color.Black
        If ColorTranslator.ToOle(txtPs.ForeColor) = ColorTranslator.ToOle(Color.Red) Then txtPs.ForeColor = Color.Black

        If mblnFlgCInputPress = True Then CalcTcTe()

        ' With direct pressure input, CalcTcTe has already run; control skips the temperature
        ' checks and pressure derivation and keeps the entered pressures.
        If mblnFlgCInputPress = True Then GoTo Pcc_Edit_Push Else GoTo B1

B1:
        ProtectTc_Free(gstrSeri, gstrDiam, gstrRef, strHit_Err, gdblTc)

        Select Case strHit_Err
            Case "Y"
                MsgWarning(13)
                ' When Tc fails its limit, the warning is shown and Tc is re-rounded with
                ' RoundRadixPoint(1, …, "Down").
                gdblTc = gobjNumber.RoundRadixPoint(1, gdblTc, "Down")
            Case "RCharc"
                txtTc.ForeColor = Color.Red
            Case "RCharc134"
                txtTc.ForeColor = Color.Red
                MsgWarning(37)
                gdblTc = gobjNumber.RoundRadixPoint(1, gdblTc, "Down")
            Case Else
        End Select

        ' For the two SSC diameters, Te is checked with the high-stage series and diameter instead
        ' of the low-stage ones.
        If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
            ProtectTe_Free(gstrSeri, gstrDiam, gstrRef, strHit_Err, gdblTe, gstrFlgCutRatioL)
        Else
            ProtectTe_Free(gstrSeriL, gstrDiamL, gstrRef, strHit_Err, gdblTe, gstrFlgCutRatioL)
        End If


        Select Case strHit_Err
            Case "Y"
                MsgWarning(14)
                gdblTe = gobjNumber.RoundRadixPoint(2, gdblTe, "Down")
            Case "RCharc"
                txtTe.ForeColor = Color.Red
            Case Else
        End Select

        ' Suction gas temperature is evaporating temperature plus superheat; for example, Te -10
        ' with Sh 5 gives Ts -5.
        gdblTs = gdblTe + gdblSh

        ProtectTs_Free(gstrSeriL, gstrDiamL, gstrRef, strHit_Err, gdblTs, gstrFlgCutRatioL)
        Select Case strHit_Err
            Case "Y"
                MsgWarning(102)
                ' On failure, Te is rebuilt as gdblTs minus Sh, so Te follows the Ts value left
                ' after the check.
                gdblTe = gobjNumber.RoundRadixPoint(2, gdblTs - gdblSh, "Down")

            Case "RCharc"
                txtTe.ForeColor = Color.Red
            Case Else
        End Select

        ' Discharge pressure adds gdblDrPd to the Zpres result for Tc; suction pressure subtracts
        ' gdblDrPs from the result for Te. For example, 1.50 + 0.05 gives Pd 1.55.
        dblPcc = gobjRefrigerant.Zpres(gstrRef, gdblTc)
        dblPee = gobjRefrigerant.Zpres(gstrRef, gdblTe)
        gdblPd = dblPcc + gdblDrPd

        dblPs = dblPee - gdblDrPs

        GoTo C1

Pcc_Edit_Push:
        gdblPd = gdblPd
        ' The entered pressure path takes suction pressure from gdblPs, so both branches leave
        ' dblPs ready for the bearing check.
        dblPs = gdblPs

C1:

        ProtectZero(strHit_Err, gdblSh)

        Select Case strHit_Err
            Case "Y"
                MsgWarning(28)
            Case Else
        End Select

        'Sh（更新時）
        NullSh(mnuSh)


        'Sh値によるポップアップ
        Select Case gdblSh
            ' A positive Sh enables the Sh menu and zero disables it; a negative Sh leaves the
            ' menu as it was.
            Case Is > 0
                mnuSh.Enabled = True
            Case 0
                mnuSh.Enabled = False
            Case Else
        End Select

        'Sc（更新時）
        ProtectSc(gdblTc, gdblTe, strHit_Err, gdblSc)
        Select Case strHit_Err
            Case "Y"
                MsgWarning(16)
            Case Else
        End Select

        'Shm（更新時）
        ProtectZero(strHit_Err, gdblShm)
        Select Case strHit_Err
            Case "Y"
                MsgWarning(29)
            Case Else
        End Select

        'Scm（更新時）
        ProtectZero(strHit_Err, gdblScm)
        Select Case strHit_Err
            Case "Y"
                MsgWarning(27)
            Case Else
        End Select

        'Toil
        gobjAppLimit.O_KY_KK(gblnFlgProtIn, gstrDiam, strHit_Err, gdblToil)
        Select Case strHit_Err
            Case "Y"
                MsgWarning(17)
            Case "RCharc"
            Case Else
        End Select


        Select Case gintCycle
            Case 1
            Case 2
                ' The FM check runs only in two-stage mode when gblnFlgRepeat is off; blnFmRing is
                ' read afterwards to decide on warning 18.
                If gstrSeri = "FM" And gblnFlgRepeat = False Then
                    gobjAppLimit.P_FM(gstrRef, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrDiam, _
                            gdblPd, gdblPm, blnFmRing, gdbldPoil)
                    If blnFmRing = True Then
                        MsgWarning(18)
                    End If
                End If
            Case Else
        End Select

        'Bearing
        If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
        Else
            ' The bearing check uses dblPs, set by either the derived or the entered pressure
            ' path, and is skipped for the two SSC diameters.
            gobjAppLimit.S_KY_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), _
                gstrSeri, gstrDiam, gstrLeng, gstrPort, gdblPd, dblPs, strHit_Err, gdbldPoil)
            Select Case strHit_Err
                Case "Y"
                    MsgWarning(18)
                Case "RCharc"
                Case Else
            End Select
        End If


        If gintCycle = 2 Then

            ' Both stage model names are rebuilt from diameter, length and port before checking
            ' whether the pair and speeds may be combined.
            gstrModelH = gobjProperty.K_G(gstrDiam, gstrLeng, gstrPort)
            gstrModelL = gobjProperty.K_G(gstrDiamL, gstrLengL, gstrPortL)
            ProtectKumiawase_Free(gstrFlgOldUDG, gstrModelH, gstrModelL, gdblRpm, gdblRpmL, strHit_Err)
            ' A failed combination sets mblnFlgExitSub, disables menus, printing, results and PH
            ' controls, focuses the model tree, and returns early, skipping the menu and edition
            ' updates below.
            If strHit_Err = "Y" Then
                mblnFlgExitSub = True
                chkOilSeparator.Enabled = False
                frmCompMenuFalse()
                frmCompPrintFalse()
                frmCompResultFalse()
                frmCompcboPHFalse()
                frmComptxtPHTempFalse()
                frmComptxtPHPresFalse()
                Call Me._tvwModel_0.Focus()
                Exit Sub
            Else
                mblnFlgExitSub = False
                frmCompMenuTrue()
                frmCompPrintTrue()
                frmCompResultTrue()

                ' For low-stage series "J" the oil separator is forced on, and its Enabled state
                ' is left unchanged.
                If gstrSeriL = "J" Then
                    chkOilSeparator.CheckState = CheckState.Checked
                Else
                    chkOilSeparator.Enabled = True
                End If
            End If
        End If

        If gintCycle = 1 Then
            ' For 1290/1410 diameters in single-stage mode, gintFlgKtrq is reset to 0 and every
            ' option is unchecked and locked; otherwise only the matching option is checked.
            If (Mid(gstrDiam, 1, 4) = "1290" Or Mid(gstrDiam, 1, 4) = "1410" Or False) Then
                gintFlgKtrq = 0
                _mnuSpecial_ktrq_Pra_1.Checked = False
                _mnuSpecial_ktrq_Pra_2.Checked = False
                _mnuSpecial_ktrq_Pra_0.Checked = False
                mnuSpecial_ktrq.Enabled = False
            Else
                Select Case gintFlgKtrq
                    Case 1
                        _mnuSpecial_ktrq_Pra_1.Checked = True
                    Case 2
                        _mnuSpecial_ktrq_Pra_2.Checked = True
                    Case Else
                        _mnuSpecial_ktrq_Pra_0.Checked = True
                End Select
                mnuSpecial_ktrq.Enabled = True
            End If
        End If

        ' Series "i" forces the injection-stop option off and disables its menu.
        If gstrSeri = "i" Then
            mnuInjStop.Enabled = False
            mnuInjStop.Checked = False
            gblnFlgInjStop = False
        Else
        End If

        If (Mid(gstrDiam, 1, 4) = "1290" Or Mid(gstrDiam, 1, 4) = "1410" Or False) Then
            Select Case Mid(gstrEdition, 11, 4)
                Case "Plab"
                    ' The Mid statement overwrites characters 11 to 14 of gstrEdition in place, so
                    ' the string length stays the same.
                    Mid(gstrEdition, 11, 4) = "Pjpn"
                Case Else
            End Select
        End If

    End Sub

    Private Sub frmCompMainReDisplay()

        ' The same input-mode flag as the main check decides whether pressures are derived from
        ' temperatures or kept as entered.
        If mblnFlgCInputPress = True Then GoTo B1 Else GoTo A1
A1:
        gdblPc = gobjRefrigerant.Zpres(gstrRef, gdblTc)
        gdblPd = gdblPc + gdblDrPd
        ' The pressure box takes the temperature box's colour, so a limit highlight on Tc carries
        ' over to Pd.
        txtPd.ForeColor = txtTc.ForeColor
B1:
        ' Oil pressure is recomputed in both modes from the current Pd plus gdbldPoil.
        gdblPoil = gdblPd + gdbldPoil

        If mblnFlgCInputPress = True Then GoTo B2 Else GoTo A2
A2:
        gdblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)
        gdblPs = gdblPe - gdblDrPs
        ' Suction pressure mirrors the Te box colour in the same way.
        txtPs.ForeColor = txtTe.ForeColor
B2:

    End Sub

    ''' <summary>
    ''' Disables exactly the five menus that frmCompMenuTrue re-enables, so the pair toggles them
    ''' together after the combination check.
    ''' </summary>
    Private Sub frmCompMenuFalse()
        mnuIndi.Enabled = False
        mnuSet.Enabled = False
        mnuOptiA.Enabled = False
        mnuOptiB.Enabled = False
        mnuOptiC.Enabled = False
    End Sub

    Private Sub frmCompMenuTrue()

        mnuIndi.Enabled = True
        mnuSet.Enabled = True
        mnuOptiA.Enabled = True
        mnuOptiB.Enabled = True
        mnuOptiC.Enabled = True
    End Sub
End Class
End Namespace
