' Helpers for the resin calculation form that fill its unit and compressor combo boxes, derive the
' booster and oil cooler flags from menu check marks, apply fonts, store one calculation result
' row and blank the result display. They share the form's m-prefixed fields and the imported
' g-prefixed globals. The flag helpers read fields such as mstrRef, mstrSeri, msngPe and msngPc,
' so those must already hold the current selection. frmResultArraySetting copies whatever the last
' calculation left in the result fields. Flags use the VB convention of -1 for True and 0 for
' False.
Option Strict Off
Option Explicit On
Imports Newtone.ProtectKit.Win.Password
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel

Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basUnit
Imports UNIT
Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    '****************************************************
    '        ***  File Name : FrmRef04.frm   ***   
    '****************************************************

    Private Sub frmCboTempPresSetting()
        Dim strUnit As String
        Dim intTemp As Short
        Dim intIndex As Short
        strUnit = ""
        '******* Cbo: systemTemp combo box setting
        cboTc.Items.Clear()
        cboTe.Items.Clear()
        cboSh.Items.Clear()
        cboSc.Items.Clear()
        '******* Cbo:995/996 Pres comb setting
        cboPc.Items.Clear()
        cboPe.Items.Clear()
        '******* Cbo: 1000 Heat combo box setting
        cboRT.Items.Clear()
        cboKW.Items.Clear()
        cboRequiredRT.Items.Clear()
        '******* Cbo: SI mode output temperature setting
        cboGCout.Items.Clear()

        ' Each UnitEntry routine is called with index 0 first, and the text it returns is taken as
        ' the number of entries. With a count of "3", the loop then asks for entries 1 to 3 and
        ' adds each returned label. A non-numeric text would make CShort throw.
        intIndex = 0
        UnitEntry_Temp(intIndex, strUnit)
        For intTemp = 1 To CShort(strUnit)
            ' strUnit is reused for the label, so the loop bound is fixed before this call
            ' overwrites it. All five temperature combos get the same list in the same order, so
            ' their indexes line up.
            UnitEntry_Temp(intTemp, strUnit)
            '*** Cbo: SystemTemperature ComboBox list setting
            cboTc.Items.Add((strUnit))
            cboTe.Items.Add((strUnit))
            cboSh.Items.Add((strUnit))
            cboSc.Items.Add((strUnit))
            '******* Cbo: SI mode output temperature setting
            cboGCout.Items.Add(strUnit)
        Next
        ' Pressure, heat and power lists follow the same count-then-entries pattern. cboRT and
        ' cboRequiredRT share the heat list. cboKW alone takes the power list.
        intIndex = 0
        UnitEntry_Pres(intIndex, strUnit)
        For intTemp = 1 To CShort(strUnit)
            UnitEntry_Pres(intTemp, strUnit)
            cboPc.Items.Add((strUnit))
            cboPe.Items.Add((strUnit))
        Next


        intIndex = 0
        UnitEntry_Heat(intIndex, strUnit)
        For intTemp = 1 To CShort(strUnit)
            UnitEntry_Heat(intTemp, strUnit)
            '1000 RT&kw button setting
            cboRT.Items.Add((strUnit))
            cboRequiredRT.Items.Add((strUnit))
        Next

        intIndex = 0
        UNIT.modPowerEntry(intIndex, strUnit)
        For intTemp = 1 To CShort(strUnit)
            UNIT.modPowerEntry(intTemp, strUnit)
            cboKW.Items.Add((strUnit))
        Next
    End Sub

    Private Sub frmCompSetting()


        ' CShort of a Boolean gives -1 when the old-series menu is checked and 0 when it is not.
        ' The cylinder and load combos depend on mstrSeri and mintCyl, so this series step comes
        ' first.
        basRECIPW.ResinSeriCboSetting(cboSeri, CShort(mnuOldSeries.Checked), mstrSeri, gstrEdition)
        basRECIPW.ResinCylCboSetting(cboCyl, mstrSeri, mintCyl)

        ' Str puts a leading space before a non-negative number, so 1450 shows as " 1450".
        txtRpm.Text = Str(msngRpm)


        basRECIPW.RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
    End Sub

    Private Sub frmflgBoosterSetting()
        '*******************************************
        '********* Qf debug 2002.02.28

        mflgBooster = 0
        If Me._mnuValve_0.Checked = True Then 'auto valve
            Dim intValChk As Short
            ' The auto check is given the suction pressure reduced by msngDrPs and the discharge
            ' pressure raised by msngDrPd. Only a result of -1 turns the flag on.
            gobjRar4.BooostrValChk(mstrRef, msngPe - msngDrPs, msngPc + msngDrPd, intValChk)
            If intValChk = -1 Then mflgBooster = -1
        End If
        If Me._mnuValve_1.Checked = True Then
            mflgBooster = 0
        End If
        If Me._mnuValve_2.Checked = True Then
            mflgBooster = -1
        End If
    End Sub

    Private Sub frmflgOilCoolerSetting()

        ' The three oil cooler flags are first set from the refrigerant and series defaults. The
        ' menu choices below then overwrite all three together. If neither menu item is checked,
        ' the defaults stand.
        gobjRar4.RcStdOcSetting(mstrRef, mstrSeri, mflgWithOC, mflgDXOC, mflgWOC)
        '*******************************************s
        If Me._mnuOilCoolerType_1.Checked = True Then 'WOC
            mflgWithOC = -1
            mflgDXOC = -1
            mflgWOC = 0
        End If

        If Me._mnuOilCoolerType_2.Checked = True Then 'DXOC
            mflgWithOC = -1
            mflgDXOC = 0
            mflgWOC = -1
        End If

    End Sub
    Private Sub frmFontSetting()

        '************************************************************************************************
        'Title   : Setting form Font name,size Procedure  
        'Date.   : 2001.00.00
        '************************************************************************************************

        '---------------------------------------------------------------------------------------
        '1. Form Font name & Size setting  ***
        '---------------------------------------------------------------------------------------

        basRECIPW.modFrmFontNameSizeChange(Me)
        '--------------------------------------------

        '---------------------------------------------------------------------------------------
        '2. Ctlr  Font name & Size setting  ***
        '---------------------------------------------------------------------------------------

        '1. Frame1  setting
        basRECIPW.modCtrlFontNameSizeChange(lblEdition)
        basRECIPW.modCtrlFontNameSizeChange(fraComp)
        basRECIPW.modCtrlFontNameSizeChange(lblSeri)
        basRECIPW.modCtrlFontNameSizeChange(lblCyl)
        basRECIPW.modCtrlFontNameSizeChange(lblRpm)
        basRECIPW.modCtrlFontNameSizeChange(lblLoad)
        basRECIPW.modCtrlFontNameSizeChange(cmdCalc)

        '2. Frame2  setting
        basRECIPW.modCtrlFontNameSizeChange(lblRef)
        basRECIPW.modCtrlFontNameSizeChange(lblResult)
        basRECIPW.modCtrlFontNameSizeChange(lblModel)
        basRECIPW.modCtrlFontNameSizeChange(lblOc)
        basRECIPW.modCtrlFontNameSizeChange(lblOcIndi)
        basRECIPW.modCtrlFontNameSizeChange(lblRT)
        basRECIPW.modCtrlFontNameSizeChange(lblKW)
        basRECIPW.modCtrlFontNameSizeChange(cmdPrint)
        basRECIPW.modCtrlFontNameSizeChange(cmdIndi)

        basRECIPW.modCtrlFontNameSizeChange(fraSelect)
        basRECIPW.modCtrlFontNameSizeChange(lblRquiredRT)
        basRECIPW.modCtrlFontNameSizeChange(lblSelectModel)
        basRECIPW.modCtrlFontNameSizeChange(cboSelectModel)
        basRECIPW.modCtrlFontNameSizeChange(_btnSelect_0)
        basRECIPW.modCtrlFontNameSizeChange(_btnSelect_1)
        basRECIPW.modCtrlFontNameSizeChange(lblSpecial)

        ' Editions whose name starts with "Eusa" leave lblEdition with the font given above and
        ' skip the underline below.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then

            Exit Sub
        End If
        lblEdition.Font = New Font(gstrFontDataName, gsngFontDataSize, FontStyle.Regular)
        ' The underline is built from the regular font just created, so it keeps the global font
        ' name and size.
        lblEdition.Font = New Font(lblEdition.Font, FontStyle.Underline)

    End Sub
    ''' <summary>
    ''' Count picks the row, and columns 1 to 33 hold the current results in a fixed order that
    ''' readers of msngResult must follow. Count is not changed here even though it is passed ByRef.
    ''' </summary>
    Private Sub frmResultArraySetting(ByRef Count As Short)
        '*******************************************************
        '************* Data Array setig    2002.08.24
        '*******************************************************

        msngResult(Count, 1) = msngRT
        msngResult(Count, 2) = msngKw
        msngResult(Count, 3) = msngRpm
        ' The integer load setting is stored in the Single array along with the measured values.
        msngResult(Count, 4) = mintLoad
        msngResult(Count, 5) = msngTc
        msngResult(Count, 6) = msngTe
        msngResult(Count, 7) = msngTs
        msngResult(Count, 8) = msngPs
        msngResult(Count, 9) = msngPd
        msngResult(Count, 10) = msngVTH
        msngResult(Count, 11) = msngTd
        msngResult(Count, 12) = msngGL
        msngResult(Count, 13) = msngOHR
        msngResult(Count, 14) = msngEv 'volumetric efficiency

        msngResult(Count, 15) = msngQvs
        msngResult(Count, 16) = msngQvd
        msngResult(Count, 17) = msngQmd
        msngResult(Count, 18) = msngCOP
        ' Columns 19 to 24 come from globals rather than form fields, so they hold whatever the
        ' last calculation left there.
        msngResult(Count, 19) = gsngTo
        msngResult(Count, 20) = gsngTb
        msngResult(Count, 21) = gsngToL
        msngResult(Count, 22) = gsngTbL
        msngResult(Count, 23) = gsngTu
        msngResult(Count, 24) = gsngTf

        msngResult(Count, 25) = msngJHR
        msngResult(Count, 26) = msngOilconsumption
        msngResult(Count, 27) = msngGD2
        msngResult(Count, 28) = msngRTh
        msngResult(Count, 29) = msngCOPh
        msngResult(Count, 30) = msngCOPt
        msngResult(Count, 31) = msngGcOut
        msngResult(Count, 32) = msngOilaftersepa
        msngResult(Count, 33) = msngEad
        ' The booster flag and the flywheel text go into the separate msngResultmsg array, under
        ' the same row index.
        msngResultmsg(Count, 1) = mflgBooster
        msngResultmsg(Count, 2) = gstrFlyWheel
    End Sub
    Private Sub frmResultFalse()


        '*********************************************************
        '*************** Qf debug start 2002.01.22 ****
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
        cmdPrint.Enabled = False
        cmdIndi.Enabled = False
    End Sub

End Class
End Namespace
