' Menu click handlers for a calculation form: each one flips or selects a menu item, stores the
' choice in form or global fields, and then brings the form back in line. Handlers that change a
' calculation input first call frmResultFalse, then apply the setting, redraw the cycle picture or
' rerun the range checks, and finally call cmdCalc_Click again when gflgCalc is True. Handlers for
' output-only options just flip the check mark and call frmResultFileOut, without clearing results
' or recalculating. Switching to another compressor form closes every open result window, resets
' the shared result array and refrigerant flag, and then hands control to the next form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace RecipW
    Partial Friend Class frmReSepa
        Inherits System.Windows.Forms.Form

        Public Sub mnuDropPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDropPress.Click
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            ' Text fields are reset before the drop-pressure setting changes, so the checks below
            ' work on the fresh values and not on what was typed under the old setting.
            Call frmTxtInitialize()

            ' modDrPresSetting receives the menu item, the pressure text boxes and combos, and the
            ' fields msngPe, msngPc, msngDrPs and msngDrPd; the same fields then feed the range
            ' checks.
            Call modDrPresSetting(mnuDropPress, txtPc, txtPe, cboPc, cboPe, msngPe, msngPc, msngDrPs, msngDrPd)

            '標準モータ範囲外チェック
            Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(VB.Mid(gintInitFile, 2, 1)))
            ' The last argument is the second character of gintInitFile's decimal text: 32 gives
            ' "32", Mid(..., 2, 1) gives "2" and CShort gives 2, and 12 also gives 2. gintInitFile
            ' needs at least two digits, because a one-digit value yields an empty string that
            ' CShort cannot convert. modChkPd gets mstrSeriH and mintCylH, and modChkPs gets
            ' mstrSeriL and mintCylL.
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(VB.Mid(gintInitFile, 2, 1)))

            ' The calculation is rerun through the button handler only when gflgCalc is True;
            ' otherwise nothing is recalculated here.
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End Sub

        ''' <summary>
        ''' The check mark is toggled and lblEdition's visibility is kept equal to it; no results
        ''' are cleared and nothing is recalculated.
        ''' </summary>
        Public Sub mnuEdition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdition.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuEdition.Checked = True Then
                mnuEdition.Checked = False
                lblEdition.Visible = False
            Else
                mnuEdition.Checked = True
                lblEdition.Visible = True
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' This is an output-only option: the check mark flips and frmResultFileOut runs, but
        ''' results are not cleared and the calculation is not rerun.
        ''' </summary>
        Public Sub mnuEv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEv.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuEv.Checked = True Then
                mnuEv.Checked = False
            Else
                mnuEv.Checked = True
            End If

            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' Me.Close raises the form's closing events first. End then stops the whole application at
        ''' once, so no code after this handler runs.
        ''' </summary>
        Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
            Me.Close()
            End
        End Sub
        Public Sub mnuGasCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGasCooler.Click
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete

            With mnuGasCooler
                ' This single-line If flips Checked; the flag below is then set from the new
                ' state.
                If .Checked = True Then .Checked = False Else .Checked = True
            End With

            If mnuGasCooler.Checked = True Then
                ' -1 is the numeric value of True in VB, so the flag holds True or False as -1 or
                ' 0.
                mflgGusCooler = -1
            Else
                mflgGusCooler = 0
            End If

            ' The cycle picture is redrawn from msngShm, msngScm and mflgDXOC, and Refresh
            ' repaints the form before the text boxes are filled.
            Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
            Me.Refresh()
            ' The text boxes are filled after the picture call, so they show msngShm and msngScm
            ' as they stand after it, converted to gstrTempUnit and formatted by RoundFormat with
            ' "Off".
            txtShm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
            txtScm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End Sub
        ''' <summary>
        ''' The version dialog is modal, so the cursor goes back to Default only after the user
        ''' closes it.
        ''' </summary>
        Public Sub mnuHelpVersionInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpVersionInfo.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            My.Forms.CalroLio_Common_frmVersion.ShowDialog()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuInitFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInitFile.Click
            Dim shtPerformanceNum As Short
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            ' gintInitFile is set before the dialog opens; its second digit, 2, is what the range
            ' checks in the other handlers read later.
            gintInitFile = 32
            ' ShowDialog blocks, so Dispose and the file reading below run only after the user
            ' closes the dialog.
            With New frmIniFile
                .ShowDialog()
                .Dispose()
            End With
            ' modInitFileReading receives lblEdition and shtPerformanceNum; the value left in
            ' shtPerformanceNum picks the performance item below.
            Call modInitFileReading(lblEdition, shtPerformanceNum)

            ' Only values 0 to 4 re-select a performance item. Any other value keeps the current
            ' edition. shtPerformanceNum starts at 0 if nothing sets it.
            If shtPerformanceNum = 0 Then
                ' The click handler is called directly with the matching menu item as sender,
                ' because mnuPerformance_Click derives its index from which item the sender is.
                Call mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
            ElseIf shtPerformanceNum = 1 Then
                Call mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
            ElseIf shtPerformanceNum = 2 Then
                Call mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
            ElseIf shtPerformanceNum = 3 Then
                Call mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs())
            ElseIf shtPerformanceNum = 4 Then
                Call mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())
            End If
        End Sub
        Public Sub mnuIntCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIntCooler.Click
            ' This follows the same flow as the gas-cooler handler, but it sets mflgIntCooler
            ' instead of mflgGusCooler.
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete

            With mnuIntCooler
                If .Checked = True Then .Checked = False Else .Checked = True
            End With

            If mnuIntCooler.Checked = True Then
                mflgIntCooler = -1
            Else
                mflgIntCooler = 0
            End If

            Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
            Me.Refresh()
            txtShm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
            txtScm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End Sub

        ''' <summary>
        ''' Unlike the other output toggles, this one also stores "on" or "off" (lower case) in
        ''' mstrJHR before frmResultFileOut runs.
        ''' </summary>
        Public Sub mnuJHRf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJHRf.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuJHRf.Checked = False Then
                mnuJHRf.Checked = True
                mstrJHR = "on"
            Else
                mnuJHRf.Checked = False
                mstrJHR = "off"
            End If

            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' gintInitFile is set to 12 and frmIniFile is shown modally. Unlike the init-file command,
        ''' nothing is read back afterwards, results are not cleared and nothing is recalculated.
        ''' </summary>
        Public Sub mnuManu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManu.Click
            gintInitFile = 12
            With New frmIniFile
                .ShowDialog()
                .Dispose()
            End With
        End Sub
        ''' <summary>
        ''' This is an output-only toggle, like mnuEv: it flips the check mark and calls
        ''' frmResultFileOut.
        ''' </summary>
        Public Sub mnuOilCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOilCon.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuOilCon.Checked = True Then
                mnuOilCon.Checked = False
            Else
                mnuOilCon.Checked = True
            End If

            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' Three oil-cooler items share this handler and behave as a single-choice group.
        ''' </summary>
        Public Sub mnuOilCoolerType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuOilCoolerType_0.Click, _mnuOilCoolerType_1.Click, _mnuOilCoolerType_2.Click
            Dim Index As Short = 0
            ' Index comes from reference identity with each item. A sender that matches none of
            ' them leaves Index at 0, so item 0 ends up checked.
            If eventSender Is _mnuOilCoolerType_0 Then
                Index = 0
            ElseIf eventSender Is _mnuOilCoolerType_1 Then
                Index = 1
            ElseIf eventSender Is _mnuOilCoolerType_2 Then
                Index = 2
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            ' All three items are unchecked first and then one is checked, so exactly one item is
            ' checked afterwards.
            _mnuOilCoolerType_0.Checked = False
            _mnuOilCoolerType_1.Checked = False
            _mnuOilCoolerType_2.Checked = False
            If Index = 0 Then
                _mnuOilCoolerType_0.Checked = True
            ElseIf Index = 1 Then
                _mnuOilCoolerType_1.Checked = True
            ElseIf Index = 2 Then
                _mnuOilCoolerType_2.Checked = True
            End If
            ' frmOilCoolerSetting runs after the check marks are set, so the new choice is already
            ' in place when it runs.
            Call frmOilCoolerSetting()

            ' The redraw, text refresh and optional recalculation match the cooler toggles above.
            Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
            Me.Refresh()
            txtShm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
            txtScm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuOldSeries_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOldSeries.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuOldSeries.Checked = True Then
                mnuOldSeries.Checked = False
            Else
                mnuOldSeries.Checked = True
            End If

            ' Results and text fields are reset only after the check mark flips, so everything
            ' that follows sees the new state.
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            Call frmTxtInitialize()
            ' frmCompSetting runs between the reset and the range checks, so the checks use the
            ' compressor setting that goes with the new state.
            Call frmCompSetting()

            '標準モータ範囲外チェック
            Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(VB.Mid(gintInitFile, 2, 1)))
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(VB.Mid(gintInitFile, 2, 1)))

            ' Speed checks for both sides follow the pressure checks. Each one gets the same
            ' gintInitFile digit, and 0 as the last argument.
            Call modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(VB.Mid(gintInitFile, 2, 1)), 0)
            Call modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(VB.Mid(gintInitFile, 2, 1)), 0)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' This is an output-only toggle: no results are cleared and nothing is recalculated.
        ''' </summary>
        Public Sub mnuOutFormProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOutFormProtect.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuOutFormProtect.Checked = True Then
                mnuOutFormProtect.Checked = False
            Else
                mnuOutFormProtect.Checked = True
            End If

            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        ''' <summary>
        ''' Five performance items share this handler, and mnuInitFile_Click also calls it directly
        ''' with one of them as sender.
        ''' </summary>
        Public Sub mnuPerformance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuPerformance_0.Click, _mnuPerformance_1.Click, _mnuPerformance_2.Click, _mnuPerformance_3.Click, _mnuPerformance_4.Click
            Dim Index As Short = 0
            If eventSender Is _mnuPerformance_0 Then
                Index = 0
            ElseIf eventSender Is _mnuPerformance_1 Then
                Index = 1
            ElseIf eventSender Is _mnuPerformance_2 Then
                Index = 2
            ElseIf eventSender Is _mnuPerformance_3 Then
                Index = 3
            ElseIf eventSender Is _mnuPerformance_4 Then
                Index = 4
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            ' modEditionPerformChng receives all five items, the edition label, the chosen index
            ' and gstrEdition, and it runs after results are cleared.
            Call modEditionPerformChng(_mnuPerformance_0, _mnuPerformance_1, _mnuPerformance_2, _mnuPerformance_3, _mnuPerformance_4, lblEdition, Index, gstrEdition)

            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProtect.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' mnuProtect's checked state is passed to every check below, so the toggle has to
            ' happen before them.
            If mnuProtect.Checked = True Then
                mnuProtect.Checked = False
            Else
                mnuProtect.Checked = True
            End If

            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            Call frmTxtInitialize()

            '標準モータ範囲外チェック
            Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(VB.Mid(gintInitFile, 2, 1)))
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeriL, mintCylL, CShort(VB.Mid(gintInitFile, 2, 1)))

            Call modChkRpm(txtRpmH, mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(VB.Mid(gintInitFile, 2, 1)), 0)
            Call modChkRpm(txtRpmL, mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(VB.Mid(gintInitFile, 2, 1)), 0)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuReCom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReCom.Click
            Dim ii As Integer
            ' The refrigerant flag and the result count are reset, and each result window that is
            ' not Nothing is closed before this form is left.
            gintRefpropFlg = 0
            MFrmDResultCount = 0
            If Not frmDResultInstance Is Nothing Then
                For ii = 0 To frmDResultInstance.Length - 1
                    If Not frmDResultInstance(ii) Is Nothing Then
                        frmDResultInstance(ii).Close()
                    End If
                Next ii
            End If
            ' MFrmDResultCount is 0 here, so ReDim without Preserve leaves a one-element array
            ' whose only slot is Nothing, dropping the old references.
            ReDim frmDResultInstance(MFrmDResultCount)

            ' This form is hidden, the new form is shown, and only then is this form closed, so a
            ' window stays on screen during the switch.
            Call Me.Hide()
            frmReCom_1 = New frmReCom()
            frmReCom_1.Show()
            Me.Close()
        End Sub
        Public Sub mnuRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRef.Click
            Dim strRefGroup As String
            Dim strRef() As String

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete

            With mnuRef
                ' On the unchecking path, RefCboSetting refills cboRef with mnuRef.Checked already
                ' False, and mnuRefprop is enabled again.
                If .Checked = True Then
                    'Ref-propとRef-expert combo
                    .Checked = False
                    Call RefCboSetting(cboRef, mnuRef.Checked)
                    mnuRefprop.Enabled = True
                Else
                    .Checked = True
                    'Ref-expertのみcombo
                    cboRef.Items.Clear()

                    ' ZList returns one tab-separated string, and empty pieces are skipped: "A",
                    ' tab, tab, "B", tab adds only A and B.
                    strRefGroup = gobjRefrigerant.ZList()
                    strRef = strRefGroup.Split(CChar(vbTab))

                    For ii As Integer = 0 To strRef.Length - 1

                        If strRef(ii) = String.Empty Then
                            Continue For
                        Else
                            cboRef.Items.Add(strRef(ii))
                        End If
                    Next ii

                    ' Selecting index 0 needs at least one non-empty entry; with an empty list
                    ' this assignment throws ArgumentOutOfRangeException. mnuRefprop stays
                    ' disabled while this list is in use.
                    cboRef.SelectedIndex = 0
                    mnuRefprop.Enabled = False
                End If
            End With

            ' The selection handler is called explicitly after both branches, so the state that
            ' depends on the refrigerant follows the refilled combo.
            cboRef_SelectedIndexChanged(cboRef, New System.EventArgs())

            ' gintRefpropFlg mirrors the check mark, 1 when checked and 0 when not. Checked is
            ' Boolean, so exactly one of the branches always applies.
            If mnuRef.Checked = True Then
                gintRefpropFlg = 1
            ElseIf mnuRef.Checked = False Then
                gintRefpropFlg = 0
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuResin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuResin.Click
            Dim ii As Integer
            ' This is the same teardown and hand-over as mnuReCom_Click, except that the next form
            ' is frmResin.
            gintRefpropFlg = 0
            MFrmDResultCount = 0
            If Not frmDResultInstance Is Nothing Then
                For ii = 0 To frmDResultInstance.Length - 1
                    If Not frmDResultInstance(ii) Is Nothing Then
                        frmDResultInstance(ii).Close()
                    End If
                Next ii
            End If
            ReDim frmDResultInstance(MFrmDResultCount)

            Call Me.Hide()
            frmResin_1 = New frmResin()
            frmResin_1.Show()
            Me.Close()
        End Sub
        Public Sub mnuRTh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRTh.Click
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If mnuRTh.Checked = True Then
                mnuRTh.Checked = False
            Else
                mnuRTh.Checked = True
            End If

            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
        Public Sub mnuScrew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScrew.Click
            Dim ii As Integer
            ' This is the same teardown as the other form switches, but control passes to
            ' basRECIPW.CallScrew instead of a form created here.
            gintRefpropFlg = 0
            MFrmDResultCount = 0
            If Not frmDResultInstance Is Nothing Then
                For ii = 0 To frmDResultInstance.Length - 1
                    If Not frmDResultInstance(ii) Is Nothing Then
                        frmDResultInstance(ii).Close()
                    End If
                Next ii
            End If
            ReDim frmDResultInstance(MFrmDResultCount)
            ' gblnEdition takes mnuUSIndi's checked state before the hand-off, so the next part
            ' starts with that edition flag.
            If mnuUSIndi.Checked = True Then
                gblnEdition = True
            Else
                gblnEdition = False
            End If
            Call Me.Hide()

            Call basRECIPW.CallScrew()
            Me.Close()
        End Sub
        Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScroll.Click
            ' Only CallScroll is called here: no result windows are closed, no flags are reset and
            ' this form stays open.
            Call basRECIPW.CallScroll()
        End Sub
        Public Sub mnuSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSh.Click
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            ' modShInSetting receives the menu item, txtSh, cboSh, msngSh and msngShIn after
            ' results are cleared; a recalculation follows only when gflgCalc is True.
            Call modShInSetting(mnuSh, txtSh, cboSh, msngSh, msngShIn)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End Sub
        Public Sub mnuSideLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSideLoad.Click
            Call frmResultFalse()  'according to setting change, specialist reason coming from calculation execution data delete
            Call modSideLoadSetting(mnuSideLoad, cboRT, msngCSL, msngTm)
            ' The check mark is set from gsngCSL after modSideLoadSetting runs, not toggled. A
            ' value of 0 or below, for example 0, leaves the item unchecked.
            If gsngCSL > 0 Then
                mnuSideLoad.Checked = True
            Else
                mnuSideLoad.Checked = False
            End If

            ' The redraw, text refresh and optional recalculation match the cooler toggles.
            Call PictureCycleCompound(msngShm, msngScm, mflgDXOC)
            Me.Refresh()
            txtShm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
            txtScm.Text = gobjRar3.RoundFormat(basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
            If gflgCalc = True Then
                Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End Sub
        Public Sub mnuUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuUnit_0.Click, _mnuUnit_1.Click, _mnuUnit_2.Click
            Dim Index As Short = 0
            ' A sender that matches none of the three unit items leaves Index at 0.
            If eventSender Is _mnuUnit_0 Then
                Index = 0
            ElseIf eventSender Is _mnuUnit_1 Then
                Index = 1
            ElseIf eventSender Is _mnuUnit_2 Then
                Index = 2
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' modChngMnUniMark gets the three items, the index and gstrUnitSystem. Both Select
            ' Case blocks below read gstrUnitSystem after this call and after modUnitSystemEntry.
            Call modChngMnUniMark(_mnuUnit_0, _mnuUnit_1, _mnuUnit_2, Index, gstrUnitSystem)
            Call modUnitSystemEntry()

            ' SI and GI show "min-1", and FI shows "rpm"; any other value leaves the label text
            ' unchanged.
            Select Case gstrUnitSystem
                Case "SI"
                    lblURpm.Text = "min-1"
                Case "GI"
                    lblURpm.Text = "min-1"
                Case "FI"
                    lblURpm.Text = "rpm"
            End Select

            ' SI maps to kW, GI to Mcal/h and FI to kBTU/H; any other value keeps the previous
            ' gstrCapaUnit.
            Select Case gstrUnitSystem
                Case "SI"
                    gstrCapaUnit = "kW"
                Case "GI"
                    gstrCapaUnit = "Mcal/h"
                Case "FI"
                    gstrCapaUnit = "kBTU/H"
            End Select

            ' Combo and text settings are applied first, then the displayed values are converted,
            ' and then frmResultFileOut runs. Unlike the handlers that change inputs, this one
            ' does not clear results or recalculate.
            Call mnuUnit_Click_sCmbTxtSetting()
            Call mnuUnit_Click_sTxtValChng()
            Call frmResultFileOut()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Sub
    End Class
End Namespace
