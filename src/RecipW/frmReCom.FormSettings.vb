' Sets up the frmReCom form's inputs and result area: unit choice lists, compressor selections,
' fonts, oil cooler flags and a blank, disabled result panel. Unit lists are filled by asking each
' unit-entry routine for index 0, whose text is read as the count, then for indexes 1 to that
' count to get each label. Compressor lists are built in dependency order because each later list
' reads the series and cylinder fields. Oil cooler flags come from gobjRar4 and the checked oil
' cooler type menu item can then override them.
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basSQL
Imports CalroLio.Common.basUnit
Imports CalroLio.RecipW.basRecipw
Imports CalroLio.RecipW.clsRecipW

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "Variables of the Form (frmRECOM)"
    'Select Form
#End Region

#Region "Procedure of the Form (frmRECOM)"
    '=====================================================================================================
    'form set up=> Temp and Pressure Setting
    '=====================================================================================================
    Private Sub frmCboTempPresSetting()             'to set the metric and english unit temp and pressure
        Dim I As Short
        Dim strCode As String = String.Empty
        Dim intTotal_T As Short
        Dim intTotal_P As Short
        Dim intTotal_RT As Short
        Dim intTotal_KW As Short
        'TEMP   
        Call cboTc.Items.Clear()
        Call cboTe.Items.Clear()
        Call cboSh.Items.Clear()
        Call cboSc.Items.Clear()

        Call cboPc.Items.Clear()
        Call cboPe.Items.Clear()

        Call cboRT.Items.Clear()
        Call cboKW.Items.Clear()

        Call cboTm.Items.Clear()
        Call cboShm.Items.Clear()
        Call cboScm.Items.Clear()
        Call cboPm.Items.Clear()

        Call cboRequiredRT.Items.Clear()

        ' Index 0 returns the number of temperature units as text. Val turns it into the loop
        ' bound, so a non-numeric result gives 0 and leaves these lists empty. The same labels go
        ' to every temperature-type list.
        Call UnitEntry_Temp(0, strCode)
        intTotal_T = Val(strCode)
        For I = 1 To intTotal_T
            Call UnitEntry_Temp(I, strCode)
            Call cboTc.Items.Add(strCode)
            Call cboTe.Items.Add(strCode)
            Call cboSh.Items.Add(strCode)
            Call cboSc.Items.Add(strCode)

            Call cboTm.Items.Add(strCode)
            Call cboShm.Items.Add(strCode)
            Call cboScm.Items.Add(strCode)
        Next
        'PRESSURE
        Call UnitEntry_Pres(0, strCode)
        intTotal_P = Val(strCode)
        For I = 1 To intTotal_P
            Call UnitEntry_Pres(I, strCode)
            Call cboPc.Items.Add(strCode)
            Call cboPm.Items.Add(strCode)
            Call cboPe.Items.Add(strCode)
        Next
        'RT
        Call UnitEntry_Heat(0, strCode)
        intTotal_RT = Val(strCode)
        For I = 1 To intTotal_RT
            Call UnitEntry_Heat(I, strCode)
            Call cboRT.Items.Add(strCode)
            Call cboRequiredRT.Items.Add(strCode)
        Next
        'KW
        Call UNIT.modPowerEntry(0, strCode)
        intTotal_KW = Val(strCode)
        For I = 1 To intTotal_KW
            Call UNIT.modPowerEntry(I, strCode)
            Call cboKW.Items.Add(strCode)
        Next
    End Sub
    '=====================================================================================================
    'form set up=> Comp Setting
    '=====================================================================================================
    Private Sub frmCompSetting()
        ' CShort of a Boolean gives -1 when the old series menu is checked and 0 when it is not.
        ' The series list is set before the cylinder list, which takes mstrSeri, and the load list
        ' needs both mstrSeri and mintCyl.
        Call RecomSeriCboSetting(cboSeri, CShort(mnuOldSeries.Checked), mstrSeri)
        Call RecomCylCboSetting(cboCyl, mstrSeri, CShort(mnuOldSeries.Checked), mintCyl)
        ' Str puts a leading space before a non-negative number, so 1450 shows as " 1450".
        txtRpm.Text = Str(msngRpm)
        Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
    End Sub
    '=====================================================================================================
    'form set up=> FONT Setting
    '=====================================================================================================
    Private Sub frmFontSetting()
        Call modFrmFontNameSizeChange(Me)
        Call modCtrlFontNameSizeChange(lblEdition)
        Call modCtrlFontNameSizeChange(cmdCalc)
        Call modCtrlFontNameSizeChange(lblSpecial)


        Call modCtrlFontNameSizeChange(fraComp)
        Call modCtrlFontNameSizeChange(lblModel)
        Call modCtrlFontNameSizeChange(lblSeri)
        Call modCtrlFontNameSizeChange(lblCyl)
        Call modCtrlFontNameSizeChange(lblRpm)
        Call modCtrlFontNameSizeChange(lblLoad)
        Call modCtrlFontNameSizeChange(lblRef)
        Call modCtrlFontNameSizeChange(lblResult)

        Call modCtrlFontNameSizeChange(lblModel)
        Call modCtrlFontNameSizeChange(lblOc)
        Call modCtrlFontNameSizeChange(lblOcIndi)

        Call modCtrlFontNameSizeChange(lblKW)
        Call modCtrlFontNameSizeChange(lblRT)
        Call modCtrlFontNameSizeChange(cboTm)
        Call modCtrlFontNameSizeChange(cmdPrint)
        Call modCtrlFontNameSizeChange(cmdIndi)

        Call modCtrlFontNameSizeChange(fraSelect)
        Call modCtrlFontNameSizeChange(lblRquiredRT)
        Call modCtrlFontNameSizeChange(lblSelectModel)
        Call modCtrlFontNameSizeChange(cboSelectModel)

        Call modCtrlFontNameSizeChange(_btnSelect_0)
        Call modCtrlFontNameSizeChange(_btnSelect_1)
        ' The edition label gets the data font and an underline only when the first four
        ' characters of gstrEdition differ from "Eusa". The second Font constructor copies the
        ' first font and replaces its style with underline.
        If Mid(gstrEdition, 1, 4) <> "Eusa" Then
            lblEdition.Font = New System.Drawing.Font(gstrFontDataName, CSng(gsngFontDataSize), System.Drawing.FontStyle.Regular)
            lblEdition.Font = New System.Drawing.Font(lblEdition.Font, FontStyle.Underline)
        End If
    End Sub

    '=====================================================================================================
    'form set up=> oilcooler Setting
    '=====================================================================================================
    Private Sub frmOilCoolerSetting()
        ' The standard oil cooler state for the current refrigerant and series is fetched first,
        ' so the menu selection below can override it.
        Call gobjRar4.RcStdOcSetting(mstrRef, mstrSeri, mflgWithOC, mflgDXOC, mflgWOC)
        If _mnuOilCoolerType_1.Checked = True Then
            mflgDXOC = True
            mflgWOC = False
        End If

        ' This check runs after item 1, so if both items are checked, item 2's setting wins. If
        ' neither is checked, the flags stay as fetched.
        If _mnuOilCoolerType_2.Checked = True Then
            mflgDXOC = False
            mflgWOC = True
        End If
    End Sub


    '=====================================================================================================
    'form set up=> Result part false code Setting
    '=====================================================================================================
    Private Sub frmResultFalse()
        ' Puts the result panel in its empty state. Indicator texts are cleared, and the result
        ' labels, unit lists and the print and indi buttons are disabled.
        lblModel.Enabled = False
        lblModelIndi.Text = ""
        lblModelIndi.Enabled = False

        lblOc.Enabled = False
        lblOcIndi.Enabled = False
        lblOcIndi.Text = ""

        lblKW.Enabled = False
        lblKwIndi.Enabled = False
        lblKwIndi.Text = ""

        cboKW.Enabled = False

        lblRT.Enabled = False
        lblRTIndi.Enabled = False
        lblRTIndi.Text = ""

        cboRT.Enabled = False

        lblTmIndi.Enabled = False
        lblTmIndi.Text = ""

        cboTm.Enabled = False

        lblPmIndi.Enabled = False
        lblPmIndi.Text = ""

        cboPm.Enabled = False
        ' OLE colour 0 is black, so this resets the pressure indicator text colour to black.
        lblPmIndi.ForeColor = ColorTranslator.FromOle(&H0)

        cmdPrint.Enabled = False
        cmdIndi.Enabled = False
    End Sub

#End Region

End Class
End Namespace
