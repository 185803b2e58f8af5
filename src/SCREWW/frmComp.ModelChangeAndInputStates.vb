' Reconciles the compressor form's controls and shared global settings after the compressor model,
' series or refrigerant changes, and switches the form between an editing state and a
' computed-result state. frmCompModel branches on gintCycle (1 or 2) and checks model and
' refrigerant pairs through ProtectRefandModel. It then fixes or frees the speed and load inputs
' and resets oil defaults, comparing against memo fields that it refreshes only at its end. The
' change handlers disable results, print and menus until the next computation. The key-press
' handler parses every input into globals, re-enables the downstream groups and runs
' frmCompMainComputing.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports CalroLio.Common

Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses mstrSeriMemo, mstrDiamMemo and mstrRefMemo as the previous selection. They must still
    ''' hold the earlier values when this runs, because the change tests below compare against them
    ''' and the series and model memos are overwritten only at the end.
    ''' </summary>
    Private Sub frmCompModel()
        Dim blnFlg As Boolean
        ' In cycle 1 this holds the outgoing model, so a model change can still be detected after
        ' gstrDiam is overwritten; in cycle 2 it stays empty.
        Dim strDiam As String = String.Empty
        Dim dblPoil As Double
        Dim dblToil As Double
        Dim strRefSave As String

        ' The booster flag is cleared on every call, before either cycle branch runs.
        gblnFlgBooster = False

        Select Case gintCycle
            Case 1
                ' added 2010/7/9 for bootster
                strDiam = gstrDiam
                gstrSeri = mstrCompSeri
                gstrDiam = mstrCompModel
                gstrSpeedRegH = mstrCompSpeedReg

                If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
                    strRefSave = gstrRef
                    ' For these two models, ProtectRefandModel checks the model against the
                    ' refrigerant and reports through blnFlg when it had to change something.
                    ' gstrRef is saved first so the memo can be set back to it.
                    Call ProtectRefandModel(gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrRef, blnFlg)
                    If blnFlg = True Then
                        Call MsgWarning(76)
                        mstrRefMemo = strRefSave
                        mblnFlgCLoad = True
                        ' mblnFlgCLoad is raised only while cboRef is reselected to match enmRef,
                        ' then lowered again.
                        Me.cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                        mblnFlgCLoad = False
                        ' Taking the post-protection model as the old one means the model-change
                        ' test below does not fire for this adjustment.
                        strDiam = gstrDiam
                        Refresh()
                    End If


                    ' Switching into ammonia resets the type, motor, jacket and frequency flags to
                    ' "O" and, on retrieve, reopens frmMHSini. Switching out of ammonia only
                    ' reopens the dialog, and keeping the same refrigerant does neither.
                    Select Case gstrRef
                        Case "AMMONIA"

                            Select Case mstrRefMemo
                                Case "AMMONIA"
                                Case Else
                                    gstrFlgType = "O"
                                    gstrFlgMotor = "O"
                                    gstrFlgJacket = "O"
                                    gstrFlgFreq = "O"
                                    ' gblnfrmMHSini is cleared before each showing of frmMHSini.
                                    If gblnFlgRetrieve = True Then
                                        gblnfrmMHSini = False
                                        Dim objMHSini As New frmMHSini
                                        objMHSini.ShowDialog()
                                        objMHSini.Dispose()
                                    End If

                            End Select

                        Case Else
                            Select Case mstrRefMemo
                                Case "AMMONIA"
                                    If gblnFlgRetrieve = True Then
                                        gblnfrmMHSini = False
                                        Dim objMHSini As New frmMHSini
                                        objMHSini.ShowDialog()
                                        objMHSini.Dispose()
                                    End If
                                Case Else
                            End Select
                    End Select

                    ' Any change of model, compared as whole strings, resets the same four flags.
                    ' For example, going from 1410SSC to 1290SSC resets them unless the protection
                    ' step above replaced strDiam.
                    If String.Compare(gstrDiam, strDiam) <> 0 Then
                        gstrFlgType = "O"
                        gstrFlgMotor = "O"
                        gstrFlgJacket = "O"
                        gstrFlgFreq = "O"
                        If gblnFlgRetrieve = True Then
                            gblnfrmMHSini = False
                            Dim objMHSini As New frmMHSini
                            objMHSini.ShowDialog()
                            objMHSini.Dispose()
                        End If
                    End If


                    Refresh()
                End If

                'added 2010/10/8 for RGM
                Select Case Microsoft.VisualBasic.Right(gstrDiam, 2)
                    Case "*1"
                        If cboRpmH.Enabled = True Then
                            cboRpmH.ForeColor = Color.Black
                        Else
                            If gblnFlgRetrieve = True Then gdblRpmInputH = gstrFlgCus(2)
                            cboRpmH.Enabled = True
                        End If

                    Case Else
                        'modified 2010/7/12
                        Select Case gstrDiam
                            Case "1290SSC", "1410SSC"
                                'if RPMH was checked in frMHS then protect control
                                Select Case gstrFlgType
                                    Case "O"
                                        If cboRpmH.Enabled = True Then
                                            cboRpmH.ForeColor = Color.Black
                                        Else
                                            gdblRpmInputH = gstrFlgCus(2)
                                            cboRpmH.Enabled = True
                                        End If

                                    Case "H"
                                        'modifed 2010/7/9 for bus
                                        Select Case gstrFlgFreq
                                            Case "5"
                                                gdblRpm = 2950     '05/08/16
                                            Case "6"
                                                gdblRpm = 3550     '05/08/16
                                            Case Else

                                        End Select
                                        gdblRpmInputH = gdblRpm
                                        ' mblnFlgCChange is lowered around the programmatic Text
                                        ' assignment and raised again afterwards.
                                        mblnFlgCChange = False
                                        cboRpmH.Text = gdblRpmInputH
                                        mblnFlgCChange = True
                                        cboRpmH.Enabled = False

                                    Case Else
                                End Select

                            Case Else
                                ' Every other model without the "*1" suffix gets a locked speed
                                ' box.
                                cboRpmH.Enabled = False    ' added 2013/10/27 for transfer to mainmemo
                        End Select

                End Select

                'added 2010/7/12 for MHS
                Select Case gstrDiam
                    Case "1290SSC", "1410SSC"
                        mnuMHS.Enabled = True

                        gdblLoIpH = 1
                        gdblLoIp = 1
                        txtIndiLoH.Enabled = False
                        txtIndiLoL.Enabled = False

                        'added on APR/22/2015 to SL UD set LSC
                        If mnuLsc.Checked = False Then

                            mnuLsc.Checked = True
                            ' gstrFlgLsc is kept in step with the menu check.
                            gstrFlgLsc = "Y"
                            cboShm.Visible = True
                            cboScm.Visible = True
                            txtShm.Visible = True
                            txtScm.Visible = True

                            Call PictureCycleCompound()
                            Refresh()

                        End If
                        mnuLsc.Enabled = False

                        If mnuSL.Checked = True Then
                            ' A checked SL or low-stage injection-stop menu is turned off through
                            ' its routine before the menu is disabled, so neither stays checked
                            ' behind a locked menu.
                            Call NullSL(mnuSL)
                        End If
                        mnuSL.Enabled = False

                        If mnuInjStopL.Checked = True Then
                            gblnFlgInjStopL = StopOilInjection(mnuInjStopL)
                        End If
                        mnuInjStopL.Enabled = False

                        '"added on APR/28/2015 Oldmodel
                        If gstrFlgOldUDG = "Y" Then
                            gstrFlgOldUDG = "N"
                            gstrFlgOldUDGL = "N"
                        End If

                        mnuRotor.Enabled = False

                    Case Else
                        ' Any other model reopens the MHS-related menus and the load boxes.
                        mnuMHS.Enabled = False
                        txtIndiLoH.Enabled = True
                        txtIndiLoL.Enabled = True
                        txtIndiLoH.ForeColor = Color.Black
                        txtIndiLoL.ForeColor = Color.Black


                        'added on APR/22/2015 to show LSC for 35&40 AMPONIA
                        mnuLsc.Enabled = True
                        mnuSL.Enabled = True

                        ' strDiam is the previous model here, so this runs only when leaving one
                        ' of the two SSC models. The low-stage injection-stop menu returns
                        ' unchecked, with first oil injection recomputed, for ammonia, and checked
                        ' for any other refrigerant.
                        Select Case strDiam
                            'added on APR/19/2015 to SPLIT35 & ADD3 86/87/88/90/91/92
                            Case "1290SSC", "1410SSC"
                                mnuInjStopL.Enabled = True

                                Select Case gstrRef
                                    Case "AMMONIA"
                                        gblnFlgInjStopL = False
                                        mnuInjStopL.Checked = False
                                        Call frmComp1stOilInj()
                                    Case Else
                                        gblnFlgInjStopL = True
                                        mnuInjStopL.Checked = True
                                End Select
                        End Select

                        mnuRotor.Enabled = True

                        ' The same leaving test sets the type flag back to "N".
                        Select Case strDiam                      'added APR/15/2015 for SSC
                            Case "1290SSC", "1410SSC"
                                gstrFlgType = "N"

                        End Select
                        'added APR/17/2015 NEW MODEL TYPE FOR 1610 & 1612
                        Select Case Mid(gstrDiam, 1, 4)
                            Case "1610", "1612"
                                If gblnFlgRetrieve = True Then gdblLoIpH = 1
                                txtIndiLoH.Enabled = False
                        End Select

                End Select

            ' In the single-stage cycle the model already sits in the globals, and the series
            ' selects which protection check runs.
            Case 2                              'Singel

                'added 2010/7/9 for bus
                If gstrSeri = "10S/11S" Then
                    strRefSave = gstrRef
                    ' This is the same check as in cycle 1 but with its own warning; the
                    ' refrigerant memo is restored and the combo reselected when blnFlg comes back
                    ' True.
                    Call ProtectRefandModel(gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrRef, blnFlg)
                    If blnFlg = True Then
                        Call MsgWarning(60)
                        Me.Refresh()
                        mstrRefMemo = strRefSave
                        mblnFlgCLoad = True
                        Me.cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                        mblnFlgCLoad = False
                    End If
                    ' mstrDiamMemo still holds the previous model here, since it is refreshed only
                    ' at the end of this method; mstrRefMemo is advanced to gstrRef right after.
                    Call Set10S11SMotor(mstrDiamMemo, mstrRefMemo)
                    Me.Refresh()
                    mstrRefMemo = gstrRef

                    ' For this series the MHS menu stays enabled but hidden; for all others it is
                    ' disabled and hidden.
                    mnuMHS.Enabled = True     ' added 2013/10/27 for transfer to mainmemo then changed Not hidden
                    mnuMHS.Visible = False
                Else
                    mnuMHS.Enabled = False    ' added 2013/10/27 for transfer to mainmemo
                    mnuMHS.Visible = False

                    'added 2010/7/20 for SRC
                    If Microsoft.VisualBasic.Left(gstrPort, 1) = "J" Or Microsoft.VisualBasic.Left(gstrPort, 1) = "K" Then

                        strRefSave = gstrRef
                        Call ProtectRefandModel(gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrRef, blnFlg)
                        If blnFlg = True Then
                            Call MsgWarning(23)
                            Me.Refresh()
                            mstrRefMemo = strRefSave
                            mblnFlgCLoad = True
                            Me.cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                            mblnFlgCLoad = False
                        End If
                    End If
                End If


                'modified 2010/7/8
                'used for btoh cycle
                Call Set10S11SSpeed(cboRpmH)

                'modified on APR/17/2015
                If gstrSeri = "10S/11S" Then
                    gdblLoIpH = 1
                    txtIndiLoH.Enabled = False

                    'added 2010/7/28
                    If mnuInjStop.Checked = True Then
                        gblnFlgInjStop = StopOilInjection(mnuInjStop)
                    End If
                    mnuInjStop.Enabled = False

                Else
                    txtIndiLoH.Enabled = True
                    mnuInjStop.Enabled = True
                End If

                'added 2010/7/19 for showing AnyVi
                Select Case gstrSeri
                    Case "SCV"

                    Case Else
                        If mnuVi.Checked = True Then
                            gstrFlgAnyVi = "N"
                            mnuVi.Checked = False
                        End If

                        mnuVi.Enabled = False
                End Select

                'added 2010/10/10 for UDG
                Select Case gstrSeri
                    Case "UD/G"

                    Case Else
                        If gstrFlgOldUDG = "Y" Then
                            gstrFlgOldUDG = "N"
                        End If
                End Select

                Select Case gstrSeriL
                    Case "UD/G"

                    Case Else
                        If gstrFlgOldUDGL = "Y" Then
                            gstrFlgOldUDGL = "N"
                        End If
                End Select

                'added 2011/3/30 for 5102SCV
                If gstrSeriL = "SCV" Or gstrSeri = "SCV" Then
                    If gstrDiamL = "400" Or gstrDiam = "400" Then
                        Call MsgNote(34)
                    End If
                End If


        End Select


        'Common procedure for new ref, diameter, and length of rotors
        Select Case gintCycle
            ' Cycle 1 resets the oil pressure and temperature defaults when the refrigerant
            ' differs from the memo or the first seven characters of the model differ. Two models
            ' that differ only after the seventh character keep their oil values, and the note
            ' appears only if either default actually changed.
            Case 1
                'modified 2010/7/8
                If gstrRef <> mstrRefMemo Or Microsoft.VisualBasic.Left(gstrDiam, 7) <> Microsoft.VisualBasic.Left(strDiam, 7) Then
                    dblPoil = gdbldPoil
                    dblToil = gdblToil
                    gdbldPoil = InitializedPoil(gstrSeri, gstrDiam)
                    gdblToil = InitializeToil(gstrSeri, gstrDiam)
                    If dblPoil <> gdbldPoil Or dblToil <> gdblToil Then Call MsgNote(35)
                End If

                '   Special procedure for Diameter, Ref.392 Mt Air Cooled <<2nd oil inj.>>
                '   Update: 1996/5/14
                'modified 2010/7/10
                If gstrDiam <> strDiam Or gstrRef <> mstrRefMemo Then
                    Call frmComp1stOilInj()
                    Select Case gstrRef
                        Case "AMMONIA"
                            Select Case Mid(gstrEdition, 11, 4)
                                Case "Pjpn", "Plab"
                                    Dim blnFlgMsg As Boolean
                                    blnFlgMsg = Initialize1stOilInj_Stop()
                                    If blnFlgMsg = True Then Call MsgNote(21)
                            End Select
                    End Select

                End If

            Case 2
                'modified 2010/7/10
                If gstrSeri <> mstrSeriMemo Then
                    dblPoil = gdbldPoil
                    dblToil = gdblToil
                    gdbldPoil = InitializedPoil(gstrSeri, gstrDiam)
                    gdblToil = InitializeToil(gstrSeri, gstrDiam)
                    If dblPoil <> gdbldPoil Or dblToil <> gdblToil Then Call MsgNote(35)
                End If

        End Select


        ' Refreshing the memos last keeps them at the previous selection for every comparison
        ' above.
        mstrSeriMemo = gstrSeri
        mstrDiamMemo = gstrDiam

    End Sub

    ''' <summary>
    ''' Disables both print entry points, the button and the menu.
    ''' </summary>
    Private Sub frmCompPrintFalse()

        Me.cmdPrint.Enabled = False    '12-14 Same to Mainmemo
        Me.mnuPrint.Enabled = False    '12-14 Same to Mainmemo

    End Sub

    ''' <summary>
    ''' Puts the results area into its idle state. Result controls are disabled, the indicator,
    ''' capacity and power fields show "-", the warning text is emptied, and imgWarning is hidden
    ''' while imgWarningF is shown.
    ''' </summary>
    Private Sub frmCompResultFalse()

        Me.cboRT.Enabled = False
        Me.cboKW.Enabled = False
        Me.cmdDetail.Enabled = False
        Me.mnuDetail.Enabled = False
        Me._lblResult_0.Enabled = False
        Me._lblResult_1.Enabled = False

        Me.lblModelIndiH.Enabled = False
        Me.lblModelIndiH.Text = "-"
        Me.lblModelIndiL.Enabled = False
        Me.lblModelIndiL.Text = "-"

        Me.txtRt.Enabled = False
        Me.txtRt.Text = "-"
        Me.txtBkw.Enabled = False
        Me.txtBkw.Text = "-"

        Me.lblSModelH.Enabled = False
        Me.lblSModelL.Enabled = False
        Me.lblRT.Enabled = False
        Me.lblBKW.Enabled = False

        Me.txtWarning.Enabled = False
        Me.txtWarning.Text = ""

        Me.imgWarning.Visible = False
        Me.imgWarningF.Visible = True

    End Sub

    ''' <summary>
    ''' Reverses frmCompResultFalse for enablement only. It leaves the "-" texts and both warning
    ''' images as they are and just empties the warning text.
    ''' </summary>
    Private Sub frmCompResultTrue()

        Me.cboRT.Enabled = True
        Me.cboKW.Enabled = True
        Me.cmdDetail.Enabled = True
        Me.mnuDetail.Enabled = True

        Me._lblResult_0.Enabled = True
        ' The second label names a detail window, so it is enabled only while that window is open.
        Me._lblResult_1.Enabled = My.Application.OpenForms.OfType(Of frmDResult).Any(Function(f) f.Text.EndsWith(Me._lblResult_1.Text))

        Me.lblModelIndiH.Enabled = True
        Me.lblModelIndiL.Enabled = True
        Me.lblSModelH.Enabled = True
        Me.lblSModelL.Enabled = True
        Me.lblRT.Enabled = True
        Me.lblBKW.Enabled = True

        Me.txtRt.Enabled = True
        Me.txtBkw.Enabled = True
        Me.txtWarning.Enabled = True
        Me.txtWarning.Text = ""

    End Sub


    ''' <summary>
    ''' Converts the typed speed to the internal value with K_MK, lets K_T_KK limit it and report a
    ''' flag in strFlg, then converts the limited value back with K_NK. All parameters are ByRef, so
    ''' the caller's speed and input variables receive the adjusted values.
    ''' </summary>
    Private Sub frmCompRpmCheck(ByRef astrSeri As String, ByRef astrDiam As String, ByRef astrLeng As String,
                                ByRef aobjCbo As System.Windows.Forms.ComboBox, ByRef adblRpm As Double, ByRef astrSpeedReg As String,
                                ByRef adblRpmInput As Double)

        Dim strFlg As String = String.Empty

        'rpm changed 
        adblRpm = gobjProperty.K_MK(astrSeri, astrSpeedReg, adblRpmInput)
        gobjAppLimit.K_T_KK(gblnFlgProtIn, astrDiam, astrLeng, strFlg, adblRpm, gstrSeri)
        adblRpmInput = gobjProperty.K_NK(astrSeri, astrSpeedReg, adblRpm)

        ' Red and lime are markers set by this routine, so they are reset to black before the new
        ' check; other colours are left alone.
        If ColorTranslator.ToOle(aobjCbo.ForeColor) = ColorTranslator.ToOle(Color.Red) _
          Or ColorTranslator.ToOle(aobjCbo.ForeColor) = ColorTranslator.ToOle(Color.Lime) Then aobjCbo.ForeColor = Color.Black

        ' Flags Y1 to Y8 pick warnings, with a separate message set when gstrUnitSystem is "FI",
        ' and Y6 and Y7 each show two warnings. Any other flag ending in "RCharc" marks the combo
        ' red instead of showing a message.
        If gstrUnitSystem = "FI" Then

            Select Case strFlg
                Case "Y1"
                    Call MsgWarning(120)  'added APR/6/2015 MTa 1049
                Case "Y2"
                    Call MsgWarning(121)  'added APR/6/2015 MTa 1049
                Case "Y3"
                    Call MsgWarning(122)   'added APR/6/2015 MTa 1049
                Case "Y4"
                    Call MsgWarning(123)  'added APR/6/2015 MTa 1049
                Case "Y5"
                    Call MsgWarning(124)   'added APR/17/2015 MTa 1151
                Case "Y6"
                    Call MsgWarning(120)   'added APR/17/2015 MTa 1151 + 1049
                    Call MsgWarning(124)   'added APR/17/2015 MTa 1151 + 1049
                Case "Y7"
                    Call MsgWarning(122)   'added APR/17/2015 MTa 1151 + 1049
                    Call MsgWarning(124)   'added APR/17/2015 MTa 1151 + 1049
                Case "Y8"
                    Call MsgWarning(125)   'added on AUG/12/2015 for 1453 high pres
                Case Else
                    If Microsoft.VisualBasic.Right(strFlg, 6) = "RCharc" Then aobjCbo.ForeColor = Color.Red
            End Select
        Else

            Select Case strFlg
                Case "Y1"
                    Call MsgWarning(6)    'added September/18/2012
                Case "Y2"
                    Call MsgWarning(7)   'added APR/17/2015 MTa 1151
                Case "Y3"
                    Call MsgWarning(8)   'added APR/17/2015 MTa 1151
                Case "Y4"
                    Call MsgWarning(9)    'added APR/17/2015 MTa 1151
                Case "Y5"
                    Call MsgWarning(38)    'added APR/17/2015 MTa 1151
                Case "Y6"
                    Call MsgWarning(6)    'added APR/17/2015 MTa 1151
                    Call MsgWarning(38)    'added APR/17/2015 MTa 1151
                Case "Y7"
                    Call MsgWarning(8)    'added APR/17/2015 MTa 1151
                    Call MsgWarning(38)    'added APR/17/2015 MTa 1151
                Case "Y8"
                    Call MsgWarning(52)   'added on AUG/12/2015 for 1453 high pres
                Case Else
                    If Microsoft.VisualBasic.Right(strFlg, 6) = "RCharc" Then aobjCbo.ForeColor = Color.Red
            End Select
        End If


        'added on MAR/29/2015
        If CStr(adblRpmInput) = "2950" Or CStr(adblRpmInput) = "3550" Then aobjCbo.ForeColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Handles an edit of the compressor inputs by lowering mblnFlgCChange, enabling Calculate, and
    ''' disabling menus, print, results, the oil separator and the downstream groups until the next
    ''' computation. The compressor input boxes themselves stay enabled.
    ''' </summary>
    Private Sub frmCompboxCompChange()

        mblnFlgCChange = False

        Me.cmdCalc.Enabled = True    ' 12-14 Same the MainMemo
        Me.chkOilSeparator.Enabled = False

        Call frmCompMenuFalse()       ' 12-14 Same the MainMemo
        Call frmCompPrintFalse()
        Call frmCompResultFalse()
        Call frmCompoutCompFalse()
        Call frmCompcboPHFalse()
        Call frmComptxtPHTempFalse()    ' added 2014-1-10
        Call frmComptxtPHPresFalse()    ' added 2014-1-10

    End Sub

    ''' <summary>
    ''' Locks the speed and load boxes of both stages.
    ''' </summary>
    Private Sub frmCompboxCompFalse()

        Me.txtIndiLoH.Enabled = False
        Me.cboRpmH.Enabled = False
        Me.txtIndiLoL.Enabled = False
        Me.cboRpmL.Enabled = False

    End Sub

    ''' <summary>
    ''' Reads every compressor input into its global. On Error sends any conversion failure to L0,
    ''' which sets blnFlg, colours the high-stage speed box red and resumes at the next statement.
    ''' The remaining fields are therefore still read, and the method then returns without
    ''' computing.
    ''' </summary>
    Private Sub frmCompboxCompKeyPress()

        Dim blnFlg As Boolean

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        mblnFlgCChange = False

        blnFlg = False
        On Error GoTo L0

        With Me.cboRpmH
            ' Speeds are rounded through RoundFormat with the "rpm" format before being stored.
            Me.cboRpmH.BackColor = System.Drawing.Color.White : gdblRpmInputH = RoundFormat(Me.cboRpmH.Text(), "rpm")
        End With

        With Me.cboRpmL
            Me.cboRpmL.BackColor = System.Drawing.Color.White : gdblRpmInputL = RoundFormat(Me.cboRpmL.Text(), "rpm")
        End With

        With Me.txtIndiLoH
            ' Load percentages are rounded and then passed through Percent_Percent_Real before
            ' storing.
            Me.txtIndiLoH.BackColor = Color.White : gdblLoIpH = RoundFormat(Me.txtIndiLoH.Text(), "(%)") : gdblLoIpH = gobjUnit.Percent_Percent_Real(gdblLoIpH)
        End With

        With Me.txtIndiLoL
            Me.txtIndiLoL.BackColor = System.Drawing.Color.White : gdblLoIp = RoundFormat(Me.txtIndiLoL.Text(), "(%)") : gdblLoIp = gobjUnit.Percent_Percent_Real(gdblLoIp)
        End With

        With Me._cboShortcutRotor_0
            ' Cut ratios land in string globals through implicit conversion, which Option Strict
            ' Off allows.
            Me._cboShortcutRotor_0.BackColor = Color.White : gstrFlgCutRatioH = RoundFormat(Me._cboShortcutRotor_0.Text(), "(%)")
        End With

        With Me._cboShortcutRotor_1
            Me._cboShortcutRotor_1.BackColor = Color.White : gstrFlgCutRatioL = RoundFormat(Me._cboShortcutRotor_1.Text(), "(%)")
        End With


        If blnFlg = True Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' With all inputs parsed, the downstream groups are enabled and Calculate is disabled
        ' because the computation runs at once. mblnFlgCChange is raised only after
        ' frmCompMainComputing returns.
        Call frmCompoutCompTrue()
        Call frmCompcboPHTrue()         'added 2010/7/5 for COMP + COMP
        Call frmComptxtPHTempTrue()         'added 2014-1-8 for COMP + COMP
        Call frmComptxtPHPresTrue()         'added 2014-1-8 for COMP + COMP
        Me.cmdCalc.Enabled = False : Call frmCompMainComputing() 'added 2010/7/8
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Exit Sub

L0:
        blnFlg = True
        Me.cboRpmH.BackColor = Color.Red
        Resume Next

    End Sub

    ''' <summary>
    ''' Mirror of frmCompboxCompFalse: unlocks the speed and load boxes of both stages.
    ''' </summary>
    Private Sub frmCompboxCompTrue()


        Me.txtIndiLoH.Enabled = True
        Me.cboRpmH.Enabled = True
        Me.txtIndiLoL.Enabled = True
        Me.cboRpmL.Enabled = True

    End Sub


    ''' <summary>
    ''' Handles a pressure-input change much like frmCompboxCompChange. It additionally locks the
    ''' compressor input boxes but leaves cmdCalc and the pressure inputs untouched, and it sets tab
    ''' stops on txtPd and txtPs.
    ''' </summary>
    Private Sub frmComptxtPHPresChange()

        mblnFlgCChange = False

        Me.chkOilSeparator.Enabled = False
        Call frmCompMenuFalse()
        Call frmCompPrintFalse()
        Call frmCompResultFalse()
        Call frmCompoutCompFalse()        '12-14 Same the MainMemo
        Call frmCompboxCompFalse()
        Call frmCompcboPHFalse()
        Call frmComptxtPHTempFalse()
        txtPd.TabStop = True
        txtPs.TabStop = True
    End Sub

End Class
End Namespace
