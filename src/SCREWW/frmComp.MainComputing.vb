' Runs the form's main calculation, either once for the current inputs or, in repeat mode, as a
' sweep over nested ranges of Tc, Te, the two Lo inputs and rpm. Unless repeating, it first checks
' and redisplays the inputs. It then clears the global report flags and builds the model
' indication text for the current gintCycle. Each computed point goes through frmCompCocomputing,
' ProtectRtKw, ResultArray and ProtectCalcResult in that order, sharing data through the
' g-prefixed globals. Any runtime error jumps to ErrCheck, which shows a warning chosen by
' gintFlgErrNum and disables printing and results.
Imports ATLNeji1753
Imports CalroLio.Common
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basProperty
Imports CalroLio.Common.basComputing
Imports CalroLio.Common.basDimensionless
Imports CalroLio.Common.basError


Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' When True, the calculation returns at once, before any check, reset or computation.
	''' </summary>
	Dim mblnFlgCLoad As Boolean
	''' <summary>
	''' Tested right after frmCompMainErrCheck, so a True value stops the run before any flag is
	''' reset or any result is changed.
	''' </summary>
	Dim mblnFlgExitSub As Boolean

    Private Sub frmCompMainComputing()

        ' Never assigned here; it is only passed to gobjAppLimit.P_FM and then tested to decide
        ' whether gdblPoil is recomputed.
        Dim blnFlgPmCocomputing As Boolean
        Dim dblKAinputH As Double
        Dim dblIndiTemp As Double

        Dim intCountTc As Short
        Dim intCountTe As Short
        Dim intCountLo As Short
        Dim intCountRpm As Short
        Dim intCountLoH As Short

        ' Running count of sweep points, used as the ResultArray slot; 2 Tc × 3 Te × 1 Lo × 1 LoH
        ' × 2 rpm steps fill slots 1 to 12.
        Dim intCountRt As Short
        Dim strUnit1 As String

        If mblnFlgCLoad Then Exit Sub

        ' From here to Exit Sub, any runtime error, including one raised by a called routine,
        ' lands in ErrCheck.
        On Error GoTo ErrCheck

        ' In repeat mode the input check and redisplay are skipped, so the sweep uses the values
        ' already in the globals.
        If Not gblnFlgRepeat Then
            frmCompMainErrCheck()
        End If

        If mblnFlgExitSub Then Exit Sub

        If Not gblnFlgRepeat Then
            frmCompMainReDisplay()
        End If

        ' Every report flag is cleared before computing, so only flags raised during this run
        ' remain set afterwards.
        gblnFlgErrGBL = False
        gblnFlgErrRepTdH = False
        gblnFlgErrRepTdL = False
        gblnFlgErrRepPm = False
        gblnFlgErrRepItH = False
        gblnFlgErrRepItL = False
        gblnFlgErrRepKAH = False
        gblnFlgErrRepKAL = False
        gblnFlgErrRepAbP320H = False
        gblnFlgErrRepAbP320L = False
        gblnFlgErrRepAbP250H = False
        gblnFlgErrRepAbP250L = False
        gblnFlgErrRep400 = False
        gblnFlgErrRep320LL = False
        gblnFlgErrRepZero = False
        gblnFlgErrRepTe12901410 = False
        gblnFlgErrRepRotorCutandEcono = False
        gblnFlgErrRepAbP2016 = False
        gblnFlgErrRepAbP400L = False
        gblnFlgErrRep400LL = False
        gblnFlgErrRepMU = False
        gblnFlgErrRepUD = False
        gblnFlgErrRepAbP200L = False
        gblnFlgErrRepAbP160L = False
        gblnFlgErrRepAbP200H = False
        gblnFlgErrRepAbP160H = False
        gblnFlgErrRepAbP125H = False
        gblnFlgErrRepAbP1612H = False
        gblnFlgErrRepAbP1612L = False
        gblnFlgErrRepAbP2016H = False
        gblnFlgErrRepAbP2016L = False
        gblnFlgErrRepAbP2520H = False
        gblnFlgErrRepAbP2520L = False
        gblnFlgErrRepAbP3225H = False
        gblnFlgErrRepAbP3225L = False
        gblnFlgErrRepAbP4032H = False
        gblnFlgErrRepAbP4032L = False
        gblnFlgErrRepAbP1610H = False
        gblnFlgErrRepAbP1610L = False
        gblnFlgErrRep400V = False
        gblnFlgErrRepTdsh = False
        gblnFlgErrRepTdoil = False
        gblnFlgErrSepaJ = False
        gblnFlgErrSepaJLoilsepa = False
        gblnFlgRepRef = False

        ' Re-enables the controls that the error path turns off through frmCompPrintFalse and
        ' frmCompResultFalse.
        chkOilSeparator.Enabled = True
        frmCompMenuTrue()
        frmCompPrintTrue()
        frmCompResultTrue()

        ' Case 1 builds one indication string plus rotor-port sizes for gstrModelH and gstrModelL.
        ' Case 2 builds an H and an L string, the L one from the L variants of series, diameter,
        ' length, port and speed regulation. Any other gintCycle value leaves both labels
        ' unchanged.
        Select Case gintCycle
            Case 1
                gstrModelIndi = PutIndiModelCompound(gstrRef, gstrDiam)
                lblModelIndiH.Text = gstrModelIndi
                Call gobjProperty.K_S1(gstrDiam, gstrModelL, gstrModelH, dblKAinputH)

                gstrLPSizeH = PutIndiModelRotorPort(gstrModelH)
                gstrLPSizeL = PutIndiModelRotorPort(gstrModelL)

            Case 2
                gstrModelIndi = PutIndiModel(gstrRef, gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, gdblSL, gstrSpeedRegH)
                gstrModelIndiL = PutIndiModel(gstrRef, gstrSeriL, gstrDiamL, gstrLengL, gstrPortL, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, gdblSL, gstrSpeedRegL)
                lblModelIndiH.Text = gstrModelIndi
                lblModelIndiL.Text = gstrModelIndiL
        End Select

        If Not gblnFlgRepeat Then

            ' A single run always stores its result in slot 1, displays it and writes the result
            ' file.
            gintRepeat = 1
            Call frmCompCocomputing(1)
            Call ProtectRtKw(1)
            Call ResultArray(gintRepeat)
            Call frmCompDisplay()
            Call ProtectCalcResult()
            Call WriteFileResult()
        ElseIf gblnFlgRepeat Then

            intCountRt = 0
            txtTc.ForeColor = System.Drawing.Color.Black
            txtPd.ForeColor = System.Drawing.Color.Black
            txtTe.ForeColor = System.Drawing.Color.Black
            txtPs.ForeColor = System.Drawing.Color.Black
            For intCountTc = 1 To gintRepeatTc
                ' Each loop steps linearly from its first value: a first Tc of 30 with step 5 and
                ' 3 repeats gives 30, 35 and 40.
                gdblTc = gdblFirstTc + (intCountTc - 1) * gdblDisTc
                ' The order matters: Pd is built from Pc and Poil from Pd, so each pressure must
                ' be set before the next.
                gdblPc = gobjRefrigerant.Zpres(gstrRef, gdblTc)
                gdblPd = gdblPc + gdblDrPd
                gdblPoil = gdblPd + gdbldPoil
                strUnit1 = cboTc.Text
                dblIndiTemp = Common.basUnit.IndiUnitCh_Temp(strUnit1, gdblTc)
                txtTc.Text = RoundFormat(dblIndiTemp, strUnit1)

                txtTc.Refresh()
                strUnit1 = cboPd.Text
                dblIndiTemp = Common.basUnit.IndiUnitCh_Pres(strUnit1, gdblPd)
                txtPd.Text = RoundFormat(dblIndiTemp, strUnit1)

                txtPd.Refresh()
                For intCountTe = 1 To gintRepeatTe
                    gdblTe = gdblFirstTe + (intCountTe - 1) * gdblDisTe
                    gdblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)
                    ' Ps is the saturation pressure at gdblTe minus the gdblDrPs offset.
                    gdblPs = gdblPe - gdblDrPs
                    ' Only for the FM series: when P_FM leaves the flag True, gdblPoil is rebuilt
                    ' from the current gdblPd and the gdbldPoil value passed to P_FM.
                    If gstrSeri = "FM" Then
                        Call gobjAppLimit.P_FM(gstrRef, gobjRefrigerant.Akappa(gstrRef, gstrSeri), gstrDiam, gdblPd, gdblPm, blnFlgPmCocomputing, gdbldPoil)
                        If blnFlgPmCocomputing Then
                            gdblPoil = gdblPd + gdbldPoil
                        End If
                    End If
                    strUnit1 = cboTe.Text
                    dblIndiTemp = Common.basUnit.IndiUnitCh_Temp(strUnit1, gdblTe)
                    txtTe.Text = RoundFormat(dblIndiTemp, strUnit1)

                    txtTe.Refresh()
                    strUnit1 = cboPs.Text
                    dblIndiTemp = Common.basUnit.IndiUnitCh_Pres(strUnit1, gdblPs)
                    txtPs.Text = RoundFormat(dblIndiTemp, strUnit1)

                    txtPs.Refresh()


                    For intCountLo = 1 To gintRepeatLo

                        gdblLoIp = gdblFirstLoIp + (intCountLo - 1) * gdblDisLoIp
                        ' After Replace_One, negative values are clamped to 0; a first value of
                        ' 100 with step -30 over 5 repeats ends at 0 rather than -20.
                        gdblLoIp = Replace_One(gdblLoIp)
                        If gdblLoIp < 0 Then gdblLoIp = 0
                        ' changing on Lo
                        dblIndiTemp = gobjUnit.Percent_Real_Percent(gdblLoIp)
                        txtIndiLoL.Text = RoundFormat(dblIndiTemp, "(%)")

                        txtIndiLoL.Refresh()
                        ' The LoH loop is fully nested inside Lo, so every Lo value is paired with
                        ' every LoH value.
                        For intCountLoH = 1 To gintRepeatLoH
                            gdblLoIpH = gdblFirstLoIpH + (intCountLoH - 1) * gdblDisLoIpH
                            gdblLoIpH = Replace_One(gdblLoIpH)
                            If gdblLoIpH < 0 Then gdblLoIpH = 0
                            ' changing INDI LoH
                            dblIndiTemp = gobjUnit.Percent_Real_Percent(gdblLoIpH)
                            txtIndiLoH.Text = RoundFormat(dblIndiTemp, "(%)")

                            txtIndiLoH.Refresh()
                            For intCountRpm = 1 To gintRepeatRpm
                                gdblRpmInputH = gdblFirstRpm + (intCountRpm - 1) * gdblDisRpm
                                ' A negative step can push rpm below zero, so it is clamped to 0
                                ' before being shown and used.
                                If gdblRpmInputH < 0 Then gdblRpmInputH = 0
                                ' changing on Rpm
                                cboRpmH.Text = RoundFormat(gdblRpmInputH, "rpm")
                                ' Incremented before ResultArray, so sweep slots start at 1,
                                ' matching the slot used by a single run.
                                intCountRt = intCountRt + 1

                                ' Argument 2 marks a sweep point for both frmCompCocomputing and
                                ' ProtectRtKw, as opposed to 1 for a single run.
                                Call frmCompCocomputing(2)
                                Call ProtectRtKw(2)
                                Call ResultArray(intCountRt)
                                Call ProtectCalcResult()
                                ' Rt and kW are shown after each point in the chosen units.
                                ' Refresh repaints at once, because the loop keeps the UI thread
                                ' busy until the sweep ends.
                                strUnit1 = cboRT.Text
                                dblIndiTemp = Common.basUnit.IndiUnitCh_Heat(strUnit1, gdblRt)
                                txtRt.Text = RoundFormat(dblIndiTemp, strUnit1)

                                txtRt.Refresh()
                                strUnit1 = cboKW.Text
                                dblIndiTemp = basUnit.IndiUnitCh_Power(strUnit1, gdblKw)
                                txtBkw.Text = RoundFormat(dblIndiTemp, strUnit1)

                                txtBkw.Refresh()

                            Next intCountRpm
                        Next intCountLoH
                    Next intCountLo
                Next intCountTe
            Next intCountTc
            ' The full result set is shown and saved only after the whole sweep. Clearing
            ' gblnFlgRepeat makes the next call a single run.
            Call frmCompDisplay()
            Call WriteFileResult()
            Call LoadDetailResult()
            gblnFlgRepeat = False
        End If

        ' Cleared only on the normal exit; the error path leaves gvarResNumeric untouched.
        gvarResNumeric = Nothing
        Exit Sub

ErrCheck:

        ' Maps the error code to a warning message number; any code not listed, including one
        ' never set, gives warning 64.
        Select Case gintFlgErrNum

            Case 1
                MsgWarning(45)
            Case 3
                MsgWarning(46)
            Case 5
                MsgWarning(24)
            Case 6
                MsgWarning(25)
            Case 7
                MsgWarning(77)
            Case 10
                MsgWarning(79)
            Case 11
                MsgWarning(80)
            Case 12
                MsgWarning(109)
            Case 13
                MsgWarning(110)
            Case 14
                MsgWarning(107)
            Case 15
                MsgWarning(106)
            Case 16
                MsgWarning(203)
            Case Else
                MsgWarning(64)
        End Select
        ' Resetting the code to -1 keeps a stale value out of the next failure. Disabling print
        ' and result stops output from a failed run.
        gintFlgErrNum = -1
        If gblnFlgRepeat Then
            gblnFlgRepeat = False
        End If
        Call frmCompPrintFalse()
        Call frmCompResultFalse()
    End Sub

End Class
End Namespace
