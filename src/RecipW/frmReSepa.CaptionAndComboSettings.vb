' Fills this form's visible text and its drop-down lists. frmCaptionSetting reads each menu, label
' and button caption from numbered entries of the word file named by gstrMainWordFile through
' modWordReading, and enables the manual menu only for one edition code. frmCboTempPresSetting
' empties the unit combos and refills them from entry routines whose entry 0 returns the count of
' entries that follow. frmCompSetting fills the H and L compressor selectors from the form's
' series, cylinder and speed fields, passing the same series and cylinder fields to the cylinder
' and load lists.
Imports VB = Microsoft.VisualBasic
Imports CalroLio.RecipW.basRECIPW
Imports CalroLio.Common.basUnit
Imports CalroLio.RECIPW.modCom
Imports CalroLio.RECIPW.modPass
Imports CalroLio.RECIPW.modSet
Imports CalroLio.RECIPW.USEcommon
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basLogicResin


Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

    Private Sub frmCaptionSetting()

        ' Mid is 1-based, so characters 6 to 9 of gstrEdition are compared; an edition string
        ' shorter than 9 characters gives a shorter substring, which never matches, and the menu
        ' is disabled.
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then
            '*** 20151020 ***
            Me.mnuManu.Enabled = True
            '*** 20151020 ***
        Else
            '*** 20151020 ***
            Me.mnuManu.Enabled = False
            '*** 20151020 ***
        End If

        ' Captions are picked by entry number, not by position: the numbers don't follow control
        ' order (mnuExit takes 15 after mnuScroll's 16), so changing a caption means changing its
        ' entry number.
        Me.Text = modWordReading(gstrMainWordFile, 3)
        mnuFile.Text = modWordReading(gstrMainWordFile, 10)
        mnuResin.Text = modWordReading(gstrMainWordFile, 11)
        mnuReCom.Text = modWordReading(gstrMainWordFile, 12)
        mnuScrew.Text = modWordReading(gstrMainWordFile, 14)
        mnuScroll.Text = modWordReading(gstrMainWordFile, 16)
        mnuExit.Text = modWordReading(gstrMainWordFile, 15)

        mnuIndi.Text = modWordReading(gstrMainWordFile, 21)
        _mnuUnit_0.Text = modWordReading(gstrMainWordFile, 22)
        _mnuUnit_1.Text = modWordReading(gstrMainWordFile, 23)
        _mnuUnit_2.Text = modWordReading(gstrMainWordFile, 24)

        mnuCustomize.Text = modWordReading(gstrMainWordFile, 25)
        mnuSet.Text = modWordReading(gstrMainWordFile, 30)
        mnuOilCooler.Text = modWordReading(gstrMainWordFile, 31)
        _mnuOilCoolerType_0.Text = modWordReading(gstrMainWordFile, 32)
        _mnuOilCoolerType_1.Text = modWordReading(gstrMainWordFile, 33)
        _mnuOilCoolerType_2.Text = modWordReading(gstrMainWordFile, 34)
        mnuIntCooler.Text = modWordReading(gstrMainWordFile, 37)
        mnuGasCooler.Text = modWordReading(gstrMainWordFile, 36)
        mnuSideLoad.Text = modWordReading(gstrMainWordFile, 38)
        mnuOil.Text = modWordReading(gstrMainWordFile, 35)
        mnuCalc.Text = modWordReading(gstrMainWordFile, 39)
        mnuVSetting.Text = modWordReading(gstrMainWordFile, 41)
        _mnuValve_0.Text = modWordReading(gstrMainWordFile, 50)
        _mnuValve_1.Text = modWordReading(gstrMainWordFile, 43)
        mnuOptionA.Text = modWordReading(gstrMainWordFile, 45)
        mnuSh.Text = modWordReading(gstrMainWordFile, 46)
        mnuDropPress.Text = modWordReading(gstrMainWordFile, 47)

        '*** 20150324 ***
        mnuRTh.Text = modWordReading(gstrMainWordFile, 57)
        mnuOptionB.Text = modWordReading(gstrMainWordFile, 300)
        '*** 20150324 ***
        mnuPSetting.Text = modWordReading(gstrMainWordFile, 301)
        _mnuPerformance_0.Text = modWordReading(gstrMainWordFile, 302)
        _mnuPerformance_1.Text = modWordReading(gstrMainWordFile, 303)
        _mnuPerformance_2.Text = modWordReading(gstrMainWordFile, 304)
        _mnuPerformance_3.Text = modWordReading(gstrMainWordFile, 305)
        _mnuPerformance_4.Text = modWordReading(gstrMainWordFile, 306)
        mnuProtect.Text = modWordReading(gstrMainWordFile, 307)
        mnuEv.Text = modWordReading(gstrMainWordFile, 308)
        mnuOilCon.Text = modWordReading(gstrMainWordFile, 318)


        mnuUSIndi.Text = modWordReading(gstrMainWordFile, 309)
        mnuCoeff.Text = modWordReading(gstrMainWordFile, 310)
        mnuRef.Text = modWordReading(gstrMainWordFile, 311)
        mnuOldSeries.Text = modWordReading(gstrMainWordFile, 312)

        mnuOperate.Text = modWordReading(gstrMainWordFile, 313)
        mnuEdition.Text = modWordReading(gstrMainWordFile, 315)
        mnuCbtn.Text = modWordReading(gstrMainWordFile, 316)
        mnuManu.Text = modWordReading(gstrMainWordFile, 314)
        mnuRefprop.Text = modWordReading(gstrMainWordFile, 54)

        mnuRefpropB.Text = modWordReading(gstrMainWordFile, 317)
        mnuJHRf.Text = modWordReading(gstrMainWordFile, 55)

        mnuHelp.Text = modWordReading(gstrMainWordFile, 48)
        mnuHelpVersionInfo.Text = modWordReading(gstrMainWordFile, 52)

        lblRef.Text = modWordReading(gstrMainWordFile, 60)
        fraComp.Text = modWordReading(gstrMainWordFile, 61)
        lblModelH.Text = modWordReading(gstrMainWordFile, 62)
        lblModelL.Text = modWordReading(gstrMainWordFile, 63)
        lblSeri.Text = modWordReading(gstrMainWordFile, 80)
        lblCyl.Text = modWordReading(gstrMainWordFile, 64)
        lblRpm.Text = modWordReading(gstrMainWordFile, 65)
        lblLoad.Text = modWordReading(gstrMainWordFile, 66)
        lblSpecial.Text = modWordReading(gstrMainWordFile, 93)
        cmdCalc.Text = modWordReading(gstrMainWordFile, 67)
        lblResult.Text = modWordReading(gstrMainWordFile, 68)
        ' Each indicator pair reuses entries 62 and 63, so these labels always show the same text
        ' as lblModelH and lblModelL.
        _lblIndiH_0.Text = modWordReading(gstrMainWordFile, 62)
        _lblIndiH_1.Text = modWordReading(gstrMainWordFile, 62)
        _lblIndiL_0.Text = modWordReading(gstrMainWordFile, 63)
        _lblIndiL_1.Text = modWordReading(gstrMainWordFile, 63)
        lblModel.Text = modWordReading(gstrMainWordFile, 69)
        lblOc.Text = modWordReading(gstrMainWordFile, 82)
        ' These two labels are not read from the word file; modOcTyp builds them from each set's
        ' pair of flags, so they show the flag state at the time of this call and stay stale if
        ' the flags change later.
        lblOcIndiH.Text = modOcTyp(mflgDXOCH, mflgWOCH)
        lblOcIndiL.Text = modOcTyp(mflgDXOCL, mflgWOCL)
        lblKW.Text = modWordReading(gstrMainWordFile, 71)
        lblRT.Text = modWordReading(gstrMainWordFile, 70)
        lblTm.Text = modWordReading(gstrMainWordFile, 72)
        lblPm.Text = modWordReading(gstrMainWordFile, 73)
        cmdPrint.Text = modWordReading(gstrMainWordFile, 74)
        cmdIndi.Text = modWordReading(gstrMainWordFile, 75)

    End Sub

    Private Sub frmCboTempPresSetting()

        Dim strAns As String = String.Empty
        Dim i As Int16
        Dim Tc As Short
        Dim Pc As Short
        Dim RT As Short
        Dim KW As Short

        ' Clearing first keeps a repeated call from appending a second copy of every unit to each
        ' list.
        cboTc.Items.Clear()
        cboTe.Items.Clear()
        cboSh.Items.Clear()
        cboSc.Items.Clear()
        cboPc.Items.Clear()
        cboPe.Items.Clear()
        cboRT.Items.Clear()
        cboKW.Items.Clear()
        cboTm.Items.Clear()
        cboShm.Items.Clear()
        cboScm.Items.Clear()
        cboPm.Items.Clear()

        'Temp
        UnitEntry_Temp(0, strAns)
        ' Entry 0 returns the item count as text; Val yields 0 for non-numeric text, so the loop
        ' below doesn't run and the temperature combos stay empty.
        Tc = Val(strAns)

        ' Entries 1 to Tc are added in order, so a combo index is the entry number minus one; with
        ' a count of 3, entries 1, 2 and 3 land at indexes 0, 1 and 2, identically in all seven
        ' temperature combos.
        For i = 1 To Tc
            UnitEntry_Temp(i, strAns)
            cboTc.Items.Add(strAns)
            cboTe.Items.Add(strAns)
            cboSh.Items.Add(strAns)
            cboSc.Items.Add(strAns)
            cboTm.Items.Add(strAns)
            cboShm.Items.Add(strAns)
            cboScm.Items.Add(strAns)
        Next i

        'Pres
        UnitEntry_Pres(0, strAns)
        ' Same count-then-entries scheme as temperature, shared by the three pressure combos so
        ' their indexes match.
        Pc = Val(strAns)

        For i = 1 To Pc
            UnitEntry_Pres(i, strAns)
            cboPc.Items.Add(strAns)
            cboPm.Items.Add(strAns)
            cboPe.Items.Add(strAns)

        Next i

        'Heat
        UnitEntry_Heat(0, strAns)
        ' Heat units fill only cboRT, again with index equal to entry number minus one.
        RT = Val(strAns)

        For i = 1 To RT
            UnitEntry_Heat(i, strAns)
            cboRT.Items.Add(strAns)
        Next i

        'Power
        modPowerEntry(0, strAns)
        ' Power units come from modPowerEntry rather than a UnitEntry routine but follow the same
        ' entry 0 count rule.
        KW = Val(strAns)

        For i = 1 To KW
            modPowerEntry(i, strAns)
            cboKW.Items.Add(strAns)
        Next i

    End Sub

    Private Sub frmCompSetting()

        ' CShort of a Boolean gives -1 for True and 0 for False, so the old-series menu check
        ' reaches ResepaSeriCboSetting as -1 or 0.
        ResepaSeriCboSetting(cboSeriH, CShort(mnuOldSeries.Checked), mstrSeriH)
        ResinCylCboSetting(cboCylH, mstrSeriH, mintCylH)
        ' Str puts a leading space before a non-negative number, so a speed of 1450 is shown as "
        ' 1450".
        txtRpmH.Text = Str(msngRpmH)
        RcLoadCboSetting(cboLoadH, mstrRef, mstrSeriH, mintCylH)

        ' Repeats the H sequence with the L fields, so both selector sets are built from the same
        ' old-series flag and the same mstrRef.
        ResepaSeriCboSetting(cboSeriL, CShort(mnuOldSeries.Checked), mstrSeriL)
        ResinCylCboSetting(cboCylL, mstrSeriL, mintCylL)
        txtRpmL.Text = Str(msngRpmL)
        RcLoadCboSetting(cboLoadL, mstrRef, mstrSeriL, mintCylL)

    End Sub


End Class
End Namespace
