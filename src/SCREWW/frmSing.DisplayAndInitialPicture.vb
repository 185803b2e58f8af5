' Prepares and fills a single-point calculation form. frmSingInitialPicture builds the model tree,
' fills the reference and unit combo boxes, and shows, hides or enables menus and controls from
' global flags and edition codes. It then calls frmSingGlobalLoad and frmSingDisplay.
' frmSingDisplay converts the stored global operating values into the unit currently selected in
' each combo and writes them into the matching text boxes. Because of that, the unit combos must
' have a selection before display runs. Both methods leave the shared flag mblnFlgSChange False
' while fields are being written.
Imports CalroLio.SCREWW
Imports CalroLio.Common

Namespace SCREWW
Partial Friend Class frmSing
    Inherits System.Windows.Forms.Form

    ' --------------------------------------------------------------------------------
    ' Description   : Contains initial data on Model List
    ' Parameter     : N.A.
    ' Change history
    ' Date          : 2015/05/14       V1.01.00
    ' --------------------------------------------------------------------------------

    Private Sub frmSingDisplay()
        ' The flag stays False while every text box is rewritten and becomes True only at the end,
        ' so code that reads it sees the form as mid-update until all values are in place.
        mblnFlgSChange = False

        '=== RPM
        cboRpm.Text = RoundFormat(gdblRpmInputH, "rpm")
        '=== Input Load
        Dim dblWork As Double
        Dim strUnit As String
        ' The load value goes through gobjUnit before formatting, while the RPM above is formatted
        ' straight from its global.
        dblWork = gobjUnit.Percent_Real_Percent(gdblLoIp)
        txtIndiLo.Text = RoundFormat(dblWork, "(%)")
        '=== ShortcutRotor
        cboShortcutRotor.Text = RoundFormat(gstrFlgCutRatioH, "(%)")
        ' Each unit-bearing field follows the same steps. The unit string is read from its combo,
        ' the global value is converted into that unit, and the result is formatted with the same
        ' string. The displayed number therefore always matches whatever unit the combo currently
        ' shows.
        strUnit = cboTc.Text
        dblWork = IndiUnitCh_Temp(strUnit, gdblTc)
        txtTc.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboTe.Text
        dblWork = IndiUnitCh_Temp(strUnit, gdblTe)
        txtTe.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboSh.Text
        ' Sh, Sc, Shm and Scm use the dTemp conversion, while Tc and Te above use the Temp
        ' conversion.
        dblWork = IndiUnitCh_dTemp(strUnit, gdblSh)
        txtSh.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboSc.Text
        dblWork = IndiUnitCh_dTemp(strUnit, gdblSc)
        txtSc.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboShm.Text
        dblWork = IndiUnitCh_dTemp(strUnit, gdblShm)
        txtShm.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboScm.Text
        dblWork = IndiUnitCh_dTemp(strUnit, gdblScm)
        txtScm.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboPd.Text
        dblWork = IndiUnitCh_Pres(strUnit, gdblPd)
        txtPd.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboPs.Text
        dblWork = IndiUnitCh_Pres(strUnit, gdblPs)
        txtPs.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboRT.Text
        dblWork = IndiUnitCh_Heat(strUnit, gdblRt)
        txtRt.Text = RoundFormat(dblWork, strUnit)
        strUnit = cboKW.Text
        dblWork = IndiUnitCh_Power(strUnit, gdblKw)
        txtBkw.Text = RoundFormat(dblWork, strUnit)
        ' The form is repainted with the new values before the text colours are changed.
        Me.Refresh()
        With txtSc
            ' Colours come from the raw global value, not the converted one. Sc and Scm pass 5, Sh
            ' and Shm pass 0, and the load passes 1. The result is an OLE colour, which FromOle
            ' turns into a Color.
            .ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblSc, 5))
        End With

        '=== txtSh
        With txtSh
            .ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblSh, 0))
        End With

        '=== txtShm
        With txtShm
            .ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblShm, 0))
        End With

        '=== txtScm
        With txtScm
            .ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblScm, 5))
        End With

        '=== txtIndiLo()
        With txtIndiLo
            .ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblLoIp, 1))
        End With
        ' Set back to True only after the last field is written.
        mblnFlgSChange = True
    End Sub

    ''' <summary>
    ''' Runs once to set up the form before the first display. It ends by loading the globals and
    ''' showing the values.
    ''' </summary>
    Private Sub frmSingInitialPicture()
        Dim strEdition As String

        ' --------------------------------------------------------------------------------
        ' Description   : Initial picture
        ' Parameter     : N.A.
        ' Change history
        ' Date          : 2015/05/14       V1.01.00
        ' --------------------------------------------------------------------------------


        '======================================================================================
        ' Set Path for Model List of HAT
        ' TreeView
        tvwModel.PathSeparator = "\"

        '--- Reload
        '----------------------------------------------------------------------
        ' Modeler le TreeView avec les données lus dans la base de données
        '----------------------------------------------------------------------
        '2014.06.11
        'Image list is not initialized. Add images to the image list in code
        imgList.Images.Add(cmstrOPEN, Image.FromFile("open.bmp"))
        ' Images are keyed by the cmstr constants and loaded by relative path from the current
        ' working directory. Image.FromFile throws if a bitmap file is missing.
        imgList.Images.Add(cmstrCLOSED, Image.FromFile("closed.bmp"))
        imgList.Images.Add(cmstrLEAF, Image.FromFile("leaf.bmp"))

        'Add image list to tree view
        tvwModel.ImageList = imgList

        ' mnodModel must refer to a node after this call, because EnsureVisible is called on it
        ' next.
        GetModelTreeView(tvwModel, mnodModel)

        '-- To Display 
        mnodModel.EnsureVisible()

        Dim nod As TreeNode
        ' Every node in the tree is checked. A node named "170JL-V" is selected and scrolled to
        ' the top; if several nodes match, the last one wins. "SCV(VR)" nodes are collapsed unless
        ' characters 21 to 24 of gstrEdition read "Leur".
        For Each nod In GetAllNodes(tvwModel.Nodes)
            If nod.Text = "170JL-V" Then
                tvwModel.SelectedNode = nod
            End If

            ' Check if the edition is not Leur
            If Mid(gstrEdition, 21, 4) <> "Leur" Then

                ' Collapse the SCV(VR) model
                If nod.Text = "SCV(VR)" Then
                    nod.Collapse()
                End If
            End If
            If nod.Text = "170JL-V" Then
                nod.EnsureVisible()
                tvwModel.TopNode = nod
                tvwModel.Focus()
            End If
        Next

        '=== Item REF
        Dim strENTRY As String
        Dim shtI As Short
        ' Entry 0 holds the item count as text, and entries 1 to count are the items. A count of
        ' "0" adds nothing, and non-numeric text makes CShort throw.
        strENTRY = EntryRef(0)
        With Me
            For shtI = 1 To CShort(strENTRY)
                .cboRef.Items.Add(EntryRef(shtI))
            Next
            .cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End With

        '=== Item of rotation speed
        With cboRpm
            .Items.Add("2950")
            .Items.Add("3550")

            ' The speed text is taken from gstrFlgCus(2) rather than from one of the two items
            ' just added.
            .Text = gstrFlgCus(2)
        End With

        '=== Item of Tc
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboTc.Items.Add(strENTRY)
        Next
        cboTc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
        '=== Item of Pd
        UnitEntry_Pres(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Pres(shtI, strENTRY)
            cboPd.Items.Add(strENTRY)
        Next
        cboPd.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)

        '=== Item of Te
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboTe.Items.Add(strENTRY)
        Next
        cboTe.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)

        '=== Item of Ps
        UnitEntry_Pres(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Pres(shtI, strENTRY)
            cboPs.Items.Add(strENTRY)
        Next
        cboPs.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)

        '=== Item of Sh
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboSh.Items.Add(strENTRY)
        Next
        cboSh.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)

        '=== Item of Sc
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboSc.Items.Add(strENTRY)
        Next
        cboSc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)

        '=== Item of Shm
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboShm.Items.Add(strENTRY)
        Next
        cboShm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)

        '=== Item of Scm
        UnitEntry_Temp(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Temp(shtI, strENTRY)
            cboScm.Items.Add(strENTRY)
        Next
        cboScm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)

        '=== Item of Rt
        UnitEntry_Heat(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Heat(shtI, strENTRY)
            cboRT.Items.Add(strENTRY)
        Next
        cboRT.SelectedIndex = GetComboBoxListIndex(UnitItem_Heat(), enmHeat)

        '=== Item of Power
        UnitEntry_Power(0, strENTRY)
        For shtI = 1 To CShort(strENTRY)
            UnitEntry_Power(shtI, strENTRY)
            cboKW.Items.Add(strENTRY)
        Next
        cboKW.SelectedIndex = GetComboBoxListIndex(UnitItem_Power(), enmPower)

        '=== Item of Shortcut Rotor
        cboShortcutRotor.Items.Clear()
        With cboShortcutRotor
            .Items.Add("5")
            .Items.Add("11")

            .Text = "5"
        End With

        ' Special software : Electromizer                 V2.0

        If gstrFlgLsc = "N" Then chkElectromizer.CheckState = CheckState.Unchecked
        PictureCycleSingle()

        With Me
            ' These text boxes take the form's background colour.
            .txtRt.BackColor = .BackColor
            .txtBkw.BackColor = .BackColor
            .txtWarning.BackColor = .BackColor
        End With

        ' This check runs before frmSingGlobalLoad, so it uses whatever gdblSh held beforehand.
        If gdblSh = 0 Then
            Me.mnuSh.Enabled = False
        End If

        '171-00 Start 2003/10/27

        If gstrFlgLsc = "N" Then
            txtScm.Visible = False
            txtShm.Visible = False
            cboShm.Visible = False
            cboScm.Visible = False
            '171-00 End   2003/10/27
        End If

        ' Hide these options for USA 
        '2015/09/02    V1.01.00          add
        If (Mid(gstrEdition, 1, 4) = "Eusa") Then
            mnuUSIndi.Visible = False
            mnuSa2.Visible = False
        End If

        ' OptionB
        If Not (gblnFlgCus(1)) Then
            mnuOptiB.Visible = False
        End If

        ' OptionC
        If Not (gblnFlgCus(2)) Then
            mnuOptiC.Visible = False
        End If

        ' Ventil Indikator unit                      V2.0

        If gstrSeri = "SCV" Then mnuVi.Enabled = True


        ' 10S11S battery unit                          V2.0


        If gstrSeri = "10S/11S" Then
            mnu10S11S.Enabled = True
        Else
            mnu10S11S.Enabled = False
        End If


        ' If the unit system is none of the three codes, no unit menu item is checked here.
        Select Case gstrUnitSystem
            Case "SI"
                _mnuUnit_0.Checked = True
            Case "GI"
                _mnuUnit_1.Checked = True
            Case "FI"
                _mnuUnit_2.Checked = True
        End Select


        ' Characters 11 to 14 of the edition string select the menu item checked below.
        strEdition = Mid(gstrEdition, 11, 4)

        '*** Edition 識別子を変更 ***
        If strEdition = "Pena" Then

            _mnuENA_1.Checked = True

        End If


        ' This is an exact string comparison. "1" or "1.00" would disable both model controls just
        ' as any other value would.
        If gstrSpeedRegH <> "1.0" Then 'added since speedpoints are activated                    V2.4
            cmdAModels.Enabled = False
            mnuAModels.Enabled = False
        Else 'standard Version V2.4
            cmdAModels.Enabled = True
            mnuAModels.Enabled = True
        End If

        ' additional special calculation                             V2.0

        ' default Pressure
        Select Case gintFlgKtrq
            Case 1
                _mnuSpecial_ktrq_Pra_1.Checked = True
            Case 2
                _mnuSpecial_ktrq_Pra_2.Checked = True
            Case Else
                _mnuSpecial_ktrq_Pra_0.Checked = True
        End Select

        ' The ktrq menu stays visible for every series but is disabled for these three.
        If (gstrSeri = "10S/11S" Or gstrSeri = "FM" Or gstrSeri = "i") Then
            mnuSpecial_ktrq.Enabled = False
        Else
            mnuSpecial_ktrq.Enabled = True
        End If
        mnuSpecial_ktrq.Visible = True

        'Special software : Electromizer                 V2.0
        chkShortcutRotor.Visible = False
        cboShortcutRotor.Visible = False
        lblShortCutRotor.Visible = False

        mnuJKport.Checked = False

        ' Global variables, setup, etc
        frmSingGlobalLoad()
        frmSingDisplay()
        mblnFlgSChange = False
    End Sub

End Class
End Namespace
