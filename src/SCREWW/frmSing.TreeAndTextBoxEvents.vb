' Event handlers for the single-stage screw window: the model tree, the temperature and pressure
' text boxes, several menu items, the shortcut-rotor controls and the project save and update
' events. Clicking a leaf node in tvwModel loads that model's properties into shared global
' fields, resets the oil properties, enables the input controls and runs frmSingMainComputing. The
' TextChanged handlers only recompute while mblnFlgSChange is True, and the node loader clears
' that flag while it writes values, so its own writes trigger no recomputation. mblnFlgSLoad works
' the same way for the shortcut-rotor combo while mnuRefpropB_Click rebuilds the refrigerant list.
' The project handlers copy the current form state into a string array before handing it to
' basProjectFile.
Namespace SCREWW
Partial Friend Class frmSing
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shows the version dialog modally with a wait cursor, and restores the default cursor once
	''' the dialog closes.
	''' </summary>
	Public Sub mnuVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVersion.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        My.Forms.CalroLio_Common_frmVersion.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Shows frmAnyVi modally, then repaints and reruns frmSingMainComputing so the results reflect
	''' whatever that dialog changed.
	''' </summary>
	Public Sub mnuVi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVi.Click
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
        'Unit
        frmAnyVi.ShowDialog()
        
		Refresh()
		frmSingMainComputing()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub


	''' <summary>
	''' Puts the closed image on the collapsed node and clears the selection, so no node stays
	''' highlighted after collapsing.
	''' </summary>
	Private Sub tvwModel_AfterCollapse(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvwModel.AfterCollapse
		Dim objNode As TreeNode = e.Node
        objNode.ImageKey = cmstrCLOSED
		CType(sender, TreeView).SelectedNode = Nothing

	End Sub
	
	Private Sub tvwModel_AfterExpand(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvwModel.AfterExpand
		Dim objNode As TreeNode = e.Node
        objNode.ImageKey = cmstrOPEN

	End Sub

	Private Sub tvwModel_KeyDown(sender As Object, e As KeyEventArgs) Handles tvwModel.KeyDown
		
		Select Case e.KeyCode
			
			Case Keys.F1
				'Quest F1 - Help
				MsgHelp(50)

			Case Keys.F5
                ' F5 goes on only when characters 16 to 19 of gstrEdition equal this literal; any
                ' other edition ignores the key.
                If Mid(gstrEdition, 16, 4) <> "Umyk" Then Exit Sub
				' The password dialog opens only while at least one of the two option menus is
				' hidden; once both are visible, F5 does nothing.
				If mnuOptiB.Visible = False Or mnuOptiC.Visible = False Then
					
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    frmPassword.ShowDialog()
					
					Refresh()
					frmSingMainComputing()
					
					System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				End If
				
		End Select

	End Sub
	
	Private Sub tvwModel_MouseDown(sender As Object, e As  System.Windows.Forms.MouseEventArgs) Handles tvwModel.MouseDown
		
		'MOUSE右ボタン
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			'Quest F1 - Help
			MsgHelp(50)
		End If
		
	End Sub
	
	''' <summary>
	''' Level-0 nodes toggle on click. Collapsing exits at once, while expanding falls through to
	''' the checks below. Clicking a collapsed root that has children expands it and then disables
	''' the outputs, because Nodes.Count &gt; 0. A childless root is expanded and then loaded like a
	''' leaf.
	''' </summary>
	Private Sub tvwModel_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwModel.NodeMouseClick
        Dim objNode As TreeNode
		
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
		
		If e.Node.Nodes.Count > 0 Then
			' A node with children is a group, not a model, so the result and input controls are
			' disabled until a leaf is chosen.
			frmSingoutCompFalse()
		Else
			
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			
			' Suppresses every TextChanged handler in this file while model values are written
			' into the controls. The flag is set back to True only after frmSingMainComputing has
			' run.
			mblnFlgSChange = False
			' The series and diameter are captured before GetModelPropertyTreeView runs. The
			' checks below therefore compare the previous selection (the memo fields) with the
			' globals as they stand after the call.
			mstrDiamMemo = gstrDiam
			mstrSeriMemo = gstrSeri
			
			objNode = e.Node
            GetModelPropertyTreeView(objNode, gstrSeri, gstrModel_name, gstrDiam, gstrLeng, gstrPort, gstrSpeedRegH)
            Dim ctl As System.Windows.Forms.Label = lblEdition
            lblEditionCaption(ctl)
            lblEdition = ctl
			
			' When the previous series was "i", the injection-stop menu is checked, and the result
			' of StopOilInjection is kept in gblnFlgInjStop.
			If mstrSeriMemo = "i" Then
				mnuInjStop.Checked = True
                gblnFlgInjStop = StopOilInjection(mnuInjStop)
            End If

            'OBDELOR Selection = IPシリーズのとき、RLA=×
            If mstrSeriMemo <> "SCV" And mstrSeriMemo <> "UD/G" And mstrSeriMemo <> "J" Then gintFlgPN46 = 2
            If mstrDiamMemo = "400" Then gintFlgPN46 = 2

            ' Inside the block the flag is first reset to 2, and becomes 1 if the oil-supply menu
            ' entry 0 is checked. It is then zeroed if the newly loaded series is outside the
            ' three, the new diameter is 400, or characters 11 to 14 of gstrEdition match neither
            ' literal. Example: previous series "i" gives 2, the menu is checked so it becomes 1,
            ' and the new SCV/250 model with a matching edition keeps 1.
            If gintFlgPN46 > 0 Then
                'OBDELOR Selection = MYCOMのとき、軸受デフォルト
                gintFlgPN46 = 2 'RLA=×
                If _mnuSpecialB_Oilsup_0.Checked Then gintFlgPN46 = 1 'BEAD=ﾃﾞｭﾎﾟ        

                '判定
                If gstrSeri <> "SCV" And gstrSeri <> "UD/G" And gstrSeri <> "J" Then gintFlgPN46 = 0
                If gstrDiam = "400" Then gintFlgPN46 = 0
                If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0
            End If

            ' Both oil values are reset to -1 before every InitializePropOil call;
            ' mnuRefpropB_Click does the same, so each initialisation starts from identical
            ' inputs.
            gdblSHoil = -1
            gdblDoil = -1
            InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
			
			' Controls are enabled before computing, so frmSingMainComputing works with the
			' controls already active.
			frmSingoutCompTrue()

            ' The list is cleared first so that repeated leaf clicks do not pile up duplicate
            ' speed entries.
            cboRpm.Items.Clear()
            With cboRpm
                .Items.Add("2950")
                .Items.Add("3550")
            End With
			
			frmSingMainComputing()

            ' Re-enables the TextChanged handlers now that the loaded values and results are in
            ' place.
            mblnFlgSChange = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

		End If

	End Sub
	
	''' <summary>
	''' Edits made while a model is being loaded are ignored; only edits made afterwards recompute.
	''' </summary>
	Private Sub txtIndiLo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLo.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		frmSingboxCompChange()
		
	End Sub


	Private Sub txtIndiLo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIndiLo.Enter
		' Focus handling is delegated to the shared gobjDelegation object, like the other text
		' boxes here.
		gobjDelegation.OnGotFocus(txtIndiLo)
	End Sub
	
	
	Private Sub txtIndiLo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIndiLo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(3)
		End Select
	End Sub
	
	''' <summary>
	''' Enter (13) is consumed: KeyAscii becomes 0, KeyChar becomes Chr(0) and Handled is set, so no
	''' character reaches the box and the key-press routine runs instead. Any other key is written
	''' back unchanged and is typed normally.
	''' </summary>
	Private Sub txtIndiLo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtIndiLo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingboxCompKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtIndiLo_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtIndiLo.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		'MOUSE右ボタン
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			'ヘルプ
			MsgHelp(3)
		End If
	End Sub
	
	''' <summary>
	''' Editing txtPd resets txtTc to "-", and txtTc_TextChanged does the reverse, so the two boxes
	''' are paired. txtPs and txtTe are paired the same way.
	''' </summary>
	Private Sub txtPd_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPd.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHPresChange()
		txtTc.Text = "-"
		
	End Sub
	
	Private Sub txtPd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPd.Enter
		gobjDelegation.OnGotFocus(txtPd)
	End Sub
	
	Private Sub txtPd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPd.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(37)
		End Select
	End Sub
	
	Private Sub txtPd_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPd.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		' Enter in either pressure box (txtPd, txtPs) runs the same pressure key-press routine.
		frmSingtxtPHPresKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtPs_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPs.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHPresChange()
		' Pressure box txtPs is paired with txtTe: an edit here marks that temperature as "-".
		txtTe.Text = "-"
		
	End Sub

    Private Sub txtPs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPs.Enter
        gobjDelegation.OnGotFocus(txtPs)
    End Sub

	Private Sub txtPs_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPs.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(38)
		End Select
	End Sub
	
	Private Sub txtPs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPs.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHPresKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRt.Click
        ' Clicking the box runs the search menu handler directly, with the menu item as sender,
        ' exactly as choosing mnuSearch would.
        mnuSearch_Click(mnuSearch, New System.EventArgs())
	End Sub
	
	Private Sub txtRt_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtRt.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		'MOUSE右ボタン
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			'ヘルプ
			MsgHelp(9)
		End If
		
	End Sub
	
	Private Sub txtSc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		' txtSc, txtScm, txtSh, txtShm, txtTc and txtTe all route their edits to the temperature
		' change routine.
		frmSingtxtPHTempChange()
		
	End Sub
	
	Private Sub txtSc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Enter
		gobjDelegation.OnGotFocus(txtSc)
	End Sub
	
	Private Sub txtSc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(41)
		End Select
	End Sub
	
	Private Sub txtSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		' Enter in any temperature box runs the shared temperature key-press routine.
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtScm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		frmSingtxtPHTempChange()
		
	End Sub
	
	Private Sub txtScm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Enter
		gobjDelegation.OnGotFocus(txtScm)
	End Sub
	
	Private Sub txtScm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtScm.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(24)
		End Select
	End Sub
	
	Private Sub txtScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtScm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtSh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHTempChange()
		
	End Sub
	
	Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
		gobjDelegation.OnGotFocus(txtSh)
	End Sub
	
	Private Sub txtSh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtSh.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(42)
		End Select
	End Sub
	
	Private Sub txtSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSh.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	Private Sub txtShm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHTempChange()
		
	End Sub
	
	Private Sub txtShm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Enter
		gobjDelegation.OnGotFocus(txtShm)
	End Sub
	
	Private Sub txtShm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtShm.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(23)
		End Select
	End Sub
	
	Private Sub txtShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtShm.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHTempChange()
		' txtTc is paired with txtPd, so a new txtTc value marks the pressure as "-".
		txtPd.Text = "-"
		
	End Sub

    Private Sub txtTc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Enter
        gobjDelegation.OnGotFocus(txtTc)
    End Sub

	Private Sub txtTc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(21)
		End Select
	End Sub
	
	Private Sub txtTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTe_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.TextChanged
		If Not mblnFlgSChange Then Exit Sub
		
		frmSingtxtPHTempChange()
		' txtTe is paired with txtPs, so a new txtTe value marks that pressure as "-".
		txtPs.Text = "-"
		
	End Sub
	
	Private Sub txtTe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Enter
		gobjDelegation.OnGotFocus(txtTe)
	End Sub
	
	Private Sub txtTe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTe.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.F1
				'Quest F1 - Help
				MsgHelp(40)
		End Select
	End Sub
	
	Private Sub txtTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii <> 13 Then GoTo EventExitSub
		KeyAscii = 0
		frmSingtxtPHTempKeyPress()
		
EventExitSub: 
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	''' <summary>
	''' Disables menus, printing, results and every input group; used when a group node rather than
	''' a model is clicked.
	''' </summary>
	Private Sub frmSingoutCompFalse()
		
		frmSingMenuFalse()
		frmSingPrintFalse()
		frmSingResultFalse()
		frmSingboxCompFalse()
		
	'Algorithm
		chkElectromizer.Enabled = False
		cmdAModels.Enabled = False
		
	'Composition
		frmSingcboPHFalse()
		frmSingtxtPHTempFalse()
		frmSingtxtPHPresFalse()
		chkShortcutRotor.Enabled = False
		
	End Sub
	
	''' <summary>
	''' Re-enables the inputs. chkElectromizer is first enabled and then disabled again when the
	''' refrigerant is CO2 or the port begins with J or K. For example, a port "K2" leaves it
	''' disabled even though the line above enabled it.
	''' </summary>
	Private Sub frmSingoutCompTrue()
		
		frmSingboxCompTrue()
		
    'Algorithm
		chkElectromizer.Enabled = True
		If gstrRef = "CO2" Then
			chkElectromizer.Enabled = False
        End If

        If Strings.Left(gstrPort, 1) = "J" Or Strings.Left(gstrPort, 1) = "K" Then
            chkElectromizer.Enabled = False
        End If

        'SCV/20の一部はｴﾚｸﾄﾛﾏｲｻﾞｰを設けないのでContralorの構成を見てみればわかるはず

		cmdAModels.Enabled = True
		frmSingcboPHTrue()
		frmSingtxtPHTempTrue()
		frmSingtxtPHPresTrue()
		chkShortcutRotor.Enabled = True
		
	End Sub
	
	'All Models
	Private Sub frmSingIndiAllModel(ByRef intI As Short)
		
		Dim dblTepCh As Double
        Dim ctl As AxMSFlexGridLib.AxMSFlexGrid
        ctl = mfrmAModelsInstance.grdAModels

        ctl.Row = intI
		ctl.Col = 0
		ctl.Text = gstrModelIndi
		
		Dim strUnit As String

		
		'Ref Temp
		
		strUnit = cboRT.Text
        dblTepCh = IndiUnitCh_Heat(strUnit, gdblRt)
		ctl.Col = 1
		ctl.Text = RoundFormat(dblTepCh, strUnit)
		
		'Kw
		strUnit = cboKW.Text
        dblTepCh = IndiUnitCh_Power(strUnit, gdblKw)
		ctl.Col = 2
		ctl.Text = RoundFormat(dblTepCh, strUnit)
		
		'MV
		If gstrUnitSystem = "FI" Then
            dblTepCh = gobjUnit.Flow_m3ph_ft3pm(gdblVth)
        Else
            dblTepCh = gdblVth
		End If
		ctl.Col = 3
		ctl.Text = RoundFormat(dblTepCh, UnitItem_VolFlow_V())
		
		ctl = Nothing

	End Sub
	
	''' <summary>
	''' gdblEv100 always ends up as gdblEv computed at gdblLoIp = 1. For another value, say 0.5, the
	''' value is set to 1, the calculation runs, gdblEv is saved, 0.5 is restored and the
	''' calculation runs again. The globals are thus left with the results for 0.5.
	''' </summary>
	Private Sub frmSingPerformance()

        If gdblLoIp = 1 Then
            'Performance 計算
            RefAirconScrew()

            gdblEv100 = gdblEv

        Else
            Dim dblLoIp As Double
            dblLoIp = gdblLoIp

            gdblLoIp = 1

            'Performance 計算
            RefAirconScrew()

            gdblEv100 = gdblEv

            gdblLoIp = dblLoIp

            RefAirconScrew()

        End If

	End Sub
	
    ''' <summary>
    ''' Toggles between two refrigerant lists. mblnFlgSLoad is True throughout, so handlers that
    ''' check it, such as cboShortcutRotor_SelectedIndexChanged, ignore the changes this rebuild
    ''' causes.
    ''' </summary>
    Public Sub mnuRefpropB_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuRefpropB.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        mblnFlgSLoad = True

        Select Case mnuRefpropB.Checked

            Case False

                mnuRefpropB.Checked = True

                If gblnFlgRefRef = True Then gblnFlgRefRef = False

                gstrRef = InitializeRef()

                cboRef.Items.Clear()
                Dim strList As String
                strList = gobjRefrigerant.ZList_Refprop()
                Dim aryList() As String
                ' Both lists arrive as tab-separated strings; empty entries, such as the one a
                ' trailing tab produces, are skipped.
                aryList = strList.Split(Chr(9))
                Dim i As Integer
                For i = 0 To aryList.Length - 1
                    If aryList(i) = String.Empty Then
                        'nop
                    Else
                        cboRef.Items.Add(aryList(i))
                    End If
                Next


                ' When the list is empty the selection is left unset.
                If cboRef.Items.Count > 0 Then
                    cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                End If

                gdblSHoil = -1
                gdblDoil = -1
                InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                 
                ' This note is shown only when switching the list on.
                MsgNote(32)

            Case True


                If gblnFlgRefRef = True Then gblnFlgRefRef = False

                mnuRefpropB.Checked = False

                gstrRef = InitializeRef()

                cboRef.Items.Clear()
                Dim strList As String
                strList = gobjRefrigerant.ZList()
                Dim aryList() As String
                aryList = strList.Split(Chr(9))
                Dim i As Integer
                For i = 0 To aryList.Length - 1
                    If aryList(i) = String.Empty Then
                        'nop
                    Else
                        cboRef.Items.Add(aryList(i))
                    End If
                Next
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)


                ' The cyan background is set only when switching back to the standard list.
                cboRef.BackColor = Color.Cyan

                gdblSHoil = -1
                gdblDoil = -1
                InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

        End Select

        mblnFlgSLoad = False

        Refresh()
        frmSingMainComputing()

        'REFPROP結果確認用
        If mnuRefpropB.Checked = True Then
            gintRefpropFlg = 3
        ElseIf mnuRefpropB.Checked = False Then
            gintRefpropFlg = 2
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' When gblnFlgAquaWithWater is False, gdblToil is derived from gdblTc + gdblShh, so Tc 35 and
    ''' Shh 5 give 40. Otherwise the given gdblToil is kept.
    ''' </summary>
    Public Sub AquamizerToil()

        If gblnFlgAquaWithWater = False Then
            'Quest If Tc = Toil
            gdblToil = gdblTc + gdblShh
        Else
            'Quest If Toil ie Toil_given
            gdblToil = gdblToil
        End If

    End Sub

    Private Sub cboShortcutRotor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShortcutRotor.SelectedIndexChanged

        'Quest Initial set
        If mblnFlgSLoad = True Then Exit Sub

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If chkShortcutRotor.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The combo value is copied only while the checkbox is checked. CDbl raises an error
            ' if the combo text is not numeric.
            gstrFlgCutRatioH = CDbl(cboShortcutRotor.Text)
        End If

        frmSingMainComputing()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs on mouse-up, after the click has already changed CheckState. Checked shows the ratio
    ''' combo and label and sets the ratio to 5; unchecked hides them and sets it to 0. The result
    ''' is then recomputed.
    ''' </summary>
    Private Sub chkShortcutRotor_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkShortcutRotor.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        'Quest : localizeが必要であれALL_MODELSがsmallestであるはず
        If chkShortcutRotor.CheckState = System.Windows.Forms.CheckState.Checked Then
            gblnFlgShortCutRotor = True 'wtrDrctD()の中で使う
            cboShortcutRotor.Visible = True
            lblShortCutRotor.Visible = True
            gstrFlgCutRatioH = 5
        Else
            gblnFlgShortCutRotor = False
            cboShortcutRotor.Visible = False
            lblShortCutRotor.Visible = False
            gstrFlgCutRatioH = 0
        End If

        frmSingMainComputing()

    End Sub

    Public Sub frmViewShortcutRotor()


    End Sub
    Private Sub ctlProject1_SaveProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.SaveProject

        'Quest 違うUser形式で保存の場合、違うIDのDB（各MYCOM）に保存するのでookだと思う。

        Dim strDefault() As String = Nothing
        Dim blnDefault As Boolean = False


        ' A new GUID in "N" format, upper-cased, gives a 32-character hex id with no hyphens.
        Dim strProjectId As String = System.Guid.NewGuid().ToString("N").ToUpper()

        '現在のSpecificationでdatagridを更新する
        ControlToProject()

        ScrewwToProject(strDefault)

        blnDefault = Project.basProjectFile.CreateProject(strProjectId, strUserName, strCompany, strProject, "スクリュー単段", strDefault)

        ' The global project identity and the window caption change only on success, so a failed
        ' save keeps the previous project and shows message 13.
        If blnDefault = True Then

            gstrProjectId = strProjectId
            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = "スクリュー単段"
            Text = WordCaption(87) & " - Project:" & gstrProjectName

        Else
            MsgDRAVIDOR(13)
        End If
    End Sub

    ''' <summary>
    ''' Works like SaveProject but reuses the existing gstrProjectId instead of creating one. The
    ''' names and caption change only when the update succeeds; on failure message 14 is shown.
    ''' </summary>
    Private Sub ctlProject1_UpdateProject(ByVal strUserName As String, ByVal strCompany As String, ByVal strProject As String) Handles ctlProject1.UpdateProject

        Dim strDefault() As String = Nothing
        Dim blnDefault As Boolean = False

        '現在のSpecificationでdatagridを更新する
        ControlToProject()

        ScrewwToProject(strDefault)

        blnDefault = Project.basProjectFile.UpdateProject(gstrProjectId, strUserName, strCompany, strProject, "スクリュー単段", strDefault)

        If blnDefault = True Then

            gstrUserName = strUserName
            gstrCompanyName = strCompany
            gstrProjectName = strProject
            gstrArea = "スクリュー単段"
            Text = WordCaption(87) & " - Project:" & gstrProjectName

        Else
            MsgDRAVIDOR(14)
        End If


    End Sub

End Class
End Namespace
