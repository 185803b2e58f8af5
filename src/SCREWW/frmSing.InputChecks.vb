' Validates the single-unit form's inputs in one pass. It checks the refrigerant against the
' series and model, prunes the speed list, and checks Tc, Te, Ts, Sh, Sc, Shm, Scm, Toil and the
' pressures against application limits. The results are written back into the shared globals, with
' warnings or red and lime colouring on the affected controls. One string, strRpmFlgH, is handed
' to each limit routine in turn and tested right after it to pick the warning, so its value only
' matters directly after each call. The memo fields are refreshed midway, so the next run can
' detect a series change. Menu enablement is settled last, from series, port and option flags.
#Region " Option "

Option Explicit On

#End Region

#Region "Import"

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math

#End Region

Namespace SCREWW

    Partial Friend Class frmSing
        Inherits System.Windows.Forms.Form

#Region " Check"

        '   EVENT     : Main Subroutine ( Check )
        '   PARAMETER : None
        '   RETURN    : None
        '   VARIABLE  : 
        '       In
        '       Out
        '   EXTEND    : None
        '   MEMO      : None

        Private Sub frmSingMainErrCheck()

            '------------------------------------------------------------------------------
            '   Varibale Definition
            '------------------------------------------------------------------------------

            '------------------------------------------------------------------------------
            '   Procedure
            '------------------------------------------------------------------------------

            Dim dblZPres As Double
            ' dblZPres and dblPe hold the pressures returned by gobjRefrigerant.Zpres for Tc and
            ' Te in the non-pressure-input path; they are the base values for Pd and Ps.
            Dim dblPe As Double
            ' BlnFlg receives the ProtectRefandModel result, and BlnFlg_Sc receives the result of
            ' the FM-only P_FM check.
            Dim BlnFlg As Boolean
            Dim BlnFlg_Sc As Boolean
            ' Local Ps used by the P_FM and S_KY_KK limit calls; it is filled in both branches of
            ' the pressure-input test, so those calls always see a value from this run.
            Dim dblPs As Double

            ' dblRpmnowH is the speed ceiling used to prune cboRpm; both values come from the
            ' low-side check run with a fixed input of 10000.
            Dim dblRpmnowH As Double
            Dim dblRpmnowL As Double
            Dim blnFlgSc As Boolean
            ' Starts empty and stays empty until the high-side speed check, so the low-side copy
            ' taken below also starts from an empty flag.
            Dim strRpmFlgH As String = String.Empty


            ' Cleared at the start of every check run.
            gblnFlgBooster = False

            Dim strrefmemo As String

            '2011.11.21
            If (gstrSeri = "10S/11S") Then

                ' Refrigerant held on entry, captured before ProtectRefandModel so the memo can be
                ' set back to it if the model rejects it.
                strrefmemo = gstrRef

                '----------------------------------------------------------
                '   Verify Refrigerant
                '----------------------------------------------------------

                '2011.11.21
                Call ProtectRefandModel(gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrRef, BlnFlg)
                ' On rejection, warning 60 is shown and the refrigerant combo is reselected to the
                ' index GetComboBoxListIndex finds for enmRef; mblnFlgSLoad is True only while
                ' SelectedIndex is assigned.
                If (BlnFlg) Then
                    Call MsgWarning(60)

                    Call Me.Refresh()
                    mstrRefMemo = strrefmemo
                    mblnFlgSLoad = True
                    cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                    mblnFlgSLoad = False
                End If

                '2011.11.22 '2014.07.18 Chargeの追加
                Call Set10S11SMotor(mstrDiamMemo, mstrRefMemo)

                Call Me.Refresh()

                ' The 10S/11S menu is enabled only for that series and is disabled in every other
                ' branch.
                mnu10S11S.Enabled = True
            Else

                mnu10S11S.Enabled = False
                strrefmemo = gstrRef

                '----------------------------------------------------------
                '   Verify Refrigerant
                '----------------------------------------------------------

                '2011.11.21
                Call ProtectRefandModel(gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrRef, BlnFlg)
                If (BlnFlg) Then

                    '2014/08/18
                    If (gstrSeri = "SCV" Or gstrSeri = "UD/G") Then
                        ' For SCV and UD/G, a port beginning with J or K gets warning 23 and a
                        ' combo reset; any other port gets only warning 92, and neither the memo
                        ' nor the combo is touched.
                        If (Strings.Left(gstrPort, 1) = "J" Or Strings.Left(gstrPort, 1) = "K") Then
                            Call MsgWarning(23)
                            mstrRefMemo = strrefmemo
                            mblnFlgSLoad = True
                            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                            mblnFlgSLoad = False
                        Else
                            Call MsgWarning(92)
                        End If
                    Else
                        ' All other series get warning 23 and the same memo and combo reset as the
                        ' J/K case.
                        Call MsgWarning(23)
                        mstrRefMemo = strrefmemo
                        mblnFlgSLoad = True
                        cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                        mblnFlgSLoad = False
                    End If

                    Call Me.Refresh()

                End If

            End If

            '2012/01/13 指定した磁場中で油中の冷媒が消える (不具合No.1348)
            '2012/05/16 SCW7D  2012-05-02 4th ADD
            Call Set10S11SSpeed(cboRpm)


            '------------------------------------------------------------------------------
            '  Check Indicated Pressure
            '------------------------------------------------------------------------------

            If (gstrSeri = "10S/11S" Or gstrSeri = "JHS") Then

                ' For 10S/11S and JHS, the low indicated pressure is forced to 1 and its textbox
                ' is locked. A checked injection-stop item is passed to StopOilInjection before
                ' the menu is disabled.
                gdblLoIp = 1

                txtIndiLo.Enabled = False

                If (mnuInjStop.Checked) Then
                    gblnFlgInjStop = StopOilInjection(mnuInjStop)
                End If

                mnuInjStop.Enabled = False

            Else

                txtIndiLo.Enabled = True

                mnuInjStop.Enabled = True

            End If

            '2012/12/10 BSV/D

            '2013/01/25 BSV/D 追加
            '---------------------------------------------------------------
            '　シリーズ変更にてPoil、Toilが初期化されていた場合はアラーム表示する
            '   2013.01.25
            '---------------------------------------------------------------
            If (gstrSeri <> mstrSeriMemo) Then

                ' Poil and Toil are re-initialised for the new series and diameter; the old values
                ' are kept only for comparison.
                Dim BefPoil As Double
                Dim BefToil As Double

                BefPoil = gdbldPoil
                BefToil = gdblToil

                gdbldPoil = InitializedPoil(gstrSeri, gstrDiam)
                gdblToil = InitializeToil(gstrSeri, gstrDiam)

                ' Note 35 appears only when a value actually changed, e.g. a Poil that already
                ' equals the new series' initial value raises no note.
                If (BefPoil <> gdbldPoil) Or (BefToil <> gdblToil) Then
                    Call MsgNote(35)
                End If

            End If

            ' Updated after the series-change test, so the next run compares against this run's
            ' series, diameter and refrigerant.
            mstrRefMemo = gstrRef
            mstrDiamMemo = gstrDiam
            mstrSeriMemo = gstrSeri

            Select Case gstrSeri
                Case "SCV"

                    mnuVi.Enabled = True

                Case Else

                    ' Outside SCV, a user-set Vi mode (flag "Y") is cleared through NullVi before
                    ' the Vi menu is disabled.
                    If (gstrFlgAnyVi = "Y") Then Call NullVi()
                    mnuVi.Enabled = False

            End Select

            Select Case gstrSeri

                Case "UD/G"

                    Me.mnuRotor.Enabled = True

                Case Else

                    ' Outside UD/G, the old-rotor flag is forced back to "N", and the rotor menu
                    ' is disabled.
                    If (gstrFlgOldUDG = "Y") Then gstrFlgOldUDG = "N"
                    Me.mnuRotor.Enabled = False

            End Select

            ' Runs after the 10S/11S/JHS branch so that gdblLoIp, possibly forced to 1 there, is
            ' what gets checked.
            Call ProtectIndicater(gstrSeri, gstrDiam, False, gdblLoIp)

            If (gstrFlgAnyVi = "Y") Then

                '   this mode is set by user
            Else
                ' Unless the user chose a Vi, gdblViNomi is reloaded from gobjProperty.Vi for the
                ' current port and series on every run.
                gdblViNomi = gobjProperty.Vi(gstrPort, gstrSeri)
            End If

            '------------------------------------------------------------------------------
            '  Check RPM
            '------------------------------------------------------------------------------

            Dim strSeriL As String = gstrSeri
            ' Copies taken before the high-side check, so the low-side run below works on its own
            ' flag and values and leaves the high-side ones untouched.
            Dim strSpeedRegL As String = gstrSpeedRegH
            Dim strRpmFlgL As String = strRpmFlgH
            Dim blnFlgProtInL As Boolean = gblnFlgProtIn
            Dim strDiamL As String = gstrDiam
            Dim strLengL As String = gstrLeng

            ' gdblRPM is derived from the entered speed, passed to K_T_KK with the flag, and
            ' gdblRpmInputH is then rebuilt from the resulting gdblRPM with K_NK. The entered
            ' value is therefore replaced by one consistent with gdblRPM.
            gdblRPM = gobjProperty.K_MK(gstrSeri, gstrSpeedRegH, gdblRpmInputH)
            '2015/6/25 duplicate Rcharc of L side is not displayed
            gobjAppLimit.K_T_KK(gblnFlgProtIn, gstrDiam, gstrLeng, strRpmFlgH, gdblRPM, gstrSeri)
            gdblRpmInputH = gobjProperty.K_NK(gstrSeri, gstrSpeedRegH, gdblRPM)
            '-低速側も確認 2015/6/25
            dblRpmnowL = gobjProperty.K_MK(strSeriL, strSpeedRegL, 10000)
            gobjAppLimit.K_T_KK(blnFlgProtInL, strDiamL, strLengL, strRpmFlgL, dblRpmnowL, gstrSeri)
            dblRpmnowH = gobjProperty.K_NK(strSeriL, strSpeedRegL, dblRpmnowL)

            blnFlgSc = False

            If (mnuPro.Checked = False) Then

                ' Unless mnuPro is checked, every entry above the rounded ceiling is removed.
                ' After a removal, i is set to -1, so Next brings it to 0 and the scan restarts.
                ' The i < Count guard covers the loop bound, which was fixed when the list was
                ' longer. Example: entries 2950, 3550 and 4500 with a ceiling of 3600 lose only
                ' 4500.
                For i As Integer = 0 To Me.cboRpm.Items.Count - 1

                    If ((cboRpm.Items.Count - 1 <> -1) And (i < cboRpm.Items.Count)) Then
                        If (CDbl(RoundFormat(dblRpmnowH, "rpm")) < CDbl(cboRpm.Items(i))) Then
                            Me.cboRpm.Items.RemoveAt(i)
                            i = -1
                        End If
                    End If

                Next

            End If

            ' Red or lime left over from an earlier run is cleared first, so the colour reflects
            ' only this run; colours are compared by OLE value.
            If (ColorTranslator.ToOle(cboRpm.ForeColor) = ColorTranslator.ToOle(Color.Red) Or ColorTranslator.ToOle(cboRpm.ForeColor) = ColorTranslator.ToOle(Color.Lime)) Then
                cboRpm.ForeColor = System.Drawing.Color.Black
            End If

            ' The FI unit system maps the same flag codes to a different set of warning numbers;
            ' Y6 and Y7 each raise two warnings. A flag ending in "RCharc" colours the speed combo
            ' red instead of warning.
            If (gstrUnitSystem = "FI") Then

                Select Case strRpmFlgH
                    Case "Y1"
                        Call MsgWarning(120)
                    Case "Y2"
                        Call MsgWarning(121)
                    Case "Y3"
                        Call MsgWarning(122)
                    Case "Y4"
                        Call MsgWarning(123)
                    Case "Y5"
                        Call MsgWarning(124)
                    Case "Y6"
                        Call MsgWarning(120)
                        Call MsgWarning(124)
                    Case "Y7"
                        Call MsgWarning(122)
                        Call MsgWarning(124)
                    Case "Y8"
                        Call MsgWarning(125)
                    Case "Y9"
                        Call MsgWarning(135)
                    Case Else
                        If (Microsoft.VisualBasic.Right(strRpmFlgH, 6) = "RCharc") Then
                            cboRpm.ForeColor = Color.Red
                        End If
                End Select

            Else

                ' Non-FI systems use warnings 6, 7, 8, 9, 38, 52 and 114, with the same pairing
                ' for Y6 and Y7.
                Select Case strRpmFlgH
                    Case "Y1"
                        Call MsgWarning(6)
                    Case "Y2"
                        Call MsgWarning(7)
                    Case "Y3"
                        Call MsgWarning(8)
                    Case "Y4"
                        Call MsgWarning(9)
                    Case "Y5"
                        Call MsgWarning(38)
                    Case "Y6"
                        Call MsgWarning(6)
                        Call MsgWarning(38)
                    Case "Y7"
                        Call MsgWarning(8)
                        Call MsgWarning(38)
                    Case "Y8"
                        Call MsgWarning(52)
                    Case "Y9"
                        Call MsgWarning(114)
                    Case Else
                        If (Microsoft.VisualBasic.Right(strRpmFlgH, 6) = "RCharc") Then
                            cboRpm.ForeColor = Color.Red
                        End If
                End Select

            End If

            ' Compared as strings, so only exactly 2950 or 3550 match; this runs after the red
            ' test, so lime wins when both apply.
            If (CStr(gdblRpmInputH) = "2950" Or CStr(gdblRpmInputH) = "3550") Then
                cboRpm.ForeColor = Color.Lime
            End If

            '------------------------------------------------------------------------------
            '  Check Cut Ratio 
            '------------------------------------------------------------------------------

            Call gobjAppLimit.CUT(gstrSeri, gstrDiam, gstrFlgCutRatioH, strRpmFlgH)

            ' The shortcut-rotor combo gets the same red/lime reset before the cut-ratio result is
            ' applied.
            If (ColorTranslator.ToOle(cboShortcutRotor.ForeColor) = ColorTranslator.ToOle(Color.Red) Or ColorTranslator.ToOle(cboShortcutRotor.ForeColor) = ColorTranslator.ToOle(Color.Lime)) Then
                cboShortcutRotor.ForeColor = System.Drawing.Color.Black
            End If

            ' The flag tested here is the one left by the CUT call just above.
            If (strRpmFlgH = "Y") Then Call MsgWarning(101)

            ' Cut-ratio flags "5" and "11" mark the combo lime.
            If (gstrFlgCutRatioH = "5" Or gstrFlgCutRatioH = "11") Then
                cboShortcutRotor.ForeColor = Color.Lime
            End If

            '------------------------------------------------------------------------------
            '  Check Tc,Pd,Te,Ps
            '------------------------------------------------------------------------------

            If (ColorTranslator.ToOle(txtTc.ForeColor) = ColorTranslator.ToOle(Color.Red)) Then txtTc.ForeColor = Color.Black
            ' Only red is cleared on these four textboxes; any other colour is kept.
            If (ColorTranslator.ToOle(txtPd.ForeColor) = ColorTranslator.ToOle(Color.Red)) Then txtPd.ForeColor = Color.Black
            If (ColorTranslator.ToOle(txtTe.ForeColor) = ColorTranslator.ToOle(Color.Red)) Then txtTe.ForeColor = Color.Black
            If (ColorTranslator.ToOle(txtPs.ForeColor) = ColorTranslator.ToOle(Color.Red)) Then txtPs.ForeColor = Color.Black

            ' In pressure-input mode, Tc and Te are derived by CalcTcTe, and the temperature limit
            ' block below is skipped.
            If (mblnFlgSInputPress = False) Then
            Else


                Call CalcTcTe()

            End If

            If (gstrFlgOCA = "Y") Then

                ' Runs only when gstrFlgOCA is "Y"; "RCharc" and other flags deliberately raise
                ' nothing here.
                Call ProtectShh_Free(strRpmFlgH, gdblShh, gdblTc, gstrSeri)

                Select Case strRpmFlgH
                    Case "Y"
                        Call MsgWarning(10)
                    Case "Y2"
                        Call MsgWarning(11)
                    Case "Y3"
                        Call MsgWarning(12)
                    Case "RCharc"
                    Case Else
                End Select

            End If

            If (mblnFlgSInputPress = False) Then

                ' On "Y", Tc is rounded down to one decimal after warning 13. "RCharc" only
                ' colours the box, and "RCharc134" does both.
                Call ProtectTc_Free(gstrSeri, gstrDiam, gstrRef, strRpmFlgH, gdblTc)

                Select Case strRpmFlgH
                    Case "Y"
                        Call MsgWarning(13)
                        gdblTc = gobjNumber.RoundRadixPoint(1, gdblTc, "Down")
                    Case "RCharc"
                        txtTc.ForeColor = Color.Red
                    Case "RCharc134"
                        txtTc.ForeColor = Color.Red
                        Call MsgWarning(37)
                        gdblTc = gobjNumber.RoundRadixPoint(1, gdblTc, "Down")
                    Case Else
                End Select

                ' Te is checked with the cut-ratio flag. On "Y", it is rounded down to two
                ' decimals.
                Call ProtectTe_Free(gstrSeri, gstrDiam, gstrRef, strRpmFlgH, gdblTe, gstrFlgCutRatioH)


                Select Case strRpmFlgH
                    Case "Y"
                        Call MsgWarning(14)
                        gdblTe = gobjNumber.RoundRadixPoint(2, gdblTe, "Down")
                    Case "RCharc"
                        txtTe.ForeColor = Color.Red
                    Case Else
                End Select

                ' Ts is derived, e.g. Te -10 with Sh 5 gives Ts -5.
                gdblTs = gdblTe + gdblSh

                Call ProtectTs_Free(gstrSeri, gstrDiam, gstrRef, strRpmFlgH, gdblTs, gstrFlgCutRatioH)


                ' If Ts trips the limit, Te is recomputed as Ts - Sh rounded down to two places,
                ' so Sh is kept and Te absorbs the correction.
                Select Case strRpmFlgH
                    Case "Y"
                        Call MsgWarning(102)
                        gdblTe = gobjNumber.RoundRadixPoint(2, gdblTs - gdblSh, "Down")
                    Case "RCharc"
                        txtTe.ForeColor = Color.Red
                    Case Else
                End Select

                ' Pd is the pressure for Tc plus the gdblDrPd offset, and Ps is the pressure for
                ' Te minus gdblDrPs.
                dblZPres = gobjRefrigerant.Zpres(gstrRef, gdblTc)
                dblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)
                gdblPd = dblZPres + gdblDrPd
                dblPs = dblPe - gdblDrPs

            Else

                ' Entered pressures are used as is; Ps is copied into the local so the limit calls
                ' below read the same variable in both modes.
                gdblPd = gdblPd
                dblPs = gdblPs

            End If

            '------------------------------------------------------------------------------
            '  Check ZERO SHh Sh  ( By value )
            '------------------------------------------------------------------------------

            Call ProtectZero(strRpmFlgH, gdblSh)
            '機能追加 溶液管理-0043 2014/09/10 start -----------------------------------------------------------
            Select Case strRpmFlgH
                Case "Y"
                    Call MsgWarning(28)
            End Select

            '20170331 D3072 表示があべこべ　追加

            Call NullSh(mnuSh)

            ' Sh > 0 enables the menu, and exactly 0 disables it. A negative Sh leaves it as
            ' NullSh left it.
            Select Case gdblSh
                Case Is > 0
                    mnuSh.Enabled = True
                Case 0
                    mnuSh.Enabled = False
                Case Else
            End Select

            '------------------------------------------------------------------------------
            '  Check ZERO SC  ( By value )
            '------------------------------------------------------------------------------

            Call ProtectSc(gdblTc, gdblTe, strRpmFlgH, gdblSc)
            ' Sc is checked against Tc and Te, which may have been corrected above, so this step
            ' must follow the temperature checks.
            If (strRpmFlgH = "Y") Then Call MsgWarning(16)

            '------------------------------------------------------------------------------
            '  Check ZERO Shm  ( By value )
            '------------------------------------------------------------------------------

            Call ProtectZero(strRpmFlgH, gdblShm)
            If (strRpmFlgH = "Y") Then Call MsgWarning(29)

            '------------------------------------------------------------------------------
            '  Check ZERO Scm  ( By value )
            '------------------------------------------------------------------------------

            Call ProtectZero(strRpmFlgH, gdblScm)
            If (strRpmFlgH = "Y") Then Call MsgWarning(27)

            ' The Toil limit is checked only when gstrFlgOCA is "N", the opposite of the Shh
            ' check.
            If (gstrFlgOCA = "N") Then

                Call gobjAppLimit.O_KY_KK(gblnFlgProtIn, gstrDiam, strRpmFlgH, gdblToil)

                Select Case strRpmFlgH
                    Case "Y"
                        Call MsgWarning(17)
                    Case "RCharc"
                    Case Else
                End Select

            End If

            '2014.09.18 クロスチェック外した

            If (gstrSeri = "FM") And (Not gblnFlgRepeat) Then

                ' For FM, outside repeat runs, the pressure check uses Akappa for the refrigerant
                ' and series, with BlnFlg_Sc raising warning 18.
                Call gobjAppLimit.P_FM(gstrRef, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrDiam, gdblPd, dblPs, BlnFlg_Sc, gdbldPoil)

                If (BlnFlg_Sc) Then Call MsgWarning(18)

            End If

            ' This runs for every series, with the Pd and local Ps from this run; a "Y" result
            ' also raises warning 18.
            Call gobjAppLimit.S_KY_KK(gblnFlgProtIn, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrSeri, gstrDiam, gstrLeng, gstrPort, gdblPd, dblPs, strRpmFlgH, gdbldPoil)

            Select Case strRpmFlgH
                Case "Y"
                    Call MsgWarning(18)
                Case "RCharc"
                Case Else
            End Select

            ' The A-models command and menu stay enabled only for a speed-regulation string of
            ' exactly "1.0".
            If (gstrSpeedRegH <> "1.0") Then
                cmdAModels.Enabled = False
                mnuAModels.Enabled = False
            Else
                cmdAModels.Enabled = True
                mnuAModels.Enabled = True
            End If

            ' 10S/11S and FM reset the ktrq choice to 0 and disable the menu. J and i show the
            ' stored choice but lock option 2, and all other series enable every option.
            Select Case gstrSeri
                Case "10S/11S", "FM"

                    gintFlgKtrq = 0

                    _mnuSpecial_ktrq_Pra_1.Checked = False
                    _mnuSpecial_ktrq_Pra_2.Checked = False
                    _mnuSpecial_ktrq_Pra_0.Checked = False

                    mnuSpecial_ktrq.Enabled = False

                Case "J", "i"

                    Select Case gintFlgKtrq
                        Case 1
                            _mnuSpecial_ktrq_Pra_1.Checked = True
                        Case 2
                            _mnuSpecial_ktrq_Pra_2.Checked = True
                        Case Else
                            _mnuSpecial_ktrq_Pra_0.Checked = True
                    End Select

                    mnuSpecial_ktrq.Enabled = True
                    _mnuSpecial_ktrq_Pra_2.Enabled = False

                Case Else
                    Select Case gintFlgKtrq
                        Case 1
                            _mnuSpecial_ktrq_Pra_1.Checked = True
                        Case 2
                            _mnuSpecial_ktrq_Pra_2.Checked = True
                        Case Else
                            _mnuSpecial_ktrq_Pra_0.Checked = True
                    End Select

                    mnuSpecial_ktrq.Enabled = True
                    _mnuSpecial_ktrq_Pra_2.Enabled = True

            End Select

            ' Refreshes the shortcut-rotor view after the cut-ratio and colour changes above.
            Call frmViewShortcutRotor()

            If (gblnFlgJKport) Then

                '2014.12.26 SSMKU-0012 start
                If (Strings.Left(gstrPort, 1) = "J" Or Strings.Left(gstrPort, 1) = "K") Then
                    '2014.12.26 SSMKU-0012 end

                    Me.cmdAModels.Enabled = False
                    ' For J/K ports under gblnFlgJKport, search, SL and the electromizer are
                    ' switched off, and gdblSL is zeroed. Deoc and Liq are cleared by option flag,
                    ' Sh is zeroed when Deoc is cleared and Lsc is "N", and the cycle picture is
                    ' redrawn.
                    Me.mnuAModels.Enabled = False

                    Me.mnuSearch.Enabled = False
                    gdblSL = 0
                    With Me.mnuSL
                        .Enabled = False
                        .Checked = False
                    End With

                    If (gstrFlgOCD = "Y") Then

                        Call NullDeoc()
                        If (gstrFlgLsc = "N") Then

                            gdblSh = 0

                        End If

                    End If

                    With Me.chkElectromizer
                        .CheckState = CheckState.Unchecked
                        .Enabled = False
                    End With

                    '2013.05.31 2.1.4
                    If gstrFlgOCA = "Y" Then Call NullLiq() 'BSV/D
                    '2019.03.29 2.3.0 TypeChangeSC
                    If gstrFlgOCT = "N" Then gstrFlgOCW = "Y"
                    Call PictureCycleSingle()

                Else

                    ' Other ports under gblnFlgJKport get search, electromizer and SL back.
                    Me.mnuSearch.Enabled = True
                    Me.chkElectromizer.Enabled = True
                    Me.mnuSL.Enabled = True
                End If

            End If

            ' Series i forces injection stop off in both the menu and the global flag.
            If (gstrSeri = "i") Then
                Me.mnuInjStop.Enabled = False
                Me.mnuInjStop.Checked = False
                gblnFlgInjStop = False
            Else
            End If

            '2019.2.20 S34 Start
            '必要かではなく　正しいか
            If gstrSeri = "SCV" Then
                ' SCV at diameter 400 always shows note 34.
                If gstrDiam = "400" Then
                    Call MsgNote(34)
                End If
            End If
            '2019.2.20 S34 End

            If (gstrSeri = "i") Then

                ' This step runs after the J/K block. For any non-i series the SL menu therefore
                ' ends up enabled, and Checked mirrors gdblSL > 0, e.g. False after that block
                ' zeroed it. A negative gdblSL leaves the menu as it was.
                Me.mnuSL.Enabled = False
                Me.mnuSL.Checked = False

            Else

                If (gdblSL = 0) Then

                    Me.mnuSL.Enabled = True
                    Me.mnuSL.Checked = False

                ElseIf (gdblSL > 0) Then

                    Me.mnuSL.Enabled = True
                    Me.mnuSL.Checked = True

                End If

            End If

        End Sub

#End Region

    End Class

End Namespace
