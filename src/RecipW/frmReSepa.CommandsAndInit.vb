' Drives this form's input handling, its calculation run and its start-up setup. Changing a combo
' turns a stored module value (a msng field) into the unit now selected and shows it. Changing the
' low-stage series also rebuilds the cylinder and load combos, rechecks the pressure and speed
' limits, and can rerun cmdCalc_Click. cmdCalc_Click checks the refrigerant against both stages,
' runs gobjRar1.SepaNidan on Inouts, and then either fills the result labels or only resets the
' cursor. Init sets menus from the edition string and the customization file, probes three Refprop
' versions and can restore a saved project. A check flag of 0 means the input was rejected, and
' the caller stops.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReSepa
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Runs only when the trimmed series text differs from mstrSeriL, so picking the same series
    ''' again does nothing. Results are cleared and mstrSeriL is updated before the cylinder and
    ''' load combos are refilled, because both fills take mstrSeriL. The load combo is filled after
    ''' the cylinder combo and receives mintCylL.
    ''' </summary>
    Private Sub cboSeriL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSeriL.SelectedIndexChanged
        Dim flgErr As Short
        Dim strEntry, strSeriL As String
        Dim intCyl As Short
        strEntry = ""
        strSeriL = Trim(cboSeriL.Text)

        If mstrSeriL = strSeriL Then
        Else
            Call frmResultFalse()
            Call frmTxtInitialize()

            mstrSeriL = strSeriL
            Call ResinCylCboSetting(cboCylL, mstrSeriL, mintCylL)
            Call RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)

            If mnuProtect.Checked = False Then
                ' In unprotected mode the refrigerant and the new series are checked first. A
                ' flgErr of 0 means rejected, and the handler stops before the limit checks and
                ' before any recalculation.
                Call cboSeriL_SelectedIndexChanged_sSl_RefModelChk(intCyl, strEntry, flgErr, strSeriL)
                If flgErr = 0 Then Exit Sub
            End If

            ' The last argument is the second digit of gintInitFile. Init sets it to 12, so CStr
            ' gives "12", Mid(...,2,1) gives "2" and CShort gives 2. modChkRpm below receives the
            ' same value.
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(Mid(CStr(gintInitFile), 2, 1)))
            Call modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(Mid(CStr(gintInitFile), 2, 1)), 0)


            ' When gflgCalc is -1 (Init ticks mnuCbtn in that case), a series change recalculates
            ' at once by calling the button handler directly.
            If gflgCalc = -1 Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End If
	End Sub
	
    ''' <summary>
    ''' Checks the refrigerant against a series using the cylinder count from entry 1 of that
    ''' series, not mintCylL. The text in strEntry after ResinCylEntry is turned into a number with
    ''' Val, so empty or non-numeric text gives 0. On a flgErr of 0, word-file message 254 is shown,
    ''' but only when gblnFlgRetrieve is True.
    ''' </summary>
    Public Sub cboSeriL_SelectedIndexChanged_sSl_RefModelChk(ByRef tmpCyl As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef tmpSeri As String)

        gobjRar4.ResinCylEntry(tmpSeri, 1, strEntry)
        tmpCyl = Val(strEntry)

        Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, tmpSeri, tmpCyl, flgErr)
        If flgErr = 0 Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), , "RECIPW")
            End If
        End If
    End Sub
	
	''' <summary>
	''' Every combo KeyPress handler here works the same way: modClickErr may rewrite the key code,
	''' the code is written back, and a code of 0 marks the event handled so the key never reaches
	''' the combo.
	''' </summary>
	Private Sub cboSeriL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSeriL.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    ''' <summary>
    ''' Only re-renders the stored msngSh in the newly chosen unit, through IndiUnitCh_dTemp and
    ''' RoundFormat with "Off". The unit text goes to both calls, so the formatting follows the new
    ''' unit.
    ''' </summary>
    Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
        Dim strSh As String
        strSh = Trim(cboSh.Text)
        txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strSh, msngSh), "Off", strSh)
    End Sub

	Private Sub cboSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSh.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    ''' <summary>
    ''' Same as the cboSh handler, applied to msngShm and txtShm.
    ''' </summary>
    Private Sub cboShm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShm.SelectedIndexChanged
        Dim strShm As String
        strShm = Trim(cboShm.Text)
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strShm, msngShm), "Off", strShm)
    End Sub

	Private Sub cboShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboShm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Call modClickErr(KeyAscii)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

    ''' <summary>
    ''' Same pattern, but converts with IndiUnitCh_Temp. The cboTe and cboTm handlers follow suit;
    ''' cboTm writes to the label lblTmIndi rather than to a text box.
    ''' </summary>
    Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
        Dim strTc As String
        strTc = Trim(cboTc.Text)
        txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTc, msngTc), "Off", strTc)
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
        Dim strTe As String
        strTe = Trim(cboTe.Text)
        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTe, msngTe), "Off", strTe)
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
        Dim strTm As String
        strTm = Trim(cboTm.Text)
        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTm, msngTm), "Off", strTm)
    End Sub

    Private Sub cboTm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs one calculation. Results are hidden first and the refrigerant is checked. The valve
    ''' menus, mflgBooster and the oil cooler settings are all set before frmReplaceArray and
    ''' SepaNidan run.
    ''' </summary>
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        Dim strRtUnit As String
        Dim intflgerr As Short
        Dim flgMnu As Short
        Dim flgLimit, flgErr As Short
        Dim sngTmpValue As Single
        Dim strCaption, strKwUnit, strPmUnit, strTmUnit As String
        strCaption = ""
        strKwUnit = ""
        strRtUnit = ""
        strPmUnit = ""
        strTmUnit = ""
        flgMnu = 0

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call frmResultFalse()
        '画面データのリスト（tmp）取得ができるまでは、frmReSepaで変数設定
        If mnuProtect.Checked = False Then
            ' On rejection (0) the helper has already reset the cursor and shown its message, so
            ' returning here leaves the form cleared with no results.
            Call cmdCalc_Click_sS_RefModelChk(flgLimit, flgErr, strCaption, sngTmpValue, strRtUnit, strKwUnit, strPmUnit, strTmUnit, intflgerr)
            If intflgerr = 0 Then Exit Sub
        End If

        _mnuValve_0.Enabled = True
        _mnuValve_1.Enabled = True

        ' Characters 16-19 of gstrEdition decide the edition display. flgMnu is still 0 at this
        ' point, so outside "Umyk" it is _mnuValve_0 that gets ticked.
        If Mid(gstrEdition, 16, 4) = "Umyk" Then
            gflgEditionIndi = -1
        Else
            gflgEditionIndi = 0
            If flgMnu = 0 Then
                _mnuValve_0.Checked = True
            ElseIf flgMnu = 1 Then
                _mnuValve_1.Checked = True
            End If
        End If

        ' mflgBooster becomes 0 when the high-stage series is "HS" or "HK" or valve item 1 is
        ' ticked, and -1 otherwise. Example: series "HK" with valve 1 unticked still gives 0,
        ' because the series test comes first.
        mflgBooster = -1
        If mstrSeriH = "HS" Or mstrSeriH = "HK" Then
            mflgBooster = 0
        ElseIf _mnuValve_1.Checked = True Then
            mflgBooster = 0
        ElseIf _mnuValve_1.Checked = False Then
            mflgBooster = -1
        End If

        ' frmReplaceArray runs before and frmReplaceValue after SepaNidan on Inouts, with the oil
        ' cooler setup first. Keep this order.
        Call frmOilCoolerSetting()
        Call frmReplaceArray()
        Call gobjRar1.SepaNidan(Inouts)
        Call frmReplaceValue()


        ' A fatal error ends the run before the result arrays are sized or any result is written
        ' out. mstrLimitMsg carries the text that is shown.
        If gblnFlgFatalErr = True Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            If gblnFlgRetrieve = True Then
                MsgBox(mstrLimitMsg, , "RECIPW")
            End If
            Exit Sub
        End If
        ' There is one calculation case. msngResult becomes indices 0..1 by 0..52 and
        ' msngResultmsg 0..1 by 0..1. ReDim without Preserve discards any earlier results.
        mintCalcCount = 1
        ReDim msngResult(1, 52)
        ReDim msngResultmsg(1, 1)

        'Sub--------No.17
        Call frmResultArraySetting(mintCalcCount)
        Call frmResultFileOut()
        ''Sub--------No.18
        '---(データべース)---
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
        Else
            ' Editions whose characters 6-9 are "Wjpn" skip the two-line notice made from
            ' word-file entries 218 and 219.
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 218) & vbCrLf & modWordReading(gstrMainWordFile, 219), , "RECIPW")
            End If
        End If


        ' A limit message that was not fatal is still reported, after the results have been
        ' written out.
        If mstrLimitMsg <> "" Then
            If gblnFlgRetrieve = True Then
                MsgBox(mstrLimitMsg, , "RECIPW")
            End If
        End If

        ' When mflgTotalErr is 0 in unprotected mode, the labels stay hidden and only the cursor
        ' is reset. Otherwise, which includes every protected-mode run, the labels are filled and
        ' frmResultTrue is called.
        If mflgTotalErr = 0 And mnuProtect.Checked = False Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            lblModelIndiL.Text = Me.mstrModelL
            lblModelIndiH.Text = Me.mstrModelH
            lblOcIndiH.Text = modOcTyp(mflgDXOCH, mflgWOCH)
            lblOcIndiL.Text = modOcTyp(mflgDXOCL, mflgWOCL)

            strRtUnit = Trim(cboRT.Text)
            strKwUnit = Trim(cboKW.Text)
            strTmUnit = Trim(cboTm.Text)
            strPmUnit = Trim(cboPm.Text)

            ' Each label turns its stored module value into the unit currently chosen in its
            ' combo, then formats it with RoundFormat.
            lblKwIndiL.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(strKwUnit, msngKwL), "Off", strKwUnit)
            lblKwIndiH.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(strKwUnit, msngKwH), "Off", strKwUnit)
            lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRtUnit, msngRT), "Off", strRtUnit)
            lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTmUnit, msngTm), "Off", strTmUnit)
            lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPmUnit, msngPm), "Off", strPmUnit)

            ' The pressure is checked against the high-stage limits through a local copy, so any
            ' value RcCompLimitChk writes back lands in sngTmpValue and not in msngPm. A flgLimit
            ' of 0 turns lblPmIndi red (OLE colour &HFF is red in BGR order).
            sngTmpValue = msngPm
            Call gobjRar2.RcCompLimitChk("Ps", flgLimit, sngTmpValue, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)), 10000)
            If flgLimit = 0 Then
                lblPmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            End If


            Call frmResultTrue()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 in intflgerr when either stage is rejected. In that case it shows message 254
    ''' (only if gblnFlgRetrieve is True) and resets the wait cursor, because cmdCalc_Click exits
    ''' straight after.
    ''' </summary>
    Public Sub cmdCalc_Click_sS_RefModelChk(ByRef flgLimit As Short, ByRef flgErr As Short, ByRef strMsg As String, ByRef sngTmpValue As Single, ByRef strRtUnit As String, ByRef strKwUnit As String, ByRef strPmUnit As String, ByRef strTmUnit As String, ByRef intflgerr As Short)

        ' Both stages are checked with the same refrigerant, each with its own series and cylinder
        ' count. The high stage is checked only when the low stage is accepted.
        Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriL, mintCylL, intflgerr)
        If intflgerr <> 0 Then Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriH, mintCylH, intflgerr)
        If intflgerr = 0 Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 254), , "RECIPW")
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Both buttons wrap their work in the wait cursor. The detail display and the printing come
    ''' from DetailResultLoad and RcPrintOut.
    ''' </summary>
    Private Sub cmdIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIndi.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call DetailResultLoad(Me)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call RcPrintOut()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Any key pressed at form level clears the shown results before modChkKeyPres filters it. A
    ''' code of 0 suppresses the key, as in the combo handlers.
    ''' </summary>
    Private Sub frmReSepa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call frmResultFalse()
        Call modChkKeyPres(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the first four characters of gstrEdition: mnuUSIndi is shown for "Ejpn" and "Erus" and
    ''' hidden for "Eusa". Any other edition leaves its visibility as it was.
    ''' </summary>
    Private Sub frmUsIndiSetting()
        Dim strEdition As String
        strEdition = Mid(gstrEdition, 1, 4)
        If strEdition = "Ejpn" Then
            mnuUSIndi.Visible = True
        ElseIf strEdition = "Eusa" Then
            mnuUSIndi.Visible = False
        ElseIf strEdition = "Erus" Then
            mnuUSIndi.Visible = True
        Else
        End If

    End Sub

    ''' <summary>
    ''' The same test for mnuScroll: shown for "Ejpn", hidden for "Eusa", otherwise unchanged.
    ''' </summary>
    Private Sub frmMnuScrollSetting()
        Dim strEdition As String
        strEdition = Mid(gstrEdition, 1, 4)
        If strEdition = "Ejpn" Then
            mnuScroll.Visible = True
        ElseIf strEdition = "Eusa" Then
            mnuScroll.Visible = False
        Else
        End If

    End Sub

    Private Sub frmReSepa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Init()
        Dim refpobj As ATLRefcat913.ATLRefcat
        Dim refp6, refp7, refp8 As Boolean
        Dim z_refp As Double
        Dim intTmp3, intTmp1, intTmp2 As Short

        Dim strRefMass As String = String.Empty
        Dim strEnterp, strTmSh As String
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        gstrFrmArea = "レシプロ組合せ二段"
        ' ReadFileCustomize must run first, because gstrUnitSystem, the unit choice below and the
        ' option menus all read gstrFlgCus or gblnFlgCus.
        Call ReadFileCustomize()

        gstrUnitSystem = gstrFlgCus(1)
        ' The second digit of this value is what the limit checks in this file receive.
        gintInitFile = 12

        Call modPictCenter_frmReSepa(Me)
        Call frmFontSetting()
        Call ChangeFontStyle(Me)

        Call RefCboSetting(cboRef, mnuRef.Checked)

        ' mstrRef is read from the combo right after RefCboSetting fills it. intTmp2 and intTmp3
        ' keep whatever the init routine leaves in them when no edition or unit test below
        ' matches.
        mstrRef = Trim(cboRef.Text)

        Call frmCboTempPresSetting()
        Call frmReSepa_Load_frmRcompValInitSetting(intTmp1, strRefMass, intTmp2, intTmp3, z_refp, refp6)
        Call frmCompSetting()
        Call frmReSepaMsngLoad()

        Call modFileNameSetting(mnuUSIndi)
        Call frmCaptionSetting()

        Me.Text = modWordReading(gstrMainWordFile, 3) + "- Project:" + gstrProjectName
        ' Characters 11-14 of gstrEdition pick the performance menu (intTmp2) and a default unit
        ' menu (intTmp3): Plab 0/0, Pjpn 4/0, Pusa 1/2, Peur 2/0, Paus 3/0.
        strEnterp = Mid$(gstrEdition, 11, 4)

        If strEnterp = "Plab" Then
            intTmp2 = 0
            intTmp3 = 0

        ElseIf strEnterp = "Pjpn" Then
            intTmp2 = 4
            intTmp3 = 0

            'UPGRADE_WARNING: Mid に新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm|6BA9B8D2-2A32-4B6E-8D36-44949974A5B4' をクリックしてください。
        ElseIf Mid(gstrEdition, 11, 4) = "Pusa" Then
            intTmp2 = 1
            intTmp3 = 2
            'UPGRADE_WARNING: Mid に新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm|6BA9B8D2-2A32-4B6E-8D36-44949974A5B4' をクリックしてください。
        ElseIf Mid(gstrEdition, 11, 4) = "Peur" Then
            intTmp2 = 2
            intTmp3 = 0
            'UPGRADE_WARNING: Mid に新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm|6BA9B8D2-2A32-4B6E-8D36-44949974A5B4' をクリックしてください。
        ElseIf Mid(gstrEdition, 11, 4) = "Paus" Then
            intTmp2 = 3
            intTmp3 = 0
        Else
        End If
        ' gstrFlgCus(1) then overrides the unit index: "SI" gives 0, "GI" gives 1 and "FI" gives
        ' 2. Example: a "Pusa" edition sets intTmp3 to 2, but a customization of "SI" turns it
        ' back to 0, so _mnuUnit_0 is clicked.
        strTmSh = gstrFlgCus(1)
        If strTmSh = "SI"  Then
            intTmp3 = 0
        ElseIf strTmSh = "GI"  Then
            intTmp3 = 1
        ElseIf strTmSh = "FI"  Then
            intTmp3 = 2
        Else
        End If

        ' The menu handlers are called directly with the matching item as sender. An index outside
        ' 0-2 (or 0-4 for performance) clicks nothing.
        If intTmp3 = 0 Then
            Call mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
        ElseIf intTmp3 = 1 Then
            Call mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
        ElseIf intTmp3 = 2 Then
            Call mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
        End If

        If intTmp2 = 0 Then
            Call mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
        ElseIf intTmp2 = 1 Then
            Call mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
        ElseIf intTmp2 = 2 Then
            Call mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
        ElseIf intTmp2 = 3 Then
            Call mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs())
        ElseIf intTmp2 = 4 Then
            Call mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())

        End If
        ' lblEdition is set again near the end of Init, where it ends up visible only for the
        ' "Umyk" edition.
        lblEdition.Visible = Not (gflgEditionIndi = 0)
        If gflgEditionIndi = -1 Then
            mnuEdition.Checked = True

        End If
        If gflgCalc = -1 Then
            mnuCbtn.Checked = True

        End If
        ' Option menus B and C follow gblnFlgCus(1) and gblnFlgCus(2).
        If gblnFlgCus(1) Then
            mnuOptionB.Visible = True

        Else
            mnuOptionB.Visible = False

        End If
        If gblnFlgCus(2) Then
            mnuOptionC.Visible = True

        Else
            mnuOptionC.Visible = False

        End If
        Call modEditionWordLoad(mnuUSIndi, gstrEdition)
        Call frmUsIndiSetting()
        Call frmMnuScrollSetting()
        Call frmScrewIndiSetting()
        Call frmOilConIndiSetting()
        '-------------------------
        If Mid(gstrEdition, 16, 4) = "Upcg" And Mid(gstrEdition, 21, 4) <> "Leur" Then
            mnuRefprop.Visible = False
            mnuRefpropB.Visible = False
        Else
            'ランキン工程用

            'REFP6を評価
            refpobj = gobjRefrigerant
            ' refpobj refers to gobjRefrigerant, so the changes act on that object. Each probe
            ' saves FlgRefprop, forces it True, sets the version and calls Zpres for mstrRef at
            ' msngTc. A result of 0 or below marks that version, and then the saved flag is put
            ' back.
            refp6 = refpobj.FlgRefprop
            'intRefpropVer=600の設定
            refpobj.FlgRefprop = True
            refpobj.intRefpropVer = 601
            'Refpropの内部エラー(-1)がきても回避策があるので、試してみる
            z_refp = 100
            z_refp = refpobj.Zpres(mstrRef, msngTc)

            If z_refp <= 0 Then
                gintRefpVer6 = True
            End If
            refpobj.FlgRefprop = refp6
            refpobj = Nothing

            'REFP7を評価
            refpobj = gobjRefrigerant
            refp7 = refpobj.FlgRefprop
            'intRefpropVer=700の設定
            refpobj.FlgRefprop = True
            refpobj.intRefpropVer = 700
            'Refpropの内部エラー(-1)がきても回避策があるので、試してみる
            z_refp = 100
            z_refp = refpobj.Zpres(mstrRef, msngTc)
            If z_refp <= 0 Then
                gintRefpVer7 = True
            End If
            refpobj.FlgRefprop = refp7
            refpobj = Nothing

            'REFP8を評価
            refpobj = gobjRefrigerant
            refp8 = refpobj.FlgRefprop
            'intRefpropVer=800の設定
            refpobj.FlgRefprop = True
            refpobj.intRefpropVer = 800
            'Refpropの内部エラー(-1)がきても回避策があるので、試してみる
            z_refp = 100
            z_refp = refpobj.Zpres(mstrRef, msngTc)

            If z_refp <= 0 Then
                gintRefpVer8 = True
            End If
            refpobj.FlgRefprop = refp8
            refpobj = Nothing

            ' The menus are hidden only when all three probes failed. The gintRefpVer flags are
            ' only ever set True in this routine.
            If gintRefpVer6 = True And gintRefpVer7 = True And gintRefpVer8 = True Then
                mnuRefprop.Visible = False
                mnuRefpropB.Visible = False

            End If
        End If

        ' mnuRefpropB stays disabled whatever the probes found.
        mnuRefpropB.Enabled = False


        mnuScroll.Visible = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        lblTm.Visible = False
        lblPm.Visible = False
        lblEdition.Visible = True
        'UPGRADE_WARNING: Mid に新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm|6BA9B8D2-2A32-4B6E-8D36-44949974A5B4' をクリックしてください。
        If Mid(gstrEdition, 16, 4) <> "Umyk" Then
            lblEdition.Visible = False
        End If
        If gstrProjectId = Nothing Or gstrProjectId = "" Then
        Else

            ' OIRspec has 366 slots (0..365), and RecipwToProject fills it before any combo is
            ' rebuilt.
            Dim OIRspec(365) As String
            Call RecipwToProject(OIRspec)

            ' The refrigerant and both load values are saved as text so they can be put back after
            ' the rebuilds. The refrigerant goes back into cboRef, and each load value just before
            ' its load combo is rebuilt.
            Dim refDef As String = mstrRef
            Dim serH As String = CStr(mintLoadH)
            Dim serL As String = CStr(mintLoadL)

            ' gintRefpropFlg picks the extra refrigerant lists: 1 adds the combo list, 2 the
            ' Refprop list, and 3 both Refprop lists.
            If gintRefpropFlg = 1 Then
                Call AddCboRef()
            ElseIf gintRefpropFlg = 2 Then
                Call AddRefprop()
            ElseIf gintRefpropFlg = 3 Then
                Call AddRefprop()
                Call AddRefpropB()

            End If

            Call ChangeCboRef()

            cboRef.Text = refDef

            ' Each stage is rebuilt in the order series, cylinder, load, with the high stage
            ' first, because each combo fill depends on the one before it.
            ChangeCboSeriH()
            ChangeCboCylH()
            mintLoadH = CShort(serH)
            ChangeCboLoadH()
            ChangeCboSeriL()
            ChangeCboCylL()
            mintLoadL = CShort(serL)
            ChangeCboLoadL()
            ' ProjectToRecipw loads the saved spec. Then come the text values, the controls, the
            ' retrieval, a first calculation and the colours.
            ProjectToRecipw(OIRspec)

            Call sTxtValChng()
            Call ProjectToControl()
            Call IntRetrieve()
            Call cmdCalcInitClick()
            Call changeColor()
            ' gblnFlgRetrieve is set True only after the restore and the first calculation. So if
            ' it was False on entry, the message boxes guarded by it stay hidden during those
            ' steps.
            gblnFlgRetrieve = True

        End If

    End Sub
End Class
End Namespace
