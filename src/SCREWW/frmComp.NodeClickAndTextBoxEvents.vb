' Handles clicks on the two model tree views, the edit events of the form's pressure, temperature
' and indicator text boxes, the REFPROP menu toggle, and the shortcut-rotor visibility rules. A
' click on a node with children locks input until a model is picked, and a click on a leaf loads
' that model into shared globals. The leaf click then re-derives gintFlgPN46, resets the oil
' properties and either recomputes (cycle 1) or re-enables the form (cycle 2). The flag
' mblnFlgCChange is False while the tree handler rewrites the boxes, so the TextChanged handlers
' below do nothing during that time. The REFPROP toggle pushes one setting into four shared
' objects and then recomputes.
Namespace SCREWW
Partial Class frmComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both trees. Index is taken from the sender's Name: 0 for _tvwModel_0 and
    ''' 1 for _tvwModel_1. It stays 0 if the name matches neither.
    ''' </summary>
    Private Sub tvwModel_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles _tvwModel_0.NodeMouseClick, _tvwModel_1.NodeMouseClick
        Dim Index As Short
        Dim strOrgModInfoH As String 'Horizontal Liquid Nodeの元々のシリーズ/機種/タイプ
        Dim strDiamL As String
        Dim strModInfo As String 'Horizontal Liquid Nodeの値
        Dim strModInfoL As String 'vertical Liquid Nodeの値

        Dim objMyTreeView As TreeView
        objMyTreeView = sender

        Index = 0
        Select Case objMyTreeView.Name
            Case "_tvwModel_0"
                Index = 0
            Case "_tvwModel_1"
                Index = 1
        End Select

        ' A root node toggles its own state. An expanded root collapses, gets the closed icon and
        ' ends the handler. A collapsed root expands, gets the open icon and falls through, so the
        ' child-count test below still runs for it.
        If e.Node.Level = 0 Then
            If e.Node.IsExpanded = True Then
                e.Node.SelectedImageKey = cmstrCLOSED
                e.Node.ImageKey = cmstrCLOSED
                e.Node.Collapse()
                Exit Sub
            Else
                e.Node.SelectedImageKey = cmstrOPEN
                e.Node.ImageKey = cmstrOPEN
                e.Node.Expand()
            End If
        End If

        ' Both strings are set before they are passed to GetModelPropertyTreeView in the cycle-1
        ' branch.
        strModInfo = String.Empty
        strModInfoL = String.Empty
        ' A node with children is a group, not a model, so every input area is disabled. In cycle
        ' 2 the opposite tree and Calc are also disabled. This stops the user from picking in the
        ' other tree or calculating until a leaf is chosen here, and the cycle-2 leaf branch below
        ' re-enables them.
        If e.Node.Nodes.Count > 0 Then
            Call frmCompoutCompClick()
            If gintCycle = 2 Then
                Select Case Index
                    Case 0
                        _tvwModel_1.Enabled = False
                    Case 1
                        _tvwModel_0.Enabled = False
                End Select
                cmdCalc.Enabled = False
            End If
        Else
            ' Keeps the text-box TextChanged handlers from reacting while this branch fills the
            ' boxes. It is set back to True after either cycle case, and also when neither case
            ' matches.
            mblnFlgCChange = False
            ' gintCycle - 1 sends cycle 1 to Case 0 and cycle 2 to Case 1. Any other cycle value
            ' runs neither case.
            Select Case gintCycle - 1
                Case 0
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    Call frmCompcboPHTrue()
                    Call frmComptxtPHTempTrue()
                    Call frmComptxtPHPresTrue()
                    strOrgModInfoH = mstrCompModel
                    Call GetModelPropertyTreeView(e.Node, mstrCompSeri, gstrModel_name, mstrCompModel, strModInfo, strModInfoL, mstrCompSpeedReg)

                    ' Example: the previous model is "1290SSC", so the flag becomes 2. The Oilsup
                    ' menu item is unchecked and the new model "1410SSC" does not start with "40",
                    ' so the flag stays 2. Edition characters 11 to 14 are "Pjpn", so it ends at
                    ' 2. With the menu item checked it would end at 1. If neither test matches and
                    ' the flag was already 0, the block is skipped and it stays 0.
                    If strOrgModInfoH = "1290SSC" Or strOrgModInfoH = "1410SSC" Then gintFlgPN46 = 2
                    If Strings.Left(strOrgModInfoH, 2) = "40" Then gintFlgPN46 = 2
                    If gintFlgPN46 > 0 Then
                        gintFlgPN46 = 2
                        If _mnuSpecialB_Oilsup_0.Checked = True Then gintFlgPN46 = 1
                        If Strings.Left(mstrCompModel, 2) = "40" Then gintFlgPN46 = 0
                        ' Mid is 1-based, so this reads characters 11 to 14 of gstrEdition. Any
                        ' value other than the two listed forces the flag to 0, overriding the
                        ' menu check.
                        If Mid(CalroLio.Common.basGlobal.gstrEdition, 11, 4) <> "Pjpn" And Mid(CalroLio.Common.basGlobal.gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0
                    End If

                    ' Both values are reset to -1 right before InitializePropOil. The same
                    ' reset-then-call order appears in the cycle-2 branch and in mnuRefprop_Click.
                    gdblSHoil = -1
                    gdblDoil = -1
                    Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

                    ' Only cycle 1 recomputes straight after a model click. Cycle 2 instead
                    ' re-enables the controls and refreshes the shortcut-rotor state.
                    Call frmCompMainComputing()
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                Case 1
                    ' Saves the previous diameter, low-side diameter and series before the call
                    ' below overwrites the globals of the clicked tree. Index 0 writes the H
                    ' globals and Index 1 writes the L globals. Only gstrSeri is saved, not
                    ' gstrSeriL.
                    mstrDiamMemo = gstrDiam
                    strDiamL = gstrDiamL
                    mstrSeriMemo = gstrSeri

                    Select Case Index
                        Case 0
                            Call GetModelPropertyTreeView(e.Node, gstrSeri, gstrModel_name, gstrDiam, gstrLeng, gstrPort, gstrSpeedRegH)
                        Case 1
                            Call GetModelPropertyTreeView(e.Node, gstrSeriL, gstrModelL_name, gstrDiamL, gstrLengL, gstrPortL, gstrSpeedRegL)
                    End Select

                    If mstrSeriMemo <> "SCV" And mstrSeriMemo <> "UD/G" Then gintFlgPN46 = 2
                    If mstrDiamMemo = "400" Then gintFlgPN46 = 2
                    If strDiamL = "400" Then gintFlgPN46 = 2
                    Select Case Index
                        Case 0
                            ' Re-enables the tree that was disabled when a group node was clicked,
                            ' and Calc is enabled again next.
                            _tvwModel_1.Enabled = True
                        Case 1
                            _tvwModel_0.Enabled = True
                    End Select

                    cmdCalc.Enabled = True
                    ' The boxes are enabled and the indicator labels are filled from gstrModelIndi
                    ' and gstrModelIndiL before frmCompModel runs. The flag decision below runs
                    ' after all of these.
                    Call frmCompboxCompTrue()
                    Call frmCompoutCompClickSepa()

                    lblModelIndiH.Enabled = True
                    lblModelIndiH.Text = gstrModelIndi
                    lblModelIndiL.Enabled = True
                    lblModelIndiL.Text = gstrModelIndiL

                    Call frmCompModel()
                    If gintFlgPN46 > 0 Then
                        gintFlgPN46 = 2
                        If _mnuSpecialB_Oilsup_0.Checked = True Then gintFlgPN46 = 1
                        If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
                        If gstrDiam = "400" Then gintFlgPN46 = 0
                        If gstrDiamL = "400" Then gintFlgPN46 = 0
                        If Mid(CalroLio.Common.basGlobal.gstrEdition, 11, 4) <> "Pjpn" And Mid(CalroLio.Common.basGlobal.gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0
                    End If

                    gdblSHoil = -1
                    gdblDoil = -1
                    Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

                    ' With gintCycle = 2 this call always hides and clears the shortcut-rotor
                    ' controls, whichever edition branch it takes.
                    Call frmViewShortcutRotor()
                    Cursor.Current = System.Windows.Forms.Cursors.Default
            End Select
            ' Restored so that later edits made by the user trigger the change handlers again.
            mblnFlgCChange = True
        End If
    End Sub

    ''' <summary>
    ''' Skipped while mblnFlgCChange is False, meaning during programmatic updates. Otherwise it
    ''' passes to the shared box-change routine, which txtIndiLoL_TextChanged uses as well.
    ''' </summary>
    Private Sub txtIndiLoH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLoH.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmCompboxCompChange()
    End Sub

    Private Sub txtIndiLoH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLoH.Enter
        ' Focus handling is delegated to gobjDelegation, and every text box in this file uses the
        ' same call.
        gobjDelegation.OnGotFocus(txtIndiLoH)
    End Sub

    Private Sub txtIndiLoH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiLoH.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        ' F1 opens help. Both indicator boxes use the ShortutRotor help entry.
        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.ShortutRotor)
        End If

    End Sub

    Private Sub txtIndiLoH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiLoH.KeyPress
        ' Only Enter (13) is acted on. KeyAscii is set to 0, so at EventExitSub the key is
        ' replaced with Chr(0) and marked Handled, which keeps the Enter out of the box. Every
        ' other key is written back unchanged and left unhandled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmCompboxCompKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtIndiLoL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLoL.TextChanged
        ' The same gate and routine as txtIndiLoH_TextChanged.
        If mblnFlgCChange = False Then Exit Sub
        Call frmCompboxCompChange()
    End Sub

    Private Sub txtIndiLoL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLoL.Enter
        gobjDelegation.OnGotFocus(txtIndiLoL)
    End Sub

    Private Sub txtIndiLoL_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiLoL.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.ShortutRotor)
        End If

    End Sub

    Private Sub txtIndiLoL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiLoL.KeyPress
        ' The same Enter handling as txtIndiLoH_KeyPress.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmCompboxCompKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Runs the pressure-change routine, then sets its paired temperature box txtTc and the two
    ''' result labels to "-".
    ''' </summary>
    Private Sub txtPd_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPd.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHPresChange()
        txtTc.Text = "-"
        _lblpm_0.Text = "-"
        _lbltm_0.Text = "-"
    End Sub

    Private Sub txtPd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPd.Enter
        gobjDelegation.OnGotFocus(txtPd)
    End Sub

    Private Sub txtPd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPd.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            ' Each pressure and temperature box opens its own help entry from CheckBox_Renamed.
            Call MsgHelp(CheckBox_Renamed.Pd)
        End If

    End Sub

    Private Sub txtPd_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPd.KeyPress
        ' Enter runs the pressure key-press routine; the txtPs box uses this routine too.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHPresKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' The same as txtPd_TextChanged, except that the paired box cleared here is txtTe.
    ''' </summary>
    Private Sub txtPs_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPs.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHPresChange()
        txtTe.Text = "-"
        _lblpm_0.Text = "-"
        _lbltm_0.Text = "-"
    End Sub

    Private Sub txtPs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPs.Enter
        gobjDelegation.OnGotFocus(txtPs)
    End Sub

    Private Sub txtPs_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPs.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Ps)
        End If

    End Sub

    Private Sub txtPs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPs.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHPresKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' txtSc, txtScm, txtSh and txtShm only run the temperature-change routine. None of them clears
    ''' another box or the result labels.
    ''' </summary>
    Private Sub txtSc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
    End Sub

    Private Sub txtSc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Enter
        gobjDelegation.OnGotFocus(txtSc)
    End Sub

    Private Sub txtSc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSc.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Sc)
        End If

    End Sub

    Private Sub txtSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSc.KeyPress
        ' Enter in any temperature box runs the same temperature key-press routine.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtScm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
    End Sub

    Private Sub txtScm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Enter
        gobjDelegation.OnGotFocus(txtScm)
    End Sub

    Private Sub txtScm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtScm.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Scm)
        End If

    End Sub

    Private Sub txtScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtScm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtSh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
    End Sub

    Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
        gobjDelegation.OnGotFocus(txtSh)
    End Sub

    Private Sub txtSh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSh.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Sh)
        End If

    End Sub

    Private Sub txtSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSh.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub txtShm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
    End Sub

    Private Sub txtShm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Enter
        gobjDelegation.OnGotFocus(txtShm)
    End Sub

    Private Sub txtShm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtShm.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Shm)
        End If

    End Sub

    Private Sub txtShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtShm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Runs the temperature-change routine, then sets its paired pressure box txtPd and the result
    ''' labels to "-". It mirrors txtPd_TextChanged.
    ''' </summary>
    Private Sub txtTc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
        txtPd.Text = "-"
        _lblpm_0.Text = "-"
        _lbltm_0.Text = "-"
    End Sub

    Private Sub txtTc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Enter
        gobjDelegation.OnGotFocus(txtTc)
    End Sub

    Private Sub txtTc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTc.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Tc)
        End If

    End Sub

    Private Sub txtTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Runs the temperature-change routine and sets txtPs and the result labels to "-". It mirrors
    ''' txtPs_TextChanged.
    ''' </summary>
    Private Sub txtTe_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        Call frmComptxtPHTempChange()
        txtPs.Text = "-"
        _lblpm_0.Text = "-"
        _lbltm_0.Text = "-"
    End Sub

    Private Sub txtTe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Enter
        gobjDelegation.OnGotFocus(txtTe)
    End Sub

    Private Sub txtTe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTe.KeyDown
        Dim intKeyCode As Short = eventArgs.KeyCode
        Dim intShift As Short = eventArgs.KeyData \ &H10000

        If intKeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(CheckBox_Renamed.Te)
        End If

    End Sub

    Private Sub txtTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> 13 Then GoTo EventExitSub

        KeyAscii = 0
        Call frmComptxtPHTempKeyPress()

EventExitSub:
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

#Region "Form内独自処理-----------------------------------------------------------------------------------------------以下、Form内独自処理"
    ''' <summary>
    ''' Disables the oil-separator check box, the menus, printing, results, the box group, the PH
    ''' combo, and the temperature and pressure boxes. It is called when a group node is clicked, so
    ''' nothing can be edited until a model is chosen.
    ''' </summary>
    Private Sub frmCompoutCompClick()
        chkOilSeparator.Enabled = False
        Call frmCompMenuFalse()
        Call frmCompPrintFalse()
        Call frmCompResultFalse()
        Call frmCompboxCompFalse()
        Call frmCompcboPHFalse()
        Call frmComptxtPHTempFalse()
        Call frmComptxtPHPresFalse()
    End Sub

    ''' <summary>
    ''' Enables both model trees again.
    ''' </summary>
    Private Sub frmCompoutCompTrue()
        _tvwModel_0.Enabled = True
        _tvwModel_1.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts only in cycle 1 with refrigerant "AMMONIA" and a diameter other than "1290SSC" or
    ''' "1410SSC". Otherwise it leaves the injection-stop flag and the menu check unchanged.
    ''' Initialize1stOilInj_Stop is called separately for the global and for the menu check.
    ''' </summary>
    Private Sub frmComp1stOilInj()
        If gintCycle <> 1 Then Exit Sub
        If gstrRef <> "AMMONIA" Then Exit Sub
        If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then Exit Sub

        gblnFlgInjStopL = Initialize1stOilInj_Stop()
        mnuInjStopL.Checked = Initialize1stOilInj_Stop()
    End Sub

    Sub frmShortcutRotor()

    End Sub

    Sub frmViewShortcutRotor()
        ' The check box is shown only when edition characters 16 to 19 are "Umyk", the cycle is 1,
        ' the refrigerant is R404A or R507A, and the diameter is 1290SSC or 1410SSC. That path
        ' sets only the check box's visibility and gblnFlgShortcutRotorVisible. Every other path
        ' hides the check box, combo and label, unchecks the box, clears both rotor flags and sets
        ' gstrFlgCutRatioL to 0. With a matching edition and a cycle other than 1 or 2, nothing
        ' changes.
        If Mid(CalroLio.Common.basGlobal.gstrEdition, 16, 4) = "Umyk" Then
            Dim strRef As String
            Dim strDiam As String

            If gintCycle = 1 Then
                '--------------------------------------
                strRef = gstrRef
                Select Case strRef
                    Case "R404A", "R507A"
                        strDiam = gstrDiam
                        Select Case strDiam
                            Case "1290SSC", "1410SSC"
                                _chkShortcutRotor_1.Visible = True
                                gblnFlgShortcutRotorVisible = True
                            Case Else
                                _chkShortcutRotor_1.Visible = False
                                _chkShortcutRotor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
                                gblnFlgShortcutRotorVisible = False
                                gblnFlgShortCutRotor = False
                                _cboShortcutRotor_1.Visible = False
                                _lblShortCutRotor_1.Visible = False
                                gstrFlgCutRatioL = 0
                        End Select
                    Case Else
                        _chkShortcutRotor_1.Visible = False
                        gblnFlgShortcutRotorVisible = False
                        gblnFlgShortCutRotor = False
                        _chkShortcutRotor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
                        _cboShortcutRotor_1.Visible = False
                        _lblShortCutRotor_1.Visible = False
                        gstrFlgCutRatioL = 0
                End Select
            ElseIf gintCycle = 2 Then
                _chkShortcutRotor_1.Visible = False
                _chkShortcutRotor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
                gblnFlgShortcutRotorVisible = False
                gblnFlgShortCutRotor = False
                _cboShortcutRotor_1.Visible = False
                _lblShortCutRotor_1.Visible = False
                gstrFlgCutRatioL = 0
            End If

        Else
            _chkShortcutRotor_1.Visible = False
            _chkShortcutRotor_1.CheckState = System.Windows.Forms.CheckState.Unchecked
            gblnFlgShortcutRotorVisible = False
            gblnFlgShortCutRotor = False
            _cboShortcutRotor_1.Visible = False
            _lblShortCutRotor_1.Visible = False
            gstrFlgCutRatioL = 0
        End If
    End Sub

    Sub frmReturnShortcutRotor()

    End Sub

#End Region

#Region "Form内独自処理(Clickイベント)------------------------------------------------------------------以下、Form内独自処理-Clickイベント"
    ''' <summary>
    ''' Toggles REFPROP mode based on the menu's current check state. mblnFlgCLoad is True for the
    ''' whole switch and is cleared before the recompute at the end.
    ''' </summary>
    Public Sub mnuRefprop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefprop.Click
        Dim aryZList() As String
        Dim strRefpropList As String
        Dim i As Integer

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        mblnFlgCLoad = True

        If mnuRefprop.Checked = False Then
            ' The version dialog is modal, so gintRefpropVer is read only after it closes. Both
            ' FlgRefprop and the version are copied from gobjRefrigerant into the three gobjRas
            ' objects, so all four hold the same setting.
            frmRefpropVer.ShowDialog()
            With gobjRefrigerant
                .FlgRefprop = True
                gobjRas_Per.FlgRefprop = .FlgRefprop
                gobjRas_Limit.FlgRefprop = .FlgRefprop
                gobjRas_Prop.FlgRefprop = .FlgRefprop
            End With
            With gobjRefrigerant
                .intRefpropVer = gintRefpropVer
                gobjRas_Per.intRefpropVer = .intRefpropVer
                gobjRas_Limit.intRefpropVer = .intRefpropVer
                gobjRas_Prop.intRefpropVer = .intRefpropVer
            End With
            mnuRef.Enabled = False
            mnuRefpropB.Enabled = True
            mnuRefprop.Checked = True

            ' The net effect is that gblnFlgRefRef becomes False.
            If gblnFlgRefRef = True Then gblnFlgRefRef = False

            gstrRef = InitializeRef()
            cboRef.Items.Clear()

            With gobjRefrigerant
                ' ZList returns names joined by tabs. Empty pieces from the split, such as one
                ' after a trailing tab, are skipped, so "A<tab>B<tab>" adds only A and B.
                strRefpropList = gobjRefrigerant.ZList()
                aryZList = strRefpropList.Split(vbTab)
                For i = 0 To aryZList.Length - 1
                    If aryZList(i) = String.Empty Then Continue For
                    cboRef.Items.Add(aryZList(i))
                Next
                ' InitializeRef is called again here to find the list index, apart from the call
                ' that set gstrRef.
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef, enmRef)
            End With

            ' A cyan combo marks REFPROP mode, and the turn-off path below sets it back to white.
            cboRef.BackColor = Color.Cyan

            gdblSHoil = -1
            gdblDoil = -1
            Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

            Call MsgNote(MsgStock.RefpropReady)

        ElseIf mnuRefprop.Checked = True Then
            ' Turning off clears FlgRefprop in all four objects, but the stored intRefpropVer
            ' values are left as they were.
            With gobjRefrigerant
                .FlgRefprop = False
                gobjRas_Per.FlgRefprop = .FlgRefprop
                gobjRas_Limit.FlgRefprop = .FlgRefprop
                gobjRas_Prop.FlgRefprop = .FlgRefprop
            End With

            mnuRef.Enabled = True
            mnuRefpropB.Enabled = False
            ' The secondary REFPROP item is unchecked as well as disabled, and mnuSL is enabled
            ' again. NullRefClear then receives the menu item and the combo.
            mnuRefpropB.Checked = False
            mnuSL.Enabled = True

            Call MsgNote(MsgStock.DefpropReady)
            Call NullRefClear(mnuRefprop, cboRef)

            cboRef.BackColor = Color.White
        End If

        ' Clearing the flag before Refresh and frmCompMainComputing means the recompute runs with
        ' mblnFlgCLoad False.
        mblnFlgCLoad = False
        Me.Refresh()
        Call frmCompMainComputing()

        ' gintRefpropFlg follows the menu state after the toggle: 2 when REFPROP is on, 0 when it
        ' is off.
        If mnuRefprop.Checked = True Then
            gintRefpropFlg = 2
        ElseIf mnuRefprop.Checked = False Then
            gintRefpropFlg = 0
        End If

        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

End Class
End Namespace
