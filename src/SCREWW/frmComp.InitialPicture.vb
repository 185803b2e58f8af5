' Lays out and fills the compressor form for a single-stage cycle (gintCycle = 1) or a two-stage
' cycle (2). It shifts controls, builds one or two model tree views with open/closed/leaf images
' and selects a starting model in each, and fills the refrigerant and unit combo boxes from entry
' lists whose entry 0 holds the count. It then shows, hides or checks menus from global settings,
' calls frmCompGlobalLoad and then frmCompDisplay, and clears the changed-compressor flag last.
' Any other gintCycle value skips the layout and tree steps but still fills the combos.
Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace SCREWW
Partial Friend Class frmComp
	Inherits System.Windows.Forms.Form

	'Node.Image keys

    Private Sub frmCompInitialPicture()

        ' strKey receives entry 0 of each list, which is converted to the count iOpt; strEntry
        ' receives entries 1 through iOpt in turn.
        Dim iOpt As Short, strEntry As String
		Dim strKey As String, intCont As Short
		'-- Set back color to the form's

        With Me
            txtRt.BackColor = .BackColor
            txtBkw.BackColor = .BackColor
            txtWarning.BackColor = .BackColor
        End With

		' In cycle 1 the second panel is hidden and the controls below are moved up by about 40.
		' The unit labels and txtIndiLoH are placed from lblIndiLoH.Top and lblRpm.Top before
		' those two labels are moved, so this order matters. For example, if lblIndiLoH.Top is
		' 100, lblUIndiLoH ends at 58, txtIndiLoH at 57 and lblIndiLoH at 60.
		If gintCycle = 1 Then
			Panel1.Height = 207
			_tvwModel_0.Height = 153
			
			Panel2.Visible = False
			
			lblUIndiLoH.Top = lblIndiLoH.Top - 42
			lblUIndiLoL.Top = lblIndiLoL.Top
			
			_lblURpm_0.Left = lblUIndiLoH.Left
			_lblURpm_0.Top = lblRpm.Top - 40
			
			txtIndiLoH.Top = lblIndiLoH.Top - 43
			txtIndiLoL.Top = lblIndiLoL.Top - 3
			
			lblRpm.Top = lblRpm.Top - 38
			lblIndiLoH.Top = lblIndiLoH.Top - 40
			
			' Uses the _lblURpm_0.Top just set above, so it must stay after that assignment.
			With cboRpmH
				.Left = txtIndiLoH.Left
	            .Top = _lblURpm_0.Top - 2
				.Width = txtIndiLoH.Width
			End With
			
			' Cycle 1 uses left 63 and width 153, and cycle 2 uses left 80 and width 135, so the
			' indicator label ends at nearly the same right edge (216 against 215).
			lblSModelH.Left = -3
			With lblModelIndiH
				.Left = 63
				.Width = 153
			End With
		ElseIf gintCycle = 2 Then 
            Panel2.Visible = True
			lblSModelH.Left = 10
			With lblModelIndiH
				.Left = 80
				.Width = 135
			End With
		End If
		
		Select Case gintCycle
			Case 1
                _ilsModel_0.ListImages.Clear()
                ' The bitmaps are loaded by relative file name from the current directory, and
                ' Image.FromFile throws if a file is missing. ImageIndex 0 gives nodes the first
                ' image added, the one under cmstrOPEN.
                imgList0.Images.Add(cmstrOPEN, Image.FromFile("open.bmp"))
                imgList0.Images.Add(cmstrCLOSED, Image.FromFile("closed.bmp"))
                imgList0.Images.Add(cmstrLEAF, Image.FromFile("leaf.bmp"))
				_tvwModel_0.ImageList = imgList0
				_tvwModel_0.ImageIndex = 0
				_tvwModel_0.PathSeparator = "\"
				
				' Builds the tree through GetModelTreeView with mnodModel(0), then selects and
				' scrolls to the node that GetSelectNode finds for InitializeCompoudModel.
				GetModelTreeView(_tvwModel_0, mnodModel(0))
				
				'Initial selection node
				mnodModel(0).EnsureVisible()
				_tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, InitializeCompoudModel)
				
				'InitialTopNode
				_tvwModel_0.TopNode = GetSelectNode(_tvwModel_0.Nodes, InitializeCompoudModel)
				
				'Rpm
				With cboRpmH
					' Both rpm combos offer the same two speeds, and their shown value is set
					' through Text from gstrFlgCus(2) rather than by list index.
					.Items.Add("2950")
					.Items.Add("3550")
					.Text = gstrFlgCus(2)
				End With
				With cboRpmL
					.Items.Add("2950")
					.Items.Add("3550")
					
					.Text = gstrFlgCus(2)
				End With
				
				' These two menus are shown only in cycle 1; cycle 2 hides them below.
				mnuO3.Visible = True
				mnuSpecial_OldR404AR507A.Visible = True
			Case 2
                _ilsModel_0.ListImages.Clear()
                imgList0.Images.Add(cmstrOPEN, Image.FromFile("open.bmp"))
                imgList0.Images.Add(cmstrCLOSED, Image.FromFile("closed.bmp"))
                imgList0.Images.Add(cmstrLEAF, Image.FromFile("leaf.bmp"))
				_tvwModel_0.ImageList = imgList0
				_tvwModel_0.ImageIndex = 0
				_tvwModel_0.PathSeparator = "\"
				
				GetModelTreeView(_tvwModel_0, mnodModel(0))
				
				'Initial selection node
				mnodModel(0).EnsureVisible()
				' In cycle 2 the high-stage tree starts at "170JL-V" and the low-stage tree at
				' "220JL-V".
				_tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, "170JL-V")
				
				'InitialTopNode
				_tvwModel_0.TopNode = GetSelectNode(_tvwModel_0.Nodes, "170JL-V")
				
                _ilsModel_1.ListImages.Clear()
                imgList1.Images.Add(cmstrOPEN, Image.FromFile("open.bmp"))
                imgList1.Images.Add(cmstrCLOSED, Image.FromFile("closed.bmp"))
                imgList1.Images.Add(cmstrLEAF, Image.FromFile("leaf.bmp"))
				_tvwModel_1.ImageList = imgList1
				_tvwModel_1.ImageIndex = 0
				_tvwModel_1.PathSeparator = "\"
				
				' gblnFlgBooster is True only while the second tree is built, so GetModelTreeView
				' can build it differently from the first.
				gblnFlgBooster = True
				GetModelTreeView(_tvwModel_1, mnodModel(1))
				gblnFlgBooster = False
				
				mnodModel(1).EnsureVisible()
				
				'Initilal selection
				_tvwModel_1.SelectedNode = GetSelectNode(_tvwModel_1.Nodes, "220JL-V")
				
				' Collapses the "J" node, then EnsureVisible on "220JL-V" expands just the parents
				' needed to show that node.
				With GetSelectNode(_tvwModel_1.Nodes, "J")
					.Collapse()
				End With
				
                With GetSelectNode(_tvwModel_1.Nodes, "220JL-V")
                    .EnsureVisible()
                End With

				'InitialTopNode
				_tvwModel_1.TopNode = GetSelectNode(_tvwModel_1.Nodes, "220JL-V")
				
				'Rpm
				With cboRpmH
					.Items.Add("2950")
					.Items.Add("3550")
					.Text = gstrFlgCus(2)
				End With
				
				With cboRpmL
					.Items.Add("2950")
					.Items.Add("3550")
					.Text = gstrFlgCus(2)
				End With

				mnuO3.Visible = False
				mnuSpecial_OldR404AR507A.Visible = False
		End Select
		
		'------------------------- Initial combo boxes contents
		'Ref
		intCont = 0
		' Entry 0 holds the item count as text. CShort throws if that text is not numeric. A count
		' of "3" adds entries 1 to 3, and "0" adds nothing.
		strKey = basSpecification.EntryRef(intCont)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			strEntry = EntryRef(intCont)
			cboRef.Items.Add(strEntry)
		Next 
		cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef, enmRef)
		'Tc
		intCont = 0
		' UnitEntry_Temp hands back the entry through its second argument. The same temperature
		' list is loaded separately into each of cboTc, cboTe, cboSh, cboSc, cboShm and cboScm,
		' each starting at the same index.
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboTc.Items.Add(strEntry)
		Next 
		cboTc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Pd
		intCont = 0
        ' The pressure list is loaded the same way into cboPd and cboPs.
        UnitEntry_Pres(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
            UnitEntry_Pres(intCont, strEntry)
			cboPd.Items.Add(strEntry)
		Next 
		cboPd.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres, enmPres)
		'Te
		intCont = 0
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboTe.Items.Add(strEntry)
		Next 
		cboTe.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Ps
		intCont = 0
		UnitEntry_Pres(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Pres(intCont, strEntry)
			cboPs.Items.Add(strEntry)
		Next 
		cboPs.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres, enmPres)
		'Sh
		intCont = 0
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboSh.Items.Add(strEntry)
		Next 
		cboSh.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Sc
		intCont = 0
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboSc.Items.Add(strEntry)
		Next 
		cboSc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Shm
		intCont = 0
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboShm.Items.Add(strEntry)
		Next 
		cboShm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Scm
		intCont = 0
		UnitEntry_Temp(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Temp(intCont, strEntry)
			cboScm.Items.Add(strEntry)
		Next 
		cboScm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)
		'Rating temperature
		intCont = 0
		' Heat and power units follow the same count-then-entries pattern.
		UnitEntry_Heat(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Heat(intCont, strEntry)
			cboRT.Items.Add(strEntry)
		Next 
		cboRT.SelectedIndex = GetComboBoxListIndex(UnitItem_Heat, enmHeat)
		'Power
		intCont = 0
		UnitEntry_Power(intCont, strKey)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			UnitEntry_Power(intCont, strEntry)
			cboKW.Items.Add(strEntry)
		Next 
		cboKW.SelectedIndex = GetComboBoxListIndex(UnitItem_Power, enmPower)
		
		'Shortcut rotor
		intCont = 0
		' Both shortcut rotor combos are filled from the same list, though the controls are hidden
		' further down.
		strKey = basSpecification.EntryShortcut(intCont)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			_cboShortcutRotor_0.Items.Add(EntryShortcut(intCont))
		Next 
		_cboShortcutRotor_0.SelectedIndex = GetComboBoxListIndex(InitializeShortcut, enmSh)
		
		intCont = 0
		strKey = basSpecification.EntryShortcut(intCont)
        iOpt = CShort(strKey)
		For intCont = 1 To iOpt Step 1
			_cboShortcutRotor_1.Items.Add(EntryShortcut(intCont))
		Next 
		_cboShortcutRotor_1.SelectedIndex = GetComboBoxListIndex(InitializeShortcut, enmSh)
		
		'LSC menu
		If gstrFlgLsc = "Y" Then mnuLsc.Checked = True
		
		'Cycle and compoud curves
		PictureCycleCompound()
		
		'As for sh = 0
		If gdblSh = 0 Then mnuSh.Enabled = False
		
        ' gstrEdition is read by position: characters 1 to 4 here and 11 to 14 for the ENA menu
        ' below.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
			mnuUSIndi.Visible = False
			mnuO2.Visible = False
		End If
		
		' Each optional menu stays visible only when its gblnFlgCus flag is True.
		If gblnFlgCus(1) = False Then mnuOptiB.Visible = False
		If gblnFlgCus(2) = False Then mnuOptiC.Visible = False
		
		Select Case gintCycle
			Case 1
				chkOilSeparator.Visible = False
				cmdCalc.Visible = False
				
				lblSModelL.Visible = False
				lblModelIndiL.Visible = False
				
				lblIndiLoH.Visible = True
				lblIndiLoL.Visible = True
				
				lblRpm.Visible = True
				_lblURpm_1.Visible = False
				
				' In cycle 1, diameters whose first four characters are "1610" or "1612" cannot
				' edit txtIndiLoH.
				If Mid(gstrDiam, 1, 4) = "1610" Or Mid(gstrDiam, 1, 4) = "1612" Then txtIndiLoH.Enabled = False
				
				_tvwModel_1.Visible = False
				cboRpmL.Visible = False
				
				mnuVi.Visible = False
				mnuInjStop.Visible = False
				
				'Low stage injection stop
				Select Case gstrDiam
					' In cycle 1, the two SSC diameters lose the low-stage injection stop menu and
					' the others lose mnuMHS. In cycle 2, mnuMHS is enabled only for series
					' "10S/11S".
					Case "1290SSC", "1410SSC"
						mnuInjStopL.Enabled = False
					Case Else
						mnuMHS.Enabled = False
				End Select
			Case 2
				chkOilSeparator.Visible = True
				' cmdCalc is hidden in cycle 1 but only disabled in cycle 2.
				cmdCalc.Enabled = False
				
				lblSModelL.Visible = True
				lblModelIndiL.Visible = True
				
				lblIndiLoH.Visible = False
				lblIndiLoL.Visible = False
				
				lblRpm.Visible = False
				_lblURpm_1.Visible = True
				
				_tvwModel_1.Visible = True
				cboRpmL.Visible = True
				
				mnuVi.Visible = True
				mnuInjStop.Visible = True
				
				With cboRpmH
					.ForeColor = System.Drawing.Color.Black
					.Enabled = True
				End With
				
				Select Case gstrSeri
					Case "10S/11S"
						mnuMHS.Enabled = True
					Case Else
						mnuMHS.Enabled = False
				End Select
		End Select
		
		'------------------------------ Set initial values
		
        '----------------------- Load Global
        If gintCycle = 1 Then
            'Initial stop stage injection in high stage
            If gstrRef = "AMMONIA" Then
                ' The flag is set before frmComp1stOilInj runs, and the menu check is taken from
                ' it afterwards, so the check reflects any change that call makes.
                gblnFlgInjStopL = False
            Else
                gblnFlgInjStopL = True
            End If
            frmComp1stOilInj()

            If gblnFlgInjStopL Then mnuInjStopL.Checked = True
        End If

		'----------------------- UI
		'Unit system
		Select Case gstrUnitSystem
			' A unit system other than SI, GI or FI leaves all three unit menus unchecked.
			Case "SI"
				_mnuUnit_0.Checked = True
			Case "GI"
				_mnuUnit_1.Checked = True
			Case "FI"
				_mnuUnit_2.Checked = True
		End Select
		
		Select Case Mid(gstrEdition, 11, 4)
			Case "Pena"
				_mnuENA_1.Checked = True
		End Select
		
		If gintCycle = 1 Then
			' gintFlgKtrq values 1 and 2 check their own items, and any other value checks item 0.
			Select Case gintFlgKtrq
				Case 1
					_mnuSpecial_ktrq_Pra_1.Checked = True
				Case 2
					_mnuSpecial_ktrq_Pra_2.Checked = True
				Case Else
					_mnuSpecial_ktrq_Pra_0.Checked = True
			End Select
			mnuSpecial_ktrq.Visible = True
		ElseIf gintCycle = 2 Then 
			mnuSpecial_ktrq.Visible = False
		End If
		
		'SHortcut rotor
		_chkShortcutRotor_0.Visible = False
		' The shortcut rotor controls are hidden in every cycle.
		_cboShortcutRotor_0.Visible = False
		_lblShortCutRotor_0.Visible = False
		
		_chkShortcutRotor_1.Visible = False
		_cboShortcutRotor_1.Visible = False
		_lblShortCutRotor_1.Visible = False
		
		If gintCycle = 1 Then
			Me.mnuJKport.Visible = False
			
		ElseIf gintCycle = 2 Then 
			Me.mnuJKport.Visible = True
		End If
		
		' Global values are loaded before frmCompDisplay supplements the initial values.
		frmCompGlobalLoad()
		
		frmCompDisplay() 'Supplement initial values
		
		' Cleared after both calls, so no change flag set while loading stays set.
		mblnFlgCChange = False 'Initialize changed compressor flag
    End Sub
End Class
End Namespace
