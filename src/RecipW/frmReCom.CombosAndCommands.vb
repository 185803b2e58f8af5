' Event handlers for the frmReCom compressor-selection form react to changes in its refrigerant,
' series, model and unit combo boxes, then recompute or redisplay values. The form keeps each
' quantity in m-prefixed fields (msngTc, msngPe, msngRT and others) and formats it for display in
' whatever unit its paired combo shows, so a unit change only redraws text. Refrigerant and series
' changes reset results and run gobjRar4.RcRefModelChk, which stops the flow when it returns 0.
' cmdCalc_Click runs the calculation, and the other handlers call it again when gflgCalc is set.
' Keystrokes in every combo are filtered through modClickErr.
Option Strict Off
Option Explicit On

Imports ATLRar1071
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

    Private Sub cboRef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRef.SelectedIndexChanged

        ' The handler does nothing while gblnFlgRetrieve is False, so selections made while that
        ' global is off are not acted on.
        If Not CalroLio.Common.basGlobal.gblnFlgRetrieve Then Exit Sub

        ' The trimmed text is compared with mstrRef, so choosing the same refrigerant again, or
        ' text that differs only by spaces, changes nothing.
        If mstrRef = Trim(cboRef.Text) Then Exit Sub

        Call frmSelectFalse()
        Call frmResultFalse()
        Call frmTxtInitialize()

        ' mstrRef is stored before the model check, so after a failed check the same refrigerant
        ' is treated as unchanged and is not checked again.
        mstrRef = Trim(cboRef.Text)

        Dim flgError As Short
        Dim tmpPcUnit, tmpPeUnit As String

        tmpPcUnit = Trim(cboPc.Text)
        tmpPeUnit = Trim(cboPe.Text)

        ' The saturation pressures are recomputed from the stored temperatures for the new
        ' refrigerant, then shown in the units currently selected in cboPc and cboPe.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(tmpPcUnit, msngPc), "Off", tmpPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(tmpPeUnit, msngPe), "Off", tmpPeUnit)

        ' The model-dependent checks only run when mnuSelectModel is unchecked, and when
        ' mnuProtect is checked the compatibility check is skipped.
        If Not mnuSelectModel.Checked Then
            If Not mnuProtect.Checked Then
                Call cboRef_SelectedIndexChanged_sR_RefModelChk(flgError, tmpPcUnit, tmpPeUnit)
                ' A flag of 0 means the refrigerant and the current series and cylinder count are
                ' incompatible, so the pressure checks and the recalculation are skipped.
                If flgError = 0 Then Exit Sub
            End If

            ' Both pressure checks get the second character of gintInitFile as their last
            ' argument, in the same way as every other limit check in this file.
            Call modChkPd(txtPc, txtTc, mnuProtect, tmpPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, _
                        mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
            Call modChkPs(txtPe, txtTe, mnuProtect, tmpPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, _
                           mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))

            If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())

        End If

    End Sub

    ''' <summary>
    ''' Checks the text now in cboRef against mstrSeri and mintCyl, and returns the result in
    ''' flgErr, where 0 means failure. The failure message (word 254) is only shown while
    ''' gblnFlgRetrieve is True. The two unit arguments are passed through unchanged.
    ''' </summary>
    Public Sub cboRef_SelectedIndexChanged_sR_RefModelChk( _
        ByRef flgErr As Short, _
        ByRef strPcUnit As String, ByRef strPeUnit As String)

        Call gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, flgErr)

        If flgErr = 0 Then
            If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
            End If
        End If

    End Sub

    Private Sub cboRef_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRef.KeyPress
        ' modClickErr gets the key as a Short and can rewrite it. A result of 0 marks the event as
        ' handled, so the character never reaches the combo. Every KeyPress handler in this file
        ' follows this same pattern.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboRequiredRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRequiredRT.SelectedIndexChanged

        Dim tmpUnit As String
        Dim tmpRT As Single

        tmpUnit = Trim(cboRequiredRT.Text)

        ' An empty box is set to "0" first, because CSng would throw on an empty string.
        If txtRequiredRT.Text = "" Then
            txtRequiredRT.Text = "0"
        End If

        ' cboRT still holds the previous unit, because the two heat combos are kept equal, so the
        ' typed value is read in that old unit and converted before it is shown in the newly
        ' chosen one.
        tmpRT = CalcUnitCh_Heat(Trim(cboRT.Text), CSng(txtRequiredRT.Text))

        txtRequiredRT.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(tmpUnit, tmpRT), "Off", tmpUnit)
        ' cboRT is set to the same unit so that the pair stays in step for the next change.
        cboRT.Text = tmpUnit

        ' The calculated capacity msngRT is stored apart from the combo text, so only its display
        ' is refreshed here.
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(tmpUnit, msngRT), "Off", tmpUnit)

    End Sub

    Private Sub cboRequiredRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRequiredRT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors cboRequiredRT_SelectedIndexChanged. Here cboRequiredRT holds the old unit for the
    ''' conversion and receives the new one afterwards.
    ''' </summary>
    Private Sub cboRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRT.SelectedIndexChanged

        Dim tmpUnit As String
        Dim tmpRT As Single

        tmpUnit = Trim(cboRT.Text)

        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(tmpUnit, msngRT), "Off", tmpUnit)

        If txtRequiredRT.Text = "" Then
            txtRequiredRT.Text = "0"
        End If

        tmpRT = CalcUnitCh_Heat(Trim(cboRequiredRT.Text), CSng(txtRequiredRT.Text))

        txtRequiredRT.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(tmpUnit, tmpRT), "Off", tmpUnit)
        cboRequiredRT.Text = tmpUnit

    End Sub

    Private Sub cboRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboSc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSc.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboSc.Text)
        ' Only the display is rebuilt from msngSc. The stored value is not changed, so switching
        ' units back and forth adds no rounding drift. The same holds for the Scm, Sh, Shm, Tc, Te
        ' and Tm handlers below.
        txtSc.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(tmpUnit, msngSc), "Off", tmpUnit)
    End Sub

    Private Sub cboSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboScm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboScm.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboScm.Text)
        txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(tmpUnit, msngScm), "Off", tmpUnit)
    End Sub

    Private Sub cboScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboScm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboSelectModel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged

        Dim strTmpValue As String = String.Empty
        Dim intCyl As Short

        ' A model can only be chosen from the list after a calculation has succeeded, because
        ' mintCalcCount is set to 1 only at that point.
        If mintCalcCount <= 0 Then Exit Sub

        ' This splits a copy of the selected entry into series, cylinder count and speed, so the
        ' entry stays for the output menus. A placeholder entry gives "Select" or 0 cylinders
        ' and stops here.
        Call modSelModelString((cboSelectModel.Text), mstrSeri, mintCyl, msngRpm)

        If mstrSeri = "Select" Or mintCyl = 0 Then Exit Sub

        ' The series, cylinder, load and speed controls are filled from the parsed entry so that
        ' the calculation below runs on that model.
        cboSeri.Text = mstrSeri

        ' The cylinder list is refilled for the new series before the parsed cylinder count is
        ' written into it. Str adds a sign position, so the text has a leading space.
        Call RecomCylCboSetting(cboCyl, mstrSeri, mnuOldSeries.Checked, intCyl)
        cboCyl.Text = Str(mintCyl)

        Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        ' The load is set to "100" after RcLoadCboSetting refills the load list, so this value is
        ' not replaced by the refill.
        cboLoad.Text = "100"

        txtRpm.Text = Str(msngRpm)

        Call cmdCalc_Click(cmdCalc, New System.EventArgs())

        '初期化
        mstrSeri = "Select"
        mintCyl = Nothing

    End Sub

    Private Sub cboSelectModel_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSelectModel.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboSeri_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSeri.SelectedIndexChanged

        Dim flgError As Short
        Dim strEntry As String = String.Empty
        Dim intCyl As Short
        Dim tmpSeri As String

        tmpSeri = Trim(cboSeri.Text)

        ' The check is skipped when the series has not changed. Unlike a refrigerant change, a
        ' series change leaves the selection list as it is and only clears results and text boxes.
        If mstrSeri = tmpSeri Then Exit Sub

        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrSeri = tmpSeri

        ' RecomCylCboSetting fills cboCyl and also writes the cylinder count into mintCyl, which
        ' RcLoadCboSetting and the later checks then use.
        Call RecomCylCboSetting(cboCyl, mstrSeri, mnuOldSeries.Checked, mintCyl)
        Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        mintLoad = 100

        If Not mnuProtect.Checked Then
            ' The compatibility check uses the first cylinder entry of the new series (tmpCyl),
            ' not mintCyl.
            Call cboSeri_SelectedIndexChanged_sS_RefModelChk(intCyl, strEntry, flgError, tmpSeri)
            If flgError = 0 Then Exit Sub
        End If

        Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, _
                        mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
        Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, Mid(gintInitFile, 2, 1), 0)

        If gflgCalc = True Then cmdCalc_Click(cmdCalc, New System.EventArgs())

        ' The GD2 dialog opens modally only when its type-1 option and mnuGD2 are both checked,
        ' the series is not HK, HT, SF or SFW, and gblnFlgRetrieve is True. gstrSeri is set first
        ' so that the dialog can read the series.
        If frmGD2._optType_1.Checked And mnuGD2.Checked Then

            If Not (mstrSeri = "HK" Or mstrSeri = "HT" Or mstrSeri = "SF" Or mstrSeri = "SFW") Then

                gstrSeri = mstrSeri

                If gblnFlgRetrieve Then frmGD2.ShowDialog()

            End If

        End If


    End Sub

    ''' <summary>
    ''' Looks up the first cylinder entry of the series, turns it into a number with Val (which
    ''' gives 0 for text that is not numeric), and checks it against mstrRef. flgErr is 0 on
    ''' failure, and the message is only shown while gblnFlgRetrieve is True.
    ''' </summary>
    Public Sub cboSeri_SelectedIndexChanged_sS_RefModelChk( _
        ByRef tmpCyl As Short, _
        ByRef strEntry As String, ByRef flgErr As Short, _
        ByRef tmpSeri As String)

        Call gobjRar4.ResinCylEntry(tmpSeri, 1, strEntry)
        tmpCyl = Val(strEntry)

        Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, tmpSeri, tmpCyl, flgErr)

        If flgErr = 0 Then
            If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
            End If
        End If

    End Sub

    Private Sub cboSeri_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSeri.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The key shortcut only works when characters 16 to 19 of gstrEdition match this marker.
        ' modOptionSetting is called only while mnuOptionC is hidden.
        If Mid(CalroLio.Common.basGlobal.gstrEdition, 16, 4) <> "Umyk" Then Exit Sub
        If KeyCode = 116 And Not mnuOptionC.Visible Then
            Call modOptionSetting(mnuOptionB, mnuOptionC)
        End If
    End Sub

    Private Sub cboSeri_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSeri.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboSh.Text)
        txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(tmpUnit, msngSh), "Off", tmpUnit)
    End Sub

    Private Sub cboSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSh.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub


    Private Sub cboShm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShm.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboShm.Text)
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(tmpUnit, msngShm), "Off", tmpUnit)
    End Sub

    Private Sub cboShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboShm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboTc.Text)
        txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(tmpUnit, msngTc), "Off", tmpUnit)
    End Sub

    Private Sub cboTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboTe.Text)
        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(tmpUnit, msngTe), "Off", tmpUnit)
    End Sub

    Private Sub cboTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboTm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTm.SelectedIndexChanged
        Dim tmpUnit As String
        tmpUnit = Trim(cboTm.Text)
        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(tmpUnit, msngTm), "Off", tmpUnit)
    End Sub

    Private Sub cboTm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click

        Dim flgLimit, flgErr, flgCmdExited As Short
        Dim sngTmpValue As Single
        Dim strMsg As String = String.Empty
        Dim strRtUnit As String = String.Empty, strKwUnit As String = String.Empty, strPmUnit As String = String.Empty, strTmUnit As String = String.Empty
        Dim intflgerr As Short

        flgCmdExited = 0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Results are hidden first, so every early exit below leaves the result area hidden.
        Call frmResultFalse()

        If Not mnuProtect.Checked Then
            Call cmdCalc_Click_sS_RefModelChk(flgLimit, flgErr, strMsg, sngTmpValue, strRtUnit, strKwUnit, strPmUnit, strTmUnit, intflgerr)
            ' The helper has already reset the cursor when the check fails, so returning here
            ' leaves the normal cursor.
            If intflgerr = 0 Then Exit Sub
        End If

        ' mflgBooster becomes 0 when _mnuValve_1 is checked and -1 when it is not, and the
        ' calculation that follows reads it.
        If _mnuValve_1.Checked Then
            mflgBooster = 0
        Else
            mflgBooster = -1
        End If


        Call frmOilCoolerSetting()
        Call frmReplaceArray()
        ' CompNidan works on Inouts between frmReplaceArray and frmReplaceValue. Keep this order
        ' when adding steps.
        Call gobjRar1.CompNidan(Inouts)
        Call frmReplaceValue()

        ' After a fatal error mintCalcCount is left unchanged, so the model list stays inactive if
        ' no calculation has succeeded yet.
        If gblnFlgFatalErr Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            If gblnFlgRetrieve Then
                MsgBox(mstrLimitMsg, MsgBoxStyle.OkOnly, "RECIPW")
            End If
            Exit Sub
        End If
        mintCalcCount = 1

        ' ReDim without Preserve clears earlier results. With bounds 0 to 1 and 0 to 51,
        ' msngResult holds 2 by 52, or 104, values.
        ReDim msngResult(1, 51)
        ReDim msngResultmsg(1, 1)

        Call frmResultArraySetting(mintCalcCount)
        Call frmResultFileOut()

        ' For the edition whose characters 6 to 9 match this code, the notice made of words 218
        ' and 219 is not shown.
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
            ' 輸出データシートでは、非表示とした。
        Else
            If gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 218) & vbCrLf & modWordReading(gstrMainWordFile, 219), MsgBoxStyle.OkOnly, "RECIPW")
            End If
        End If

        ' A limit message that is not fatal is still shown, and the results go on to be displayed.
        If mstrLimitMsg <> "" Then
            If gblnFlgRetrieve Then
                MsgBox(mstrLimitMsg, MsgBoxStyle.OkOnly, "RECIPW")
            End If
        End If

        ' When mflgTotalErr is False and protection is off, the method stops with the results
        ' still hidden and the cursor reset.
        If mflgTotalErr = False And mnuProtect.Checked = False Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        lblModelIndi.Text = mstrModel
        lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)

        strRtUnit = Trim(cboRT.Text)
        strKwUnit = Trim(cboKW.Text)
        strTmUnit = Trim(cboTm.Text)
        strPmUnit = Trim(cboPm.Text)

        ' Each result label is formatted from its internal value in the unit its combo currently
        ' shows. The power conversion uses UNIT.modUnitChngPower_Indi instead of basUnit.
        lblRTIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
        lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKwUnit, msngKw), "Off", strKwUnit)
        lblTmIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Temp(strTmUnit, msngTm), "Off", strTmUnit)
        lblPmIndi.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_Pres(strPmUnit, msngPm), "Off", strPmUnit)

        sngTmpValue = msngPm
        ' The limit check receives msngPm through sngTmpValue, so the field itself is not passed.
        ' The last argument is 10000.
        Call gobjRar2.RcCompLimitChk("Pm", flgLimit, sngTmpValue, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000)
        ' When the Pm limit check returns 0, the Pm label is drawn in a different fore color.
        If flgLimit = 0 Then lblPmIndi.ForeColor = ColorTranslator.FromOle(&HFF)

        Call frmResultTrue()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs RcRefModelChk on mstrRef, mstrSeri and mintCyl and reports the result through
    ''' intflgerr, where 0 means failure. On failure it shows word 254 (only while gblnFlgRetrieve
    ''' is True) and resets the cursor, because cmdCalc_Click exits right after. The other
    ''' parameters are not touched.
    ''' </summary>
    Public Sub cmdCalc_Click_sS_RefModelChk( _
       ByRef flgLimit As Short, _
       ByRef flgErr As Short, _
       ByRef strMsg As String, _
       ByRef sngTmpValue As Single, _
       ByRef strRtUnit As String, _
       ByRef strKwUnit As String, _
       ByRef strPmUnit As String, _
       ByRef strTmUnit As String, _
        ByRef intflgerr As Short)

        Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intflgerr)

        If intflgerr = 0 Then

            If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
                MsgBox(modWordReading(gstrMainWordFile, 254), MsgBoxStyle.OkOnly, "RECIPW")
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub cmdIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIndi.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The form is passed as a general Form, so DetailResultLoad can read from it.
        Dim tmpForm As Windows.Forms.Form = Me

        Call basRECIPW.DetailResultLoad(tmpForm)

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        ' The wait cursor covers the whole print run and is reset when RcPrintOut returns.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Call PRINTOUT.RcPrintOut()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub frmReCom_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

    End Sub

End Class
End Namespace
