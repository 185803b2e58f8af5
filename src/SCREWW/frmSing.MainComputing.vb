' Runs the compressor calculation either once or as a sweep over condensing temperature,
' evaporating temperature, load and rpm, and reports each result on the form. State is shared
' through global variables: each step sets the operating point in globals, calls
' frmSingCoComputing, then reads gdblRt and gdblKw back for display. Results are stored with
' ResultArray, and WriteFileResult writes them out. Any runtime error jumps to L8, which shows a
' warning chosen by gintFlgErrNum and disables printing and results.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form

    Private Sub frmSingMainComputing()
        Dim dblTEMP As Double
        Dim intCnt_Lo As Short
        Dim intCnt_Pc As Short
        Dim intCnt_Rpm As Short
        Dim strUnit As String

        Dim intCnt_Tc As Short
        Dim intCnt_Te As Short

        Dim blnFlg As Boolean

        ' Does nothing while mblnFlgSLoad is True.
        If mblnFlgSLoad = True Then Return

        ' From here on, any runtime error lands at L8 instead of raising, so the caller never sees
        ' an exception.
        On Error GoTo L8

        ' Error checking and redisplay run only for a single model outside repeat mode.
        If gblnFlgAllModels = False Then

            If gblnFlgRepeat = False Then
                frmSingMainErrCheck()
                frmSingMainReDisplay()
            End If
        End If


        ' All report error flags are cleared before computing, so flags set by an earlier run do
        ' not carry over.
        gblnFlgErrGBL = False
        gblnFlgErrRepTd = False
        gblnFlgErrRepPsPd = False
        gblnFlgErrRepAqua = False
        gblnFlgErrRepPm = False
        gblnFlgErrRepIt = False
        gblnFlgErrRepKA = False

        gblnFlgErrRepAbP320 = False
        gblnFlgErrRepAbP250 = False
        gblnFlgErrRepElec = False
        gblnFlgErrRepEAPort = False
        gblnFlgErrRep400 = False
        gblnFlgErrRepCiler = False
        gblnFlgErrRep320LL = False
        gblnFlgErrRep250VLLD = False
        gblnFlgErrRepZero = False
        gblnFlgErrRepRotorCutandEcono = False
        gblnFlgErrRepAbP400 = False
        gblnFlgErrRep400LL = False
        gblnFlgErrRepAbP140 = False
        gblnFlgErrRepMU = False
        gblnFlgErrRepUD = False
        gblnFlgErrRepAbP200 = False
        gblnFlgErrRepAbP160 = False
        gblnFlgErrRepAbP125 = False

        gblnFlgErrPN46J = False
        gblnFlgErrCO2J = False
        gblnFlgErrBoosterJ = False
        gblnFlgErrRep400V = False

        gblnFlgErrRepioil = False
        gblnFlgErrRepJSL = False
        gblnFlgErrJDiffPoil = False
        gblnFlgErrMaxiToil = False
        gblnFlgErrRepPsPdmax = False

        gblnFlgErrRepTdsh = False
        gblnFlgErrRepTdoil = False
        gblnFlgErrRepPdPs = False

        gblnFlgRepRef = False

        frmSingMenuTrue()         '菜单设置为可见
        frmSingPrintTrue()
        frmSingResultTrue()

        ' In all-models mode the port is forced to a three-character code: "V  " for series J and
        ' "M  " for every other series.
        If gblnFlgAllModels = True Then
            If gstrSeri = "J" Then
                gstrPort = "V  "
            Else
                gstrPort = "M  "
            End If
        End If

        ' The model indicator is built after the port override above, so it shows the forced port.
        gstrModelIndi = PutIndiModel(gstrRef, gstrSeri, gstrDiam, gstrLeng, _
                                    gstrPort, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, _
                                    gdblSL, gstrSpeedRegH)  '模型指示

        lblModelIndi.Text = gstrModelIndi

        ' Single-point path: gintRepeat is set to 1, so this result goes into ResultArray slot 1.
        If gblnFlgRepeat = False Then
            gintRepeat = 1

            frmSingNullUnloadMizer()              ' unload form '卸载form

            frmSingCoComputing()                  ' co-compute '协同计算
            ProtectRtKw(1)

            ResultArray(gintRepeat)

            frmSingDisplay()                  'display
            ProtectCalcResult()


            ' The result file is written here only for a single model.
            If gblnFlgAllModels = False Then
                WriteFileResult()
            End If

        Else

            ' intCnt_Pc counts points across all four nested loops and is the ResultArray index.
            ' For example, 2 Tc, 3 Te, 1 load and 2 rpm steps give indexes 1 to 12.
            intCnt_Pc = 0

            txtTc.ForeColor = System.Drawing.Color.Black
            txtPd.ForeColor = System.Drawing.Color.Black
            txtTe.ForeColor = System.Drawing.Color.Black
            txtPs.ForeColor = System.Drawing.Color.Black


            For intCnt_Tc = 1 To gintRepeatTc

                ' Linear stepping. With a first Tc of 40 and a step of 5, the third pass uses 40 +
                ' (3-1)*5 = 50.
                gdblTc = gdblFirstTc + (intCnt_Tc - 1) * gdblDisTc

                'gage P. corrected by Toil
                If gstrFlgOCA = "Y" Then Call AquamizerToil()

                ' Pc is the refrigerant's saturation pressure at Tc. Pd adds gdblDrPd, and Poil
                ' adds gdbldPoil on top of Pd.
                gdblPc = gobjRefrigerant.Zpres(gstrRef, gdblTc)              'Pc
                gdblPd = gdblPc + gdblDrPd         'gdblPd

                gdblPoil = gdblPd + gdbldPoil

                ' Values are converted to the unit chosen in each combo box before display.
                ' Refresh repaints during the loop.
                strUnit = cboTc.Text
                dblTEMP = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnit, gdblTc)
                txtTc.Text = RoundFormat(dblTEMP, strUnit)

                txtTc.Refresh()

                strUnit = cboPd.Text
                dblTEMP = CalroLio.Common.basUnit.IndiUnitCh_Pres(strUnit, gdblPd)
                txtPd.Text = RoundFormat(dblTEMP, strUnit)
                txtPd.Refresh()


                For intCnt_Te = 1 To gintRepeatTe

                    ' Te is stepped the same way. Ps is Pe minus gdblDrPs, the mirror of the
                    ' discharge side.
                    gdblTe = gdblFirstTe + (intCnt_Te - 1) * gdblDisTe

                    gdblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)              'Pe
                    gdblPs = gdblPe - gdblDrPs        'gdblPs


                    ' For series FM, P_FM is given Pd and Ps. When it returns blnFlg True,
                    ' gdblPoil is rebuilt from gdblPd and gdbldPoil.
                    If gstrSeri = "FM" Then

                        Call gobjAppLimit.P_FM(gstrRef, _
                                               gobjRefrigerant.Akappa(gstrRef, gstrSeri), _
                                               gstrDiam, _
                                               gdblPd, gdblPs, blnFlg, gdbldPoil)
                        If blnFlg = True Then
                            gdblPoil = gdblPd + gdbldPoil
                        End If
                    End If

                    strUnit = cboTe.Text
                    dblTEMP = CalroLio.Common.basUnit.IndiUnitCh_Temp(strUnit, gdblTe)                'set Te  to dblTEMP
                    txtTe.Text = RoundFormat(dblTEMP, strUnit)

                    txtTe.Refresh()

                    strUnit = cboPs.Text
                    dblTEMP = CalroLio.Common.basUnit.IndiUnitCh_Pres(strUnit, gdblPs)
                    txtPs.Text = RoundFormat(dblTEMP, strUnit)
                    txtPs.Refresh()

                    For intCnt_Lo = 1 To gintRepeatLo

                        ' Load is stepped, passed through Replace_One and clamped so it is never
                        ' negative.
                        gdblLoIp = gdblFirstLoIp + (intCnt_Lo - 1) * gdblDisLoIp
                        gdblLoIp = Replace_One(gdblLoIp)

                        If gdblLoIp < 0 Then
                            gdblLoIp = 0
                        End If
                        ' Load is shown as a percentage.
                        dblTEMP = gobjUnit.Percent_Real_Percent(CSng(gdblLoIp))
                        txtIndiLo.Text = RoundFormat(dblTEMP, "(%)")
                        txtIndiLo.Refresh()


                        For intCnt_Rpm = 1 To gintRepeatRpm

                            ' Rpm is stepped and clamped at 0, then written into cboRpm before the
                            ' computation runs.
                            gdblRpmInputH = gdblFirstRpm + (intCnt_Rpm - 1) * gdblDisRpm
                            If gdblRpmInputH < 0 Then
                                gdblRpmInputH = 0
                            End If
                            cboRpm.Text = RoundFormat(gdblRpmInputH, "rpm")
                            ' The counter is incremented before storing, so the first sweep result
                            ' lands in slot 1, matching the single-point path.
                            intCnt_Pc = intCnt_Pc + 1
                            Call frmSingCoComputing()


                            ' The sweep calls ProtectRtKw with 2, where the single-point path uses
                            ' 1.
                            ProtectRtKw(2)
                            ResultArray(intCnt_Pc)
                            ProtectCalcResult()

                            ' Capacity and power are shown after every point, so the sweep's
                            ' progress is visible.
                            strUnit = cboRT.Text
                            dblTEMP = CalroLio.Common.basUnit.IndiUnitCh_Heat(strUnit, gdblRt)
                            txtRt.Text = RoundFormat(dblTEMP, strUnit)
                            txtRt.Refresh()


                            strUnit = cboKW.Text
                            dblTEMP = IndiUnitCh_Power(strUnit, gdblKw)
                            txtBkw.Text = RoundFormat(dblTEMP, strUnit)
                            txtBkw.Refresh()
                        Next
                    Next
                Next

            Next

            ' After the whole sweep, results are displayed, written and detailed once, then repeat
            ' mode is switched off.
            frmSingDisplay()
            WriteFileResult()


            LoadDetailResult()

            gblnFlgRepeat = False

            frmSingNullUnloadMizer()

        End If    'gblnFlgRepeat


        ' gvarResNumeric is cleared on the success path only.
        gvarResNumeric = Nothing      'call global module of all variable

        ' Exit Sub keeps the success path from falling into the error handler.
        Exit Sub


L8:
        ' Each known error number maps to one warning. Any other value, including an unset -1,
        ' shows warning 64.
        Select Case gintFlgErrNum
            Case 1 : MsgWarning(45) '温度と圧力の初期値反転
            Case 2 : MsgWarning(47) '蒸発器の温度範囲と凝縮温度範囲オーバレップ
            Case 4 : MsgWarning(26) '相対冷却能力エラー
            Case 5 : MsgWarning(24) 'サクション圧力低下によるロータ形状加工理由
            Case 6 : MsgWarning(25) 'サクション圧力低下によるロータ形状加工理由
            Case 7 : MsgWarning(77)
            Case 8 : MsgWarning(78)
            Case 9 : MsgWarning(43)
            Case 10 : MsgWarning(106) 'HC-11 冷凍機はサポートできません。
            Case 11 : MsgWarning(107) 'HC-32 冷凍機はサポートできません。
            Case 12 : MsgWarning(185)
            Case 13 : MsgWarning(186)
            Case 14 : MsgWarning(191)
            Case 15 : MsgWarning(192)
            Case 16 : MsgWarning(193)
            Case 17 : MsgWarning(194)
            Case 18 : MsgWarning(195)
            Case 19 : MsgWarning(196)
            Case 20 : MsgWarning(203)

            Case Else : MsgWarning(64)
        End Select

        ' The error number is reset to -1 for the next run.
        gintFlgErrNum = -1

        ' A failed sweep also leaves repeat mode.
        If gblnFlgRepeat = True Then gblnFlgRepeat = False

        ' On failure, printing and results are disabled, the reverse of the True calls made before
        ' computing.
        frmSingPrintFalse()
        frmSingResultFalse()

    End Sub
End Class
End Namespace
