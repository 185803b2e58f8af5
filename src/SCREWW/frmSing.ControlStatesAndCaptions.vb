' Keeps the single-machine form's inputs, results, menus and captions in step, and turns typed
' values into the global variables that drive the computation. Editing one of three input groups
' (the rpm/load/cut-ratio boxes, the pressure boxes or the temperature boxes) runs its Change
' routine, which clears mblnFlgSChange and disables the menus, printing, results and the other two
' groups. Only its KeyPress routine turns them back on. KeyPress parses every field of the group
' into gdbl globals, paints unparsable fields red, and calls frmSingMainComputing only when all
' fields parse. Menu handlers open modal dialogs and then recompute so the dialog's settings take
' effect.
Option Strict Off
Option Explicit On

Imports System.math
Imports System.IO

Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Derives the pressure globals from the temperature globals. With gdblDrPd = 0.05, a
    ''' saturation pressure gdblPc of 1.2 gives gdblPd = 1.25, and gdblDrPs = 0.02 with gdblPe = 0.4
    ''' gives gdblPs = 0.38. gdblPoil is always re-derived from whichever gdblPd is current.
    ''' </summary>
    Private Sub frmSingMainReDisplay()
        ' AquamizerToil runs first, so anything it changes is in place before the pressures are
        ' derived.
        If gstrFlgOCA = "Y" Then
            Call AquamizerToil()
        End If

        ' While mblnFlgSInputPress is True, the user is typing pressures directly, so the typed
        ' gdblPd is kept rather than overwritten from the saturation pressure at gdblTc.
        If mblnFlgSInputPress = False Then
            gdblPc = gobjRefrigerant.Zpres(gstrRef, gdblTc)
            gdblPd = gdblPc + gdblDrPd

            ' The pressure text takes the temperature box's colour again, because here it shows a
            ' computed value rather than a typed one.
            txtPd.ForeColor = txtTc.ForeColor
        End If

        ' With gdbldPoil = 0.3 and gdblPd = 1.25, gdblPoil becomes 1.55. This step sits outside
        ' the flag check, so typed pressures also feed it.
        gdblPoil = gdblPd + gdbldPoil

        If mblnFlgSInputPress = False Then
            ' As on the discharge side, but the suction drop is subtracted from the saturation
            ' pressure at gdblTe instead of added.
            gdblPe = gobjRefrigerant.Zpres(gstrRef, gdblTe)
            gdblPs = gdblPe - gdblDrPs
            txtPs.ForeColor = txtTe.ForeColor
        End If

    End Sub

    ''' <summary>
    ''' Disables the five top-level menus as a group, paired with frmSingMenuTrue, so no menu action
    ''' can start while an input is being edited.
    ''' </summary>
    Private Sub frmSingMenuFalse()

        mnuIndi.Enabled = False
        mnuSet.Enabled = False
        mnuOptiA.Enabled = False
        mnuOptiB.Enabled = False
        mnuOptiC.Enabled = False

    End Sub

    Private Sub frmSingMenuTrue()

        mnuIndi.Enabled = True
        mnuSet.Enabled = True
        mnuOptiA.Enabled = True
        mnuOptiB.Enabled = True
        mnuOptiC.Enabled = True

    End Sub

    Private Sub frmSingNullUnloadMizer()

        '[Y-4]
        'ｱﾝﾛｰﾀﾞｸﾀ機能削除

        Dim strFlgOCA As String = String.Empty

    End Sub

    ''' <summary>
    ''' Every caption in these routines comes from WordCaption by a fixed index, so changing the
    ''' display language only requires calling frmSingControlCaption again.
    ''' </summary>
    Public Sub frmSingchkCaption()

        chkElectromizer.Text = WordCaption(80)
        chkShortcutRotor.Text = WordCaption(202)

    End Sub

    Public Sub frmSingcmdCaption()

        cmdDetail.Text = WordCaption(95)
        cmdPrint.Text = WordCaption(104)
        cmdAModels.Text = WordCaption(96)

    End Sub
    ''' <summary>
    ''' Sets the window title, then fills the captions of menus, labels, frames, buttons, check
    ''' boxes and the project control in that order. A project name of Nothing leaves the bare
    ''' title. Any other value, including an empty string, adds " - Project:" and the name.
    ''' </summary>
    Public Sub frmSingControlCaption()

        If CalroLio.Common.basGlobal.gstrProjectName Is Nothing Then
            Me.Text = WordCaption(87)
        Else
            Me.Text = WordCaption(87) & " - " & "Project" & ":" & CalroLio.Common.basGlobal.gstrProjectName
        End If

        '-------------------------------------------------------------------------------
        '   コントロール Caption
        '-------------------------------------------------------------------------------
        Call frmSingmnuCaption()

        Call frmSinglblCaption()
        Call frmSingfraCaption()
        Call frmSingcmdCaption()

        Call frmSingchkCaption()

        ctlProject1.ctlProjectControlCaption()

    End Sub

    Public Sub frmSingfraCaption()
        'Comp
        fraComp.Text = WordCaption(9)

    End Sub

    Public Sub frmSinglblCaption()

        'Comp
        lblBKW.Text = WordCaption(10)
        lblRT.Text = WordCaption(25)
        lblSModel.Text = WordCaption(29)

        lblUIndiLo.Text = WordCaption(156)
        ' SI and GI share caption 157 and FI uses 217. Any other unit-system value leaves
        ' lblURpm's caption as it was.
        Select Case gstrUnitSystem
            Case "SI"
                lblURpm.Text = WordCaption(157)
            Case "GI"
                lblURpm.Text = WordCaption(157)
            Case "FI"
                lblURpm.Text = WordCaption(217)
        End Select

        _lblResult_0.Text = WordCaption(1)

        lblSpecial.Text = WordCaption(50)

        Call lblEditionCaption(lblEdition)
        ' Uses the same caption index, 156, as lblUIndiLo.
        lblShortCutRotor.Text = WordCaption(156)

    End Sub

    Public Sub frmSingmnuCaption()

        'File
        mnuFile.Text = WordCaption(105)
        mnuSComp.Text = WordCaption(108)
        mnuSSepa.Text = WordCaption(109)
        mnuRecip.Text = WordCaption(150)
        mnuscroll.Text = WordCaption(204)
        mnuPrint.Text = WordCaption(104)
        mnuExit.Text = WordCaption(107)
        'Indi
        mnuIndi.Text = WordCaption(112)
        mnuDetail.Text = WordCaption(95)
        _mnuUnit_0.Text = WordCaption(151)
        _mnuUnit_1.Text = WordCaption(152)
        _mnuUnit_2.Text = WordCaption(153)
        mnuBeep.Text = WordCaption(149)

        'option
        mnuCustomize.Text = WordCaption(52)
        'Help
        mnuHelp.Text = WordCaption(98)
        mnuOptiA.Text = WordCaption(115)
        mnuDropPress.Text = WordCaption(118)
        mnuSh.Text = WordCaption(119)
        mnuAModels.Text = WordCaption(96)
        mnuSearch.Text = WordCaption(179)
        mnuRefprop.Text = WordCaption(145)
        mnuRefpropB.Text = WordCaption(203)
        mnuSpecial_OldR134a.Text = WordCaption(148)
        mnuOptiB.Text = WordCaption(116)
        mnuPro.Text = WordCaption(120)
        mnuProO.Text = WordCaption(122)
        mnuUSIndi.Text = WordCaption(123)
        mnuRef.Text = WordCaption(124)
        mnuRotor.Text = WordCaption(125)
        mnuEv.Text = WordCaption(126)
        mnuSEad.Text = WordCaption(127)
        mnuSEis.Text = WordCaption(128)
        mnuVi.Text = WordCaption(129)
        mnuSL.Text = WordCaption(130)
        mnuManualB.Text = WordCaption(56)
        mnuJKport.Text = WordCaption(208)
        mnuCloseB.Text = WordCaption(102)

        _mnuSpecialB_Oilsup_0.Text = WordCaption(197)
        _mnuSpecialB_Oilsup_1.Text = WordCaption(198)
        _mnuSpecialB_Oilsup_2.Text = WordCaption(199)

        mnuOptiC.Text = WordCaption(117)
        mnuInjStop.Text = WordCaption(134)
        mnuSpecial_ktrq.Text = WordCaption(186)
        _mnuSpecial_ktrq_Pra_0.Text = WordCaption(193)
        _mnuSpecial_ktrq_Pra_1.Text = WordCaption(187)
        _mnuSpecial_ktrq_Pra_2.Text = WordCaption(188)
        ' This caption is built by joining two WordCaption entries.
        _mnuSpecial_ktrq_Pra_3.Text = WordCaption(71) & WordCaption(44)
        'Shortcut Rotor
        mnuSpecial_Rotorcut.Text = WordCaption(189)
        _mnuSpecial_Rotorcut_Pra_0.Text = WordCaption(190)
        _mnuSpecial_Rotorcut_Pra_1.Text = WordCaption(191)
        _mnuSpecial_Rotorcut_Pra_2.Text = WordCaption(192)

        '[v.3.112]2017/03/27 [№102]EV/EAD数値入力対応
        _mnuENA_1.Text = WordCaption(141)

        mnuManualC.Text = WordCaption(101)
        mnuCloseC.Text = WordCaption(102)
        mnuKeisuu.Text = WordCaption(140)
        mnuSet.Text = WordCaption(138)
        mnu10S11S.Text = WordCaption(181)
        mnuCalc.Text = WordCaption(143)
        mnuOilCooler.Text = WordCaption(144)
        mnuOil.Text = WordCaption(146)
        mnuVersion.Text = WordCaption(147)
    End Sub

    ''' <summary>
    ''' Print is disabled from the button and from the menu together, so neither path stays
    ''' available while results are stale.
    ''' </summary>
    Private Sub frmSingPrintFalse()

        cmdPrint.Enabled = False
        mnuPrint.Enabled = False

    End Sub

    ''' <summary>
    ''' Blanks the result area while an input is being edited: the values show "-", the warning text
    ''' is cleared and imgWarningF replaces imgWarning.
    ''' </summary>
    Private Sub frmSingResultFalse()
        cmdDetail.Enabled = False
        _lblResult_0.Enabled = False
        _lblResult_1.Enabled = False
        lblSModel.Enabled = False
        lblRT.Enabled = False
        lblBKW.Enabled = False
        mnuDetail.Enabled = False

        cboRT.Enabled = False
        cboKW.Enabled = False
        With lblModelIndi
            .Enabled = False
            .Text = "-"
        End With
        With txtRt
            .Enabled = False
            .Text = "-"
        End With
        With txtBkw
            .Enabled = False
            .Text = "-"
        End With
        With txtWarning
            .Enabled = False
            .Text = ""
        End With
        imgWarning.Visible = False
        imgWarningF.Visible = True

    End Sub

    ''' <summary>
    ''' Re-enables the result controls and clears the warning text only. The values, and which
    ''' warning image is visible, are not restored here.
    ''' </summary>
    Private Sub frmSingResultTrue()

        cmdDetail.Enabled = True
        _lblResult_0.Enabled = True
        ' The second label names a detail window, so it is enabled only while that window is open.
        _lblResult_1.Enabled = My.Application.OpenForms.OfType(Of frmDResult).Any(Function(f) f.Text.EndsWith(_lblResult_1.Text))
        lblSModel.Enabled = True
        lblRT.Enabled = True
        lblBKW.Enabled = True
        cboRT.Enabled = True
        cboKW.Enabled = True
        mnuDetail.Enabled = True
        With lblModelIndi
            .Enabled = True
        End With
        With txtRt
            .Enabled = True
        End With
        With txtBkw
            .Enabled = True
        End With

        With txtWarning
            .Enabled = True
            .Text = ""
        End With
    End Sub


    ''----------コンボボックス() Begin----------

    Private Sub frmSingboxCompChange()
        ' Disables everything except the rpm, load and cut-ratio group itself, so that group stays
        ' editable until frmSingboxCompKeyPress commits it.
        mblnFlgSChange = False
        Call frmSingMenuFalse()
        Call frmSingPrintFalse()
        Call frmSingResultFalse()
        Call frmSingoutchkcmdCompFalse()
        Call frmSingcboPHFalse()

        Call frmSingtxtPHTempFalse()
        Call frmSingtxtPHPresFalse()
    End Sub
    Private Sub frmSingboxCompFalse()
        txtIndiLo.Enabled = False
        cboRpm.Enabled = False
    End Sub

    ''' <summary>
    ''' Commits the rpm, load and cut-ratio inputs. On Error with Resume Next means a failed
    ''' conversion sets blnFlgError, paints the control in objInput red and continues with the next
    ''' statement. All three fields are therefore checked in one pass, and every bad one is marked.
    ''' </summary>
    Private Sub frmSingboxCompKeyPress()
        Cursor.Current = Cursors.WaitCursor
        mblnFlgSChange = False

        Dim blnFlgError As Boolean : blnFlgError = False
        Dim objInput As Object
        On Error GoTo ErrorTrap

        objInput = cboRpm
        With cboRpm
            ' Resetting to white before parsing clears the red left by an earlier failed attempt
            ' once the value is valid.
            .BackColor = Color.White
            gdblRpmInputH = RoundFormat(CDbl(cboRpm.Text), "rpm")
        End With

        '2013/09/12 変数は(%)で丸めているので取り出すときも(%)で取り出す
        objInput = txtIndiLo
        With txtIndiLo
            .BackColor = Color.White
            gdblLoIp = RoundFormat(CDbl(txtIndiLo.Text), "(%)")
            ' The value is rounded as a percentage first, then passed through
            ' Percent_Percent_Real, so gdblLoIp is stored in the form that function returns.
            gdblLoIp = gobjUnit.Percent_Percent_Real(CSng(gdblLoIp))
        End With

        objInput = cboShortcutRotor
        With cboShortcutRotor
            .BackColor = Color.White
            ' The cut ratio is kept as a string: the rounded number converted back to text.
            gstrFlgCutRatioH = CStr(CDbl(RoundFormat(CDbl(Me.cboShortcutRotor.Text), "(%)")))
        End With
        objInput = Nothing

        ' If any field failed, the other groups stay disabled, mblnFlgSChange stays False and
        ' nothing is computed.
        If blnFlgError Then GoTo Exit_Err


        ' Only the other groups are re-enabled. This group was never disabled by its own Change
        ' routine.
        Call frmSingoutchkcmdCompTrue()
        Call frmSingcboPHTrue()

        Call frmSingtxtPHTempTrue()
        Call frmSingtxtPHPresTrue()
        Call frmSingMainComputing()

        ' mblnFlgSChange becomes True only after a successful computation. The success path then
        ' falls through Exit_Err to restore the cursor.
        mblnFlgSChange = True
Exit_Err:
        Cursor.Current = Cursors.Default
        Exit Sub
ErrorTrap:
        blnFlgError = True
        objInput.BackColor = Color.Red
        Resume Next
    End Sub

    Private Sub frmSingboxCompTrue()
        txtIndiLo.Enabled = True
        cboRpm.Enabled = True
    End Sub

    '----------コンボボックス() End----------


    '----------テキストボックス(PHPres)() Begin----------
    Private Sub frmSingtxtPHPresChange()
        ' Leaves only the pressure boxes editable. It also puts them in the tab order so Tab moves
        ' between Pd and Ps while they are being edited.
        mblnFlgSChange = False
        Call frmSingMenuFalse()
        Call frmSingPrintFalse()
        Call frmSingResultFalse()
        Call frmSingoutchkcmdCompFalse()
        Call frmSingboxCompFalse()
        Call frmSingcboPHFalse()

        Call frmSingtxtPHTempFalse()

        'タブ順設定
        txtPd.TabStop = True
        txtPs.TabStop = True

    End Sub

    Private Sub frmSingtxtPHPresFalse()
        txtPd.Enabled = False
        txtPs.Enabled = False
    End Sub


    ''' <summary>
    ''' Commits the typed discharge and suction pressures, each converted using the unit shown in
    ''' its combo box. Errors are handled the same way as in frmSingboxCompKeyPress.
    ''' </summary>
    Private Sub frmSingtxtPHPresKeyPress()
        Cursor.Current = Cursors.WaitCursor
        mblnFlgSChange = False
        ' Setting mblnFlgSInputPress makes frmSingMainReDisplay keep the typed Pd and Ps instead
        ' of deriving them from the temperatures. It is cleared again only on the success path.
        mblnFlgSInputPress = True

        Dim blnFlgError As Boolean : blnFlgError = False
        Dim txtInput As TextBox
        On Error GoTo ErrorTrap

        txtInput = txtPd
        With txtPd
            .BackColor = Color.White
            gdblPd = CalroLio.Common.basUnit.CalcUnitCh_Pres(CStr(cboPd.Text), CDbl(txtPd.Text))
        End With
        txtInput = txtPs
        With txtPs
            .BackColor = Color.White
            gdblPs = CalroLio.Common.basUnit.CalcUnitCh_Pres(CStr(cboPs.Text), CDbl(txtPs.Text))
        End With
        txtInput = Nothing

        ' On a parse error, mblnFlgSInputPress is still True and the pressure boxes keep their tab
        ' stops.
        If blnFlgError Then GoTo Exit_Err

        Call frmSingoutchkcmdCompTrue()
        Call frmSingboxCompTrue()
        Call frmSingcboPHTrue()

        Call frmSingtxtPHTempTrue()
        Call frmSingMainComputing()

        mblnFlgSChange = True
        mblnFlgSInputPress = False

        'タブ順設定
        txtPd.TabStop = False
        txtPs.TabStop = False
Exit_Err:
        Cursor.Current = Cursors.Default
        Exit Sub
ErrorTrap:
        blnFlgError = True
        txtInput.BackColor = Color.Red
        Resume Next
    End Sub

    Private Sub frmSingtxtPHPresTrue()
        txtPd.Enabled = True
        txtPs.Enabled = True
    End Sub
    '----------テキストボックス(PHPres)() End----------


    '----------テキストボックス(PHTemp)() Begin----------
    Private Sub frmSingtxtPHTempChange()
        ' Leaves only the temperature boxes editable. The pressure group is disabled too, because
        ' the pressures are derived from these temperatures.
        mblnFlgSChange = False
        Call frmSingMenuFalse()
        Call frmSingPrintFalse()
        Call frmSingResultFalse()
        Call frmSingoutchkcmdCompFalse()
        Call frmSingboxCompFalse()
        Call frmSingcboPHFalse()

        Call frmSingtxtPHPresFalse()
    End Sub

    Private Sub frmSingtxtPHTempFalse()
        txtTc.Enabled = False
        txtTe.Enabled = False
        txtSh.Enabled = False
        txtSc.Enabled = False
        txtShm.Enabled = False
        txtScm.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads six temperature fields, each in the unit chosen in its combo box. Tc and Te go through
    ''' CalcUnitCh_Temp, and the other four go through CalcUnitCh_dTemp. A bad field is marked red,
    ''' and the computation is skipped as in the other KeyPress routines.
    ''' </summary>
    Private Sub frmSingtxtPHTempKeyPress()
        Cursor.Current = Cursors.WaitCursor

        mblnFlgSChange = False

        Dim blnFlgError As Boolean : blnFlgError = False
        Dim txtInput As TextBox
        On Error GoTo ErrorTrap

        txtInput = txtTc
        With txtTc
            .BackColor = Color.White
            gdblTc = CalroLio.Common.basUnit.CalcUnitCh_Temp(CStr(cboTc.Text), CDbl(txtTc.Text))
        End With
        txtInput = txtTe
        With txtTe
            .BackColor = Color.White
            gdblTe = CalroLio.Common.basUnit.CalcUnitCh_Temp(CStr(cboTe.Text), CDbl(txtTe.Text))
        End With
        txtInput = txtSh
        With txtSh
            .BackColor = Color.White
            gdblSh = CalroLio.Common.basUnit.CalcUnitCh_dTemp(CStr(cboSh.Text), CDbl(txtSh.Text))
        End With
        txtInput = txtSc
        With txtSc
            .BackColor = Color.White
            gdblSc = CalroLio.Common.basUnit.CalcUnitCh_dTemp(CStr(cboSc.Text), CDbl(txtSc.Text))
        End With
        txtInput = txtShm
        With txtShm
            .BackColor = Color.White
            gdblShm = CalroLio.Common.basUnit.CalcUnitCh_dTemp(CStr(cboShm.Text), CDbl(txtShm.Text))
        End With
        txtInput = txtScm
        With txtScm
            .BackColor = Color.White
            gdblScm = CalroLio.Common.basUnit.CalcUnitCh_dTemp(CStr(cboScm.Text), CDbl(txtScm.Text))
        End With

        If blnFlgError Then GoTo Exit_Err

        ' This re-enables the pressure group but not the temperature group, which stayed enabled
        ' throughout. Unlike the pressure routine, it does not touch mblnFlgSInputPress.
        Call frmSingoutchkcmdCompTrue()
        Call frmSingboxCompTrue()
        Call frmSingcboPHTrue()

        Call frmSingtxtPHPresTrue()
        Call frmSingMainComputing()

        mblnFlgSChange = True
Exit_Err:
        Cursor.Current = Cursors.Default
        Exit Sub
ErrorTrap:
        blnFlgError = True

        txtInput.BackColor = Color.Red
        Resume Next
    End Sub

    Private Sub frmSingtxtPHTempTrue()
        txtTc.Enabled = True
        txtTe.Enabled = True
        txtSh.Enabled = True
        txtSc.Enabled = True
        txtShm.Enabled = True
        txtScm.Enabled = True

    End Sub
    '----------テキストボックス(PHTemp)() End----------

    Private Sub frmSing_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' On closing, REFPROP use is switched off and the version is reset from gintRefpropVer.
        ' gobjRefrigerant is set first, and the other three objects copy from it, so all four end
        ' up with the same values.
        gobjRefrigerant.FlgRefprop = False
        gobjRas_Per.FlgRefprop = gobjRefrigerant.FlgRefprop

        gobjRas_Limit.FlgRefprop = gobjRefrigerant.FlgRefprop

        gobjRas_Prop.FlgRefprop = gobjRefrigerant.FlgRefprop

        gobjRefrigerant.intRefpropVer = gintRefpropVer
        gobjRas_Per.intRefpropVer = gobjRefrigerant.intRefpropVer

        gobjRas_Limit.intRefpropVer = gobjRefrigerant.intRefpropVer

        gobjRas_Prop.intRefpropVer = gobjRefrigerant.intRefpropVer

        ' The start menu and the RecipW form are closed only if this form is visible when it
        ' closes.
        If Me.Visible Then
            '起動メニューを閉じる
            My.Forms.CalroLio_SCREWW_frmStart.Close()
            RecipW.frmRecipW.Close()
        End If

    End Sub

    Private Sub lblEdition_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEdition.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

    End Sub

    ''' <summary>
    ''' Works out which result label was clicked. Only the second label does anything: it calls
    ''' FindResultForm.
    ''' </summary>
    Private Sub lblResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lblResult_1.Click, _lblResult_0.Click
        Dim Index As Short = 0
        If eventSender Is _lblResult_0 Then
            Index = 0
        ElseIf eventSender Is _lblResult_1 Then
            Index = 1
        End If
        If Index = 1 Then

            Call FindResultForm()
        End If
    End Sub

    Sub mnu10S11S_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu10S11S.Click

        Cursor.Current = Cursors.WaitCursor

        ' The dialog is shown modally and disposed at once. The form is then refreshed and
        ' recomputed so the dialog's settings are applied.
        Dim frmMHSiniObj As frmMHSini = New frmMHSini
        frmMHSiniObj.ShowDialog()
        frmMHSiniObj.Dispose()

        Me.Refresh()

        Call frmSingMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Sub mnuAModels_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAModels.Click
        ' Delegates to the button's handler, passing the button as sender, so the menu and the
        ' button behave the same way.
        cmdAModels_Click(cmdAModels, New System.EventArgs())
    End Sub

    Sub mnuBeep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeep.Click
        Call EventmnuBeepClick(mnuBeep, gstrFlgBeep)
    End Sub

    Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click
        Cursor.Current = Cursors.WaitCursor

        ' mblnFlgSChange is held False while the dialog is open and during the recomputation, and
        ' set back to True afterwards.
        mblnFlgSChange = False

        frmCalc.ShowDialog() '計算
        Me.Refresh()
        Call frmSingMainComputing()

        mblnFlgSChange = True

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' mnuCloseB and mnuCloseC do the same thing: they open frmOptionClear and recompute.
    ''' </summary>
    Sub mnuCloseB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseB.Click

        Cursor.Current = Cursors.WaitCursor

        frmOptionClear.ShowDialog()
        Me.Refresh()

        Call frmSingMainComputing()

        Cursor.Current = Cursors.Default

    End Sub

    Sub mnuCloseC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseC.Click

        Cursor.Current = Cursors.WaitCursor

        frmOptionClear.ShowDialog()
        Me.Refresh()
        Call frmSingMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Creates a new customize dialog on each use and stores it in a global before showing it. Its
    ''' check flags are set from the form's current state. No recomputation follows.
    ''' </summary>
    Sub mnuCustomize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCustomize.Click

        Cursor.Current = Cursors.WaitCursor

        'オプション設定画面のチェック項目の設定

        CalroLio.Common.basGlobal.dialogfrmCustomize = New CalroLio.Common.frmCustomize

        'オプションＢがある場合"□オプションＢを表示する"にチェックマークをつける対応
        If mnuOptiB.Visible Then
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemB = True
        Else
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemB = False
        End If

        'オプションＣがある場合"□オプションＣを表示する"にチェックマークをつける対応
        If mnuOptiC.Visible Then
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemC = True
        Else
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkItemC = False
        End If

        ' The unit flag is False only when the third unit menu item is checked.
        If _mnuUnit_2.Checked Then
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkMnuUnit = False
        Else
            CalroLio.Common.basGlobal.dialogfrmCustomize.mblnFlgChkMnuUnit = True
        End If

        ' SetSCREWWStyle runs after the flags are set and before the dialog is shown, so the style
        ' is applied when it opens.
        CalroLio.Common.basGlobal.dialogfrmCustomize.SetSCREWWStyle()
        CalroLio.Common.basGlobal.dialogfrmCustomize.ShowDialog()

        Me.Refresh()

        Cursor.Current = Cursors.Default
    End Sub

    Sub mnuDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetail.Click

        Cursor.Current = Cursors.WaitCursor

        ' LoadDetailResult does the work, wrapped in the wait cursor like the other menu actions.
        Call LoadDetailResult()
        Cursor.Current = Cursors.Default
    End Sub
End Class
End Namespace
