' Handles the menu commands of the recip calculation form: toggles and radio groups for output
' options, units, refrigerant source, oil cooler and performance edition, plus commands that
' switch to other compressor forms. Most handlers follow the same pattern: show a wait cursor,
' clear the selection and result areas with frmSelectFalse and frmResultFalse, apply the new
' setting, then call cmdCalc_Click again when gflgCalc is True. The output toggles instead call
' frmResultFileOut. In select-model mode they first parse cboSelectModel into mstrSeri, mintCyl
' and msngRpm, and afterwards put back the "Select" and 0 placeholders. The form-switch handlers
' close every window in frmDResultInstance, hide this form, open the next one and then close this
' form.
Imports CalroLio.Common
Imports CalroLio.UNIT

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "Event control fucntion"
    '''<summary>
    '''Proc of mnuManu_Clcik event.Open the manual window.
    '''</summary>
    Public Sub mnuManu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManu.Click
        ' Set before the dialog opens. The protect checks below pass the second character of this
        ' value's text as a Short, so 11 gives 1.
        gintInitFile = 11
        Dim frmIniFiledlg As New frmIniFile
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly once the modal call returns.
        frmIniFiledlg.ShowDialog()
        frmIniFiledlg.Dispose()
    End Sub

    '''<summary>
    '''Proc of mnuOilCon_Clcik event.Toggle the check and output the result.
    '''</summary>
    Public Sub mnuOilCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOilCon.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The check is flipped before any output is written, so frmResultFileOut sees the new
        ' state.
        If mnuOilCon.Checked = True Then
            mnuOilCon.Checked = False
        Else
            mnuOilCon.Checked = True
        End If

        If mnuSelectModel.Checked = True Then
            Dim tmpStr As String
            tmpStr = cboSelectModel.Text
            modSelModelString(tmpStr, mstrSeri, mintCyl, msngRpm)
            ' The text "Select" or a cylinder count of 0 means no usable model was parsed. The
            ' cursor is reset before leaving because the normal reset at the end is skipped.
            If (mstrSeri = "Select" Or mintCyl = 0) Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            frmResultFileOut()
            ' The placeholders are restored after output, so select-model mode still treats the
            ' model as unchosen.
            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '''<summary>
    '''Proc of mnuOilCoolerType_Clcik event.Setting the OilCoolerType.
    '''</summary>
    Public Sub mnuOilCoolerType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuOilCoolerType_0.Click, _mnuOilCoolerType_1.Click, _mnuOilCoolerType_2.Click
        Dim Index As Short = 0
        ' Starts as the first item, so tmpMenu is never Nothing even if the sender matches none of
        ' the three.
        Dim tmpMenu As System.Windows.Forms.ToolStripMenuItem = _mnuOilCoolerType_0

        If eventSender Is _mnuOilCoolerType_0 Then
            Index = 0
            tmpMenu = _mnuOilCoolerType_0
        ElseIf eventSender Is _mnuOilCoolerType_1 Then
            Index = 1
            tmpMenu = _mnuOilCoolerType_1
        ElseIf eventSender Is _mnuOilCoolerType_2 Then
            Index = 2
            tmpMenu = _mnuOilCoolerType_2
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        frmSelectFalse()
        frmResultFalse()

        ' All three are cleared and then only the clicked one is checked, which makes the group
        ' act like radio buttons.
        _mnuOilCoolerType_0.Checked = False
        _mnuOilCoolerType_1.Checked = False
        _mnuOilCoolerType_2.Checked = False

        tmpMenu.Checked = True

        ' Runs after the check marks change, so the oil cooler setup reads the new choice.
        frmOilCoolerSetting()

        PictureCycleCompound(msngShm, msngScm, mflgDXOC)

        ' The form is repainted before the text boxes are refilled with the msngShm and msngScm
        ' values left by PictureCycleCompound.
        Refresh()
        ' The stored value is converted into the current temperature unit first, then formatted
        ' for display in that unit with the "Off" option.
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
        txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)

        ' The result is recalculated only when gflgCalc is True. Otherwise the cleared result
        ' areas stay empty.
        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnuOldSeries_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOldSeries.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Flipped first, so frmCompSetting and the protect checks below work with the new series
        ' choice.
        If mnuOldSeries.Checked = True Then
            mnuOldSeries.Checked = False
        Else
            mnuOldSeries.Checked = True
        End If

        ' The order is: clear the selection and results, reset the text fields, then rebuild the
        ' compressor settings.
        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()
        frmCompSetting()

        ' The pressure and rpm protect checks run only outside select-model mode. Each passes the
        ' second character of gintInitFile's text as a Short.
        If mnuSelectModel.Checked = False Then
            ' Suction Pressure Protect
            modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), _
                     Trim(cboTc.Text), msngPc, msngTc, msngDrPd, _
                     mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

            ' Discharge Pressure Protect
            modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), _
                     Trim(cboTe.Text), msngPe, msngTe, msngDrPs, _
                     mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

            ' Rpm Protect
            modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(gintInitFile, 2, 1)), 0)

            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnuOutFormProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOutFormProtect.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If mnuOutFormProtect.Checked = True Then
            mnuOutFormProtect.Checked = False
        Else
            mnuOutFormProtect.Checked = True
        End If

        If mnuSelectModel.Checked = True Then
            Dim tmpStr As String
            tmpStr = cboSelectModel.Text
            modSelModelString(tmpStr, mstrSeri, mintCyl, msngRpm)
            If (mstrSeri = "Select" Or mintCyl = 0) Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            frmResultFileOut()

            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '''<summary>
    '''Proc of mnuPerformance_Click event.
    '''Change the performance setting according to the unit setting.
    '''</summary>
    Public Sub mnuPerformance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuPerformance_0.Click, _mnuPerformance_1.Click, _mnuPerformance_2.Click, _mnuPerformance_3.Click, _mnuPerformance_4.Click
        ' Maps the clicked item to 0 to 4. If no item matches, Index stays 0.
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

        frmSelectFalse()
        frmResultFalse()

        ' Receives all five items together with the index, so it can set the marks, lblEdition and
        ' gstrEdition for the whole group in one call.
        modEditionPerformChng(_mnuPerformance_0, _mnuPerformance_1, _mnuPerformance_2, _
                              _mnuPerformance_3, _mnuPerformance_4, lblEdition, Index, gstrEdition)

        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnuProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProtect.Click

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Flipped before the protect checks, which are given mnuProtect and so see the new check
        ' state.
        If mnuProtect.Checked = True Then
            mnuProtect.Checked = False
        Else
            mnuProtect.Checked = True
        End If

        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()

        ' This recheck matches mnuOldSeries_Click. In select-model mode the checks and the
        ' recalculation are skipped.
        If mnuSelectModel.Checked = False Then
            ' Suction Pressure Protect
            modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), _
                     Trim(cboTc.Text), msngPc, msngTc, msngDrPd, _
                     mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

            ' Discharge Pressure Protect
            modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), _
                     Trim(cboTe.Text), msngPe, msngTe, msngDrPs, _
                     mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))

            ' Rpm Protect
            modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(gintInitFile, 2, 1)), 0)

            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '''<summary>
    '''Proc of mnuRef_Click event.Changes the items of cboRef.
    '''</summary>
    Public Sub mnuRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRef.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        frmSelectFalse()
        frmResultFalse()

        If mnuRef.Checked = True Then

            ' Unchecking rebuilds cboRef through RefCboSetting and turns mnuRefprop back on.
            mnuRef.Checked = False
            'When DX is not added.
            RefCboSetting(cboRef, mnuRef.Checked)

            mnuRefprop.Enabled = True

        Else

            ' Checking replaces the combo's list with the entries of gobjRefrigerant.ZList and
            ' turns mnuRefprop off.
            mnuRef.Checked = True

            cboRef.Items.Clear()
            Dim tmpZList As String
            Dim tmpZLists() As String
            tmpZList = gobjRefrigerant.ZList
            ' ZList is tab-separated. Empty pieces, from leading, trailing or doubled tabs, are
            ' skipped, so only named entries are added.
            tmpZLists = tmpZList.Split(vbTab)
            Dim i As Integer
            For i = 0 To tmpZLists.Length - 1
                If tmpZLists(i) = String.Empty Then
                    Continue For
                Else
                    cboRef.Items.Add(tmpZLists(i))
                End If
            Next
            ' The first entry added is selected.
            cboRef.SelectedIndex = 0

            mnuRefprop.Enabled = False

        End If

        ' Called directly, so the dependent refrigerant settings update on both branches, even
        ' when the selected index did not change.
        cboRef_SelectedIndexChanged(cboRef, New System.EventArgs)

        ' gintRefpropFlg mirrors the new check state: 1 when checked, 0 when not.
        If mnuRef.Checked = True Then
            gintRefpropFlg = 1
        ElseIf mnuRef.Checked = False Then
            gintRefpropFlg = 0
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Public Sub mnuReSepa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReSepa.Click

        ' Cleared before leaving, so the next form starts with the flag at 0.
        gintRefpropFlg = 0

        ' The counter is zeroed first because the ReDim below uses it as the upper bound.
        MFrmDResultCount = 0
        If Not frmDResultInstance Is Nothing Then
            Dim i As Integer
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If
        ' With the bound at 0, this leaves a one-element array whose slot is Nothing.
        ReDim frmDResultInstance(MFrmDResultCount)

        ' This form is hidden before the new form is shown, and closed only after the new form is
        ' open.
        Me.Hide()
        frmReSepa_1 = New frmReSepa
        frmReSepa_1.Show()

        Me.Close()
    End Sub
    '''<summary>
    '''Proc of mnuResin_Click event.Close the result windows and switch to the Resin window.
    '''</summary>
    Public Sub mnuResin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuResin.Click

        ' This is the same teardown as mnuReSepa_Click: the flag is reset and every open result
        ' window is closed.
        gintRefpropFlg = 0

        MFrmDResultCount = 0
        If Not frmDResultInstance Is Nothing Then
            Dim i As Integer
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If

        ' Leaves a one-element array with a Nothing slot for the next form.
        ReDim frmDResultInstance(MFrmDResultCount)

        Me.Hide()
        frmResin_1 = New frmResin
        frmResin_1.Show()

        Me.Close()
    End Sub

    Public Sub mnuRSTrq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRsTrq.Click
        ' For these five series the command does nothing. The message is shown only when
        ' gblnFlgRetrieve is True.
        If mstrSeri = "SF" Or mstrSeri = "SFW" Or mstrSeri = "SFX" Or mstrSeri = "A" Or mstrSeri = "B" Then
            If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 206), MsgBoxStyle.OkOnly, "RECIPW")
            End If
            Exit Sub
        End If

        ' Each checked unit item overwrites gstrUnitSystem in turn. If more than one were checked,
        ' the last test, FI, would win.
        If _mnuUnit_0.Checked = True Then
            gstrUnitSystem = "SI"
        End If

        If _mnuUnit_1.Checked = True Then
            gstrUnitSystem = "GI"
        End If

        If _mnuUnit_2.Checked = True Then
            gstrUnitSystem = "FI"
        End If

        ' The temperature unit is read from the combo text, trimmed, before the results are
        ' cleared.
        gstrTcUnit = Trim(cboTc.Text)

        frmResultFalse()
        frmTxtInitialize()

        msngRpm = Str(CDbl(txtRpm.Text))

        ' mflgBooster is cleared when _mnuValve_1 is checked and set to True otherwise.
        If _mnuValve_1.Checked = True Then
            mflgBooster = 0
        Else
            mflgBooster = True
        End If

        ' Keep this order: frmReplaceArray, then gobjRar1.CompNidan on Inouts, then
        ' frmReplaceValue. The globals below are copied after frmReplaceValue, so they hold the
        ' values it leaves.
        frmReplaceArray()
        'Calling subroutine
        gobjRar1.CompNidan(Inouts)
        frmReplaceValue()

        ' These globals are filled just before ShowDialog, so the frmRstrq dialog sees this form's
        ' current model, conditions and results.
        gstrModelName = mstrModel
        gstrRef = mstrRef
        gstrSeri = mstrSeri
        gintCyl = mintCyl
        gsngTc = msngTc
        gsngTe = msngTe
        gsngRpm = msngRpm
        gsngKw = msngKw
        gsngGD2 = msngGD2

        My.Forms.frmRstrq.ShowDialog()
    End Sub
    '''<summary>
    '''Proc of mnuRTh_Click event.Print out the result from this window.
    '''</summary>
    Public Sub mnuRTh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRTh.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' This is the same toggle-then-output sequence as mnuOilCon_Click.
        If mnuRTh.Checked = True Then
            mnuRTh.Checked = False
        Else
            mnuRTh.Checked = True
        End If

        ' Like the other output toggles, this parses the selected model first.
        If mnuSelectModel.Checked = True Then
            Dim tmpStr As String
            tmpStr = cboSelectModel.Text
            modSelModelString(tmpStr, mstrSeri, mintCyl, msngRpm)
            If (mstrSeri = "Select" Or mintCyl = 0) Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            frmResultFileOut()

            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '''<summary>
    '''Proc of mnuScrew_Click event.Change the form from Recip to Screw.
    '''</summary>
    Public Sub mnuScrew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScrew.Click

        ' This is the same teardown as the other form switches. The result array ends as a single
        ' Nothing slot.
        gintRefpropFlg = 0

        MFrmDResultCount = 0
        If Not frmDResultInstance Is Nothing Then
            Dim i As Integer
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If

        ReDim frmDResultInstance(MFrmDResultCount)

        ' gblnEdition is set from mnuUSIndi before CallScrew runs.
        If mnuUSIndi.Checked = True Then
            gblnEdition = True
        Else
            gblnEdition = False
        End If

        ' Hidden first. Close runs only after CallScrew returns.
        Me.Hide()
        CallScrew()

        Me.Close()
    End Sub

    Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScroll.Click
        ' Unlike the other switches, this closes no result windows and keeps this form open.
        CallScroll()
    End Sub
    '''<summary>
    '''Proc of mnuSelectModel_Click event.Setting the Select Model.
    '''</summary>
    Public Sub mnuSelectModel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectModel.Click

        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()

        ' Turning select-model mode on disables calculation, swaps the compressor frame for the
        ' select frame and puts the model placeholders back.
        If mnuSelectModel.Checked = False Then

            ' Clearing gflgCalc stops the other handlers from recalculating automatically while
            ' select mode is active.
            gflgCalc = False
            mnuCbtn.Enabled = False
            mnuCalc.Enabled = False

            fraSelect.Visible = True
            fraComp.Visible = False

            ' Required capacity starts at 0, in the same unit as cboRT.
            txtRequiredRT.Text = "0"
            cboRequiredRT.Text = cboRT.Text

            mstrSeri = "Select"
            mintCyl = 0

            lblSelectModel.Enabled = False
            cboSelectModel.Enabled = False
            mnuSelectModel.Checked = True
        Else
            ' When select mode is already on, the work is handed to btnSelect_Click with
            ' _btnSelect_1 as the sender.
            btnSelect_Click(_btnSelect_1, New System.EventArgs())
        End If

        ' If focus was on a compressor-side control, it moves to the required capacity box.
        ' Otherwise it goes to the refrigerant combo.
        If cboSeri.Focused = True Or cboCyl.Focused = True Or _
           txtRpm.Focused = True Or cboLoad.Focused = True Or _
           cmdCalc.Focused = True Then

            txtRequiredRT.Focus()
            txtRequiredRT.SelectAll()
        Else
            cboRef.Focus()
            cboRef.SelectAll()
        End If

    End Sub
    '''<summary>
    '''Proc of mnuSh_Click event.Set the Sh.
    '''</summary>
    Public Sub mnuSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSh.Click

        frmSelectFalse()
        frmResultFalse()

        ' Given the menu, the text box, the combo and both stored values, so it can update them
        ' together.
        modShInSetting(mnuSh, txtSh, cboSh, msngSh, msngShIn)

        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
    End Sub
    '''<summary>
    '''Proc of mnuSideLoad_Click event.
    '''Set the side load.
    '''Change the checked property of mnuSideLoad.
    '''</summary>
    Public Sub mnuSideLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSideLoad.Click
        frmSelectFalse()
        frmResultFalse()

        ' Given the capacity combo, msngCSL and msngTm to update.
        modSideLoadSetting(mnuSideLoad, cboRT, msngCSL, msngTm)

        ' The check mark follows gsngCSL after the call. A value of 0 or less leaves it unchecked.
        If gsngCSL > 0 Then
            mnuSideLoad.Checked = True
        Else
            mnuSideLoad.Checked = False
        End If

        ' The cycle picture and the stored values are redrawn the same way as in
        ' mnuOilCoolerType_Click.
        PictureCycleCompound(msngShm, msngScm, mflgDXOC)

        Refresh()
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
        txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)

        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
    End Sub
#End Region
#Region "Menu conrtol function"
    '''<summary>
    '''Proc of mnuUnit_Click event.Unit system changer.
    '''evertSender variable is used fot controle.
    '''</summary>
    Public Sub mnuUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuUnit_0.Click, _mnuUnit_1.Click, _mnuUnit_2.Click
        Dim Index As Short = 0
        Dim tmpStr As String

        ' Maps the clicked item to 0 to 2. If no item matches, Index stays 0.
        If eventSender Is _mnuUnit_0 Then
            Index = 0
        ElseIf eventSender Is _mnuUnit_1 Then
            Index = 1
        ElseIf eventSender Is _mnuUnit_2 Then
            Index = 2
        End If
        ' Passed by reference to the two helpers below and reused for the model text afterward.
        tmpStr = String.Empty

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Proc below were devide by Module
        modChngMnUniMark(_mnuUnit_0, _mnuUnit_1, _mnuUnit_2, Index, gstrUnitSystem)

        ' Change unit system
        UNIT.modUnitSystemEntry()

        ' Setting Rpm Label
        Select Case gstrUnitSystem
            ' SI and GI both show min-1. FI shows rpm.
            Case "SI"
                lblURpm.Text = "min-1"
            Case "GI"
                lblURpm.Text = "min-1"
            Case "FI"
                lblURpm.Text = "rpm"
        End Select

        ' Setting Capacity Unit
        Select Case gstrUnitSystem
            ' gstrCapaUnit is set here so the combo setup below can copy it into cboRT and
            ' cboRequiredRT.
            Case "SI"
                gstrCapaUnit = "kW"
            Case "GI"
                gstrCapaUnit = "Mcal/h"
            Case "FI"
                gstrCapaUnit = "kBTU/H"
        End Select

        ' Must run after gstrCapaUnit is set above, since it copies the current unit globals into
        ' the combos.
        mnuUnit_Click_sCmbTxtSetting(tmpStr)

        ' Runs after the combos are relabelled.
        mnuUnit_Click_sTxtValChng(tmpStr)

        ' The same select-model parse, output and reset as in the other output toggles.
        If mnuSelectModel.Checked = True Then
            tmpStr = cboSelectModel.Text
            modSelModelString(tmpStr, mstrSeri, mintCyl, msngRpm)
            If (mstrSeri = "Select" Or mintCyl = 0) Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            frmResultFileOut()

            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '''<summary>
    '''This proc was deviede by cmbCSL_Click
    '''</summary>
    '''<remarks></remarks>
    Public Sub mnuUnit_Click_sCmbTxtSetting(ByRef tmpStr As String)
        ' Copies the current unit strings into every temperature, pressure, capacity and power
        ' combo. The tmpStr argument is not used.
        cboTc.Text = gstrTempUnit
        cboTm.Text = gstrTempUnit
        cboTe.Text = gstrTempUnit
        cboSh.Text = gstrTempUnit
        cboShm.Text = gstrTempUnit
        cboScm.Text = gstrTempUnit
        cboSc.Text = gstrTempUnit
        cboPc.Text = gstrPresUnit
        cboPm.Text = gstrPresUnit
        cboPe.Text = gstrPresUnit
        cboRT.Text = gstrCapaUnit
        cboKW.Text = gstrPowerUnit
        cboRequiredRT.Text = gstrCapaUnit
    End Sub


#End Region



End Class
End Namespace
