' Keeps the form's menu check marks and a set of Temp copies of global settings in step with the
' global settings. It fills cboRef from the tab-separated lists that gobjRefrigerant returns, and
' reacts to refrigerant and model tree selections by setting up oil properties and the dependent
' state again. Code that changes cboRef's items or selection raises mblnFlgCLoad first, so
' cboRef_SelectedIndexChanged_Event returns at once instead of recomputing partway through.
' tvwModel_NodeClick_Event clears mblnFlgCChange on entry and sets it again on exit. gintCycle
' picks the path: 1 works with _tvwModel_0 alone, while 2 drives both trees as a high and a low
' stage.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Imports CalroLio.Common.basGlobal

Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

#Region "Project to Control"
    ''' <summary>
    ''' Copies global settings into menu Checked states and into their Temp twins, reading globals
    ''' only. Each option group is cleared first and then one item is checked from its index. An
    ''' index outside the Case values leaves the whole group unchecked.
    ''' </summary>
    Private Sub ProjectToControl()

        '***** Project to Control *****
        _mnuUnit_0.Checked = False                                          'Metric
        _mnuUnit_1.Checked = False                                          'English
        _mnuUnit_2.Checked = False                                          'KaruFigal
        ' If gintSMnuUnit is not 0, 1 or 2, all three unit items stay unchecked because they were
        ' cleared just above.
        Select Case gintSMnuUnit                                            'gintSMnuUnit = 0 - 2
            Case 0
                _mnuUnit_0.Checked = True                                   'Metric
            Case 1
                _mnuUnit_1.Checked = True                                   'English
            Case 2
                _mnuUnit_2.Checked = True                                   'KaruFigal
        End Select
        mnuBeep.Checked = gblnFlgMnuBeep                                    'gblnFlgMnuBeep    = False / True
        mnuUSIndi.Checked = gblnSMnuUSindi                                  'gblnSMnuUSindi    = False / True
        mnuInjStop.Checked = gblnMnuInjStop                                 'gblnMnuInjStop    = False / True
        mnuInjStopL.Checked = gblnMnuInjStopL                               'gblnMnuInjStopL   = False / True
        _mnuSpecial_ktrq_Pra_0.Checked = False                              'C=3.118[kW]
        _mnuSpecial_ktrq_Pra_1.Checked = False                              'C=3.18[kW]
        _mnuSpecial_ktrq_Pra_2.Checked = False                              'C=3.0+3.0*Lv[kW]
        _mnuSpecial_ktrq_Pra_3.Checked = False                              'C=2.0+2.0*Lv+V
        ' Same clear-then-check pattern as the unit group: for example, gintFlgMnuKtrq = 2 leaves
        ' only _mnuSpecial_ktrq_Pra_2 checked.
        Select Case gintFlgMnuKtrq                                          'gintFlgMnuKtrq    = 0 - 3
            Case 0
                _mnuSpecial_ktrq_Pra_0.Checked = True                       'C=3.118[kW]
            Case 1
                _mnuSpecial_ktrq_Pra_1.Checked = True                       'C=3.18[kW]
            Case 2
                _mnuSpecial_ktrq_Pra_2.Checked = True                       'C=3.0+3.0*Lv[kW]
            Case 3
                _mnuSpecial_ktrq_Pra_3.Checked = True                       'C=2.0+2.0*Lv+V
        End Select
        ' The pressure option and both pressure values are copied into their Temp globals; the
        ' source globals are not changed here.
        gintFlgOptPresTemp = gintFlgOptPres
        gdblPres0Temp = gdblPres0
        gdblPres1Temp = gdblPres1
        mnuSL.Checked = gblnFlgSMnuSL                                       'gblnFlgSMnuSL      = False / True
        mnuLsc.Checked = gblnFlgSMnuIntCooler                               'gblnFlgSMnuIntCooler = True / False
        mnuRef.Checked = gblnFlgSMnuRef                                     'gblnFlgSMnuRef     = True / False
        mnuRefprop.Checked = gblnFlgSMnuRefprop                             'gblnFlgSMnuRefprop = True / False
        mnuSpecial_OldR134a.Checked = gblnFlgMnuOldR134a                    'gblnFlgMnuOldR134a = False / True
        mnuSpecial_OldR404AR507A.Checked = gblnFlgMnuOldR404                'gblnFlgMnuOldR404  = False / True
        gintFlgOptShTemp = gintFlgOptSh
        gdblTxtShTemp = gdblTxtSh
        gdblFlgTxtDrPdTemp = gdblFlgTxtDrPd
        gdblFlgTxtDrPsTemp = gdblFlgTxtDrPs
        mnuPro.Checked = gblnFlgMnuPro                                      'gblnFlgMnuPro      = False / True
        mnuProO.Checked = gblnFlgMnuProO                                    'gblnFlgMnuProO     = False / True
        _mnuSpecialB_Oilsup_0.Checked = gblnFlgOilsup0                      'gblnFlgOilsup0     = False / True
        _mnuSpecialB_Oilsup_1.Checked = gblnFlgOilsup1                      'gblnFlgOilsup1     = False / True
        ' Only _mnuENA_1 is cleared and set in this group. Cases 0 and 2 touch no menu item, so a
        ' check mark appears only when gintFlgMnuENA is 1.
        _mnuENA_1.Checked = False                                           'E=0.7*V+175C
        Select Case gintFlgMnuENA                                           'gintFlgMnuENA     = 0 - 2
            Case 0                                                          'E=0.7*V+275C

            Case 1
                _mnuENA_1.Checked = True                                    'E=0.7*V+175C
            Case 2                                                          'E=(V+300)/3
        End Select
        mnuEv.Checked = gblnFlgMnuEv                                        'gblnFlgMnuEv      = False / True
        mnuSEad.Checked = gblnFlgMnuSEad                                    'gblnFlgMnuSEad    = True / False
        mnuSEis.Checked = gblnFlgMnuSEis                                    'gblnFlgMnuSEis    = False / True
        mnuRefpropB.Checked = gblnFlgSMnuRefpropB                           'gblnFlgMnuRefpropB = False / True
        mnuJKport.Checked = gblnFlgMnuJKport                                '2000/08/07
        ' From here to the end of the method, each remaining global is copied into its Temp twin
        ' (oil, factor, option, motor, frequency and sub-form flags) with no conversion.
        gdblTxtEvFHTemp = gdblTxtEvFH                                       '2000/02/21
        gdblTxtBKWFHTemp = gdblTxtBKWFH
        gdblOilFactor0Temp = gdblOilFactor0
        gdblOilFactor1Temp = gdblOilFactor1
        gdblTxtEvFLTemp = gdblTxtEvFL
        gdblTxtBKWFLTemp = gdblTxtBKWFL
        gdblOilFactor2Temp = gdblOilFactor2
        gdblOilFactor3Temp = gdblOilFactor3
        _mnuSpecialB_Oilsup_2.Checked = gblnFlgMnuOilsup                    '2000/02/21
        mnuKeisuu.Checked = gblnFlgMnuKeisuu                                '2000/02/22
        gintFlgoptOilCoolerTemp = gintOptOilCooler                          '2000/12/14
        gblnchkAquamizerWithWaterTemp = gblnchkAquamizerWithWater
        gdblTxtShhTemp = gdblTxtShh
        gdblTxtToilTemp = gdblTxtToil
        gdblTxtPoilTemp = gdblTxtPoil
        gdblTxtdPoilTemp = gdblTxtdPoil
        gblnChkOil0Temp = gblnChkOil0
        gblnChkOil1Temp = gblnChkOil1
        gdblTxtProp0Temp = gdblTxtProp0
        gdblTxtProp1Temp = gdblTxtProp1
        gintOptKeisikiTemp = gintOptKeisiki
        gintOptMotorTemp = gintOptMotor
        gintOptJackeTemp = gintOptJacke
        gintOptFrequencyTemp = gintOptFrequency
        gblnfrmDropPressTemp = gblnfrmDropPress
        gblnfrmKtrqTemp = gblnfrmKtrq
        gblnfrmMHSiniTemp = gblnfrmMHSini
        gblnfrmOilTemp = gblnfrmOil
        gblnfrmOilCoolerTemp = gblnfrmOilCooler
        gblnfrmOptionFactorTemp = gblnfrmOptionFactor
        gblnfrmSuperHeatTemp = gblnfrmSuperHeat
        gblnChkFactorTemp = gblnChkFactor

    End Sub
#End Region

#Region "tvwModel"

#Region "AddJKport"
    '*****************************************************************************************
    '*    tvwModel = JKport                                                                  *
    '*****************************************************************************************
    Private Sub AddJKport()

        ' Only a two-stage cycle does anything here. For gintCycle 1, or any other value, the
        ' menu, the flags and both trees are left untouched.
        Select Case gintCycle                                               'gintCycle         = 1 / 2
            Case 1
            Case 2
                mnuJKport.Checked = True
                gblnFlgJKport = True
                ' Both trees are emptied first, then GetModelTreeView is given each tree with its
                ' matching mnodModel entry.
                _tvwModel_0.Nodes.Clear()
                _tvwModel_1.Nodes.Clear()
                GetModelTreeView(_tvwModel_0, mnodModel(0))
                mnodModel(0).EnsureVisible()
                ' Selects the node that GetSelectNode finds for the fixed model string in tree 0.
                _tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, "125L**-M")
                ' gblnFlgBooster is raised only around the call that fills the low-stage tree and
                ' is lowered right after, so code running later sees it False.
                gblnFlgBooster = True
                GetModelTreeView(_tvwModel_1, mnodModel(1))
                gblnFlgBooster = False
                mnodModel(1).EnsureVisible()
        End Select

    End Sub
#End Region

#End Region

#Region "Repeat Write"
    ''' <summary>
    ''' Redisplays the stored working values in whatever unit each combo currently shows. Absolute
    ''' temperatures go through IndiUnitCh_Temp, temperature differences through IndiUnitCh_dTemp,
    ''' pressures through IndiUnitCh_Pres, and the result is formatted by RoundFormat for that unit.
    ''' </summary>
    Private Sub RepeatWrite()

        Dim dblValue As Double
        Dim strUnit As String

        strUnit = cboTc.Text
        dblValue = IndiUnitCh_Temp(strUnit, gdblTc)
        txtTc.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboTe.Text
        dblValue = IndiUnitCh_Temp(strUnit, gdblTe)
        txtTe.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboSh.Text
        dblValue = IndiUnitCh_dTemp(strUnit, gdblSh)
        txtSh.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboSc.Text
        dblValue = IndiUnitCh_dTemp(strUnit, gdblSc)
        txtSc.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboShm.Text
        dblValue = IndiUnitCh_dTemp(strUnit, gdblShm)
        txtShm.Text = RoundFormat(dblValue, strUnit)                                                                    '20001031
        strUnit = cboScm.Text
        dblValue = IndiUnitCh_dTemp(strUnit, gdblScm)
        txtScm.Text = RoundFormat(dblValue, strUnit)                                                                    '20001031
        ' gdblTm has no unit combo of its own, so it is shown in cboTe's unit.
        strUnit = cboTe.Text
        dblValue = IndiUnitCh_Temp(strUnit, gdblTm)
        _lbltm_0.Text = RoundFormat(dblValue, strUnit)                                                                  '20001031
        strUnit = cboPd.Text
        dblValue = IndiUnitCh_Pres(strUnit, gdblPd)
        txtPd.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboPs.Text
        dblValue = IndiUnitCh_Pres(strUnit, gdblPs)
        txtPs.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        ' Likewise gdblPm borrows cboPs's unit for its label.
        strUnit = cboPs.Text
        dblValue = IndiUnitCh_Pres(strUnit, gdblPm)
        _lblpm_0.Text = RoundFormat(dblValue, strUnit)                                                                  '20001031
        ' Capacity and shaft power use their own converters, IndiUnitCh_Heat and IndiUnitCh_Power.
        strUnit = cboRT.Text
        dblValue = IndiUnitCh_Heat(strUnit, gdblRt)
        txtRt.Text = RoundFormat(dblValue, strUnit)                                                                     '20001031
        strUnit = cboKW.Text
        dblValue = IndiUnitCh_Power(strUnit, gdblKw)
        txtBkw.Text = RoundFormat(dblValue, strUnit)                                                                    '20001031

    End Sub
#End Region

#Region "ChangeCboRef - To Nomal Refrigerant Code from Refprop Mixed Refrigerant Code"
    ''' <summary>
    ''' Selects the cboRef item equal to gstrRef, keeping gdblLoIpH at the value it had before the
    ''' selection. If no item matches, the selection is left as it is and gdblLoIpH is still written
    ''' back.
    ''' </summary>
    Private Sub ChangeCboRef()

        Dim strTemp As String
        Dim blnTempChange As Boolean
        Dim intIndex As Int32                                               'Long -> Int32 #004

        ' gdblLoIpH is captured before the selection changes and assigned back afterwards.
        strTemp = gdblLoIpH
        For intIndex = 0 To cboRef.Items.Count - 1
            If cboRef.Items.Item(intIndex).Equals(gstrRef) Then
                ' mblnFlgCLoad is True during the direct call below, so
                ' cboRef_SelectedIndexChanged_Event returns at its first check and does not
                ' recompute.
                mblnFlgCLoad = True
                cboRef.SelectedIndex = intIndex
                cboRef_SelectedIndexChanged_Event()
                mblnFlgCLoad = False
                Exit For
            End If
        Next
        ' mblnFlgCChange is saved and cleared only around the write-back of gdblLoIpH, then
        ' restored to its previous value.
        blnTempChange = mblnFlgCChange                                      'Chage Stop. Temporary
        mblnFlgCChange = False                                              'Chage Stop. Temporary
        gdblLoIpH = CDbl(strTemp)
        mblnFlgCChange = blnTempChange                                      'Chage Restore. Temporary

    End Sub
#End Region

#Region "cboRef_SelectedIndexChanged"
    '********************************************************************************************************************
    '*    cboRef_SelectedIndexChanged                                                                                   *
    '********************************************************************************************************************
    Private Sub cboRef_SelectedIndexChanged_Event()

        Dim dblTemp As Double
        Dim strTemp As String
        Dim strLine As String
        Dim intFile As Int16
        Dim strData() As Int32                                              'Long -> Int32 #004

        ' Returns at once while code is filling or selecting cboRef.
        If mblnFlgCLoad Then Exit Sub                                       '2002/11/12

        strTemp = String.Empty
        ' The previous refrigerant is kept in mstrRefMemo before gstrRef takes the newly selected
        ' text.
        mstrRefMemo = gstrRef
        gstrRef = cboRef.Text
        ' Only "DME" goes through the fluid file check. Every other refrigerant jumps straight to
        ' ChangeRef.
        Select Case gstrRef
            Case "DME"
                ' The check picks a fluid file path by gintRefpropVer, opens it and reads one
                ' line. Any error, such as a missing file, jumps to Err_DME. An unmatched version
                ' number leaves strTemp empty, so FileOpen is called with an empty path.
                On Error GoTo Err_DME                                       'Add 2005/06/16
                ' dblTemp marks success: it stays 100 unless Err_DME sets it to 0.
                dblTemp = 100.0                                             'Add 2005/06/16
                Select Case gintRefpropVer
                    Case 601
                        strTemp = "C:\REFPROP\FLUIDS\DME.FLD" '2000/05/22
                    Case 700
                        strTemp = "C:\Program Files\NIST\RefProp7\fluids\DME.FLD" ' 2003/10/15
                    Case 800
                        strTemp = "C:\Program Files\REFPROP\fluids\DME.FLD" '2007/10/26
                End Select
                ' FreeFile supplies an unused file number, which is opened for input and closed
                ' after the first line is read.
                intFile = FreeFile()
                FileOpen(intFile, strTemp, OpenMode.Input)
                Do While Not EOF(intFile)
                    strLine = LineInput(intFile)                            '2000/05/22
                    Exit Do
                Loop
                ' This FileClose overload takes an array of file numbers, so the single number is
                ' wrapped in a one-element array.
                ReDim strData(0)
                strData(0) = intFile
                FileClose(strData)
            Case Else
                GoTo ChangeRef
        End Select

Restore_DME:
        ' The error handler is switched off so that errors after this point are not routed to
        ' Err_DME.
        On Error GoTo 0                                                     'Add 2005/06/16
        ' Worked case: if the DME file cannot be opened, Err_DME sets dblTemp to 0, and here the
        ' selection is reset to the InitializeRef default before continuing to ChangeRef.
        If dblTemp <= 0 Then
            Me.Refresh()
            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End If

ChangeRef:
        ' ProtectRefrigerant returns a code for the refrigerant. "Y" resets the selection to the
        ' default and clears gblnFlgRefRef, "R" or "RI" sets it, "N" clears it, and any other code
        ' leaves it unchanged.
        strTemp = ProtectRefrigerant(gstrRef)
        Select Case strTemp
            Case "Y"
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                gblnFlgRefRef = False
            Case "R", "RI"
                gblnFlgRefRef = True
            Case "N"
                gblnFlgRefRef = False
            Case Else
        End Select

        Me.Refresh()
        'Add Start 2007/04/24
        If gintCycle = 1 Then
            'Edit VS2010 Start 2012/01/14 Endless loop Error Prevention
            If Not gstrDiam = "1290SSC" And Not gstrDiam = "1410SSC" Then
                'Edit VS2010 E n d   2012/01/14 Endless loop Error Prevention
                Select Case gstrRef
                    ' Applies only to a single-stage cycle whose gstrDiam is neither of the two
                    ' excluded values. AMMONIA runs frmComp1stOilInj, while every other
                    ' refrigerant forces the low injection stop on in both the flag and its menu.
                    Case "AMMONIA"
                        frmComp1stOilInj()
                    Case Else
                        gblnFlgInjStopL = True
                        mnuInjStopL.Checked = True
                End Select
            End If
        End If
        'Add End   2007/04/24

        gdblToil = InitializeToil(gstrSeri, gstrDiam)                       '20001107
        ' gdblSHoil and gdblDoil are set to -1 just before InitializePropOil receives them along
        ' with the refrigerant and oil flags. The same reset comes before every InitializePropOil
        ' call in this form's code.
        gdblSHoil = -1                                                      '20001121
        gdblDoil = -1                                                       '20001121
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                                                                            '20010115
        frmCompMainComputing()
        ' Ends the normal path so execution does not fall into the Err_DME handler below.
        Exit Sub

Err_DME:                                                                    'Add 2005/06/16
        ' Error path of the DME check: marks the check as failed and resumes at Restore_DME, where
        ' the selection is reset.
        dblTemp = 0.0                                                       'Add 2005/06/16
        Resume Restore_DME                                                  'Add 2005/06/16

    End Sub
#End Region

#Region "AddRefprop Sub"
    '*****************************************************************************************
    '*    AddRefprop                                                                         *
    '*****************************************************************************************
    Private Sub AddRefprop()

        Dim aryList() As String
        Dim strList As String
        Dim i As Int32                                                      'Integer -> Int32 #004

        ' mblnFlgCLoad stays raised until the list is rebuilt and a default is selected, so those
        ' changes do not run the selection event.
        mblnFlgCLoad = True
        mnuRefprop.Checked = False
        ' The FlgRefprop setting is copied from gobjRefrigerant to gobjRas_Per, gobjRas_Limit and
        ' gobjRas_Prop, so all four objects hold the same value.
        With gobjRefrigerant
            .FlgRefprop = True
            gobjRas_Per.FlgRefprop = .FlgRefprop
            gobjRas_Limit.FlgRefprop = .FlgRefprop
            gobjRas_Prop.FlgRefprop = .FlgRefprop
        End With
        With gobjRefrigerant
            ' The version number is passed along in the same way, taken from gintRefpropVer.
            .intRefpropVer = gintRefpropVer
            gobjRas_Per.intRefpropVer = .intRefpropVer
            gobjRas_Limit.intRefpropVer = .intRefpropVer
            gobjRas_Prop.intRefpropVer = .intRefpropVer
        End With
        ' In this mode mnuRef is disabled and mnuRefpropB is enabled. mnuRefprop is unchecked
        ' first and checked again here.
        mnuRef.Enabled = False
        mnuRefpropB.Enabled = True
        mnuRefprop.Checked = True
        If gblnFlgRefRef Then gblnFlgRefRef = False
        ' gstrRef is reset to the InitializeRef default before the list is rebuilt.
        gstrRef = InitializeRef()
        cboRef.Items.Clear()
        With gobjRefrigerant
            ' ZList returns names separated by tabs. Empty pieces, for example those produced by a
            ' trailing or doubled tab, are skipped rather than added as blank items.
            strList = gobjRefrigerant.ZList()
            aryList = strList.Split(vbTab)
            For i = 0 To aryList.Length - 1
                If aryList(i) = String.Empty Then
                Else
                    cboRef.Items.Add(aryList(i))
                End If
            Next i
            ' The default from InitializeRef is selected by its position in the new list.
            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End With
        cboRef.BackColor = Color.Cyan
        gdblSHoil = -1                                                      '20001121
        gdblDoil = -1                                                       '20001121
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                                                                            '20010326
        mblnFlgCLoad = False
        ' The load flag is lowered before the refresh and the main computation, so later user
        ' selections reach the event routine again.
        Me.Refresh()
        frmCompMainComputing()

    End Sub
#End Region

#Region "AddRefpropB Sub"
    '*****************************************************************************************
    '*    AddRefpropB                                                                        *
    '*****************************************************************************************
    Private Sub AddRefpropB()

        ' Same sequence as AddRefprop, but the list comes from ZList_Refprop, and the FlgRefprop
        ' and version settings are not copied to the other objects.
        Dim aryList() As String
        Dim strList As String
        Dim i As Int32                                                      'Integer -> Int32 #004

        mblnFlgCLoad = True
        mnuRefpropB.Checked = True
        If gblnFlgRefRef Then gblnFlgRefRef = False
        gstrRef = InitializeRef()
        cboRef.Items.Clear()
        strList = gobjRefrigerant.ZList_Refprop()
        aryList = strList.Split(vbTab)
        For i = 0 To aryList.Length - 1
            If aryList(i) = String.Empty Then
            Else
                cboRef.Items.Add(aryList(i))
            End If
        Next i
        ' A default is selected only when the list has at least one item. An empty list leaves
        ' cboRef with no selection.
        If 0 < cboRef.Items.Count Then
            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End If
        gdblSHoil = -1                                                      '20001121
        gdblDoil = -1                                                       '20001121
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                                                                            '20010326
        mblnFlgCLoad = False
        Me.Refresh()
        frmCompMainComputing()
        ' Puts the cursor back to the default after the computation.
        Cursor.Current = Cursors.Default

    End Sub
#End Region

#Region "AddCboRef Sub"
    '*****************************************************************************************
    '*    AddCboRef                                                                          *
    '*****************************************************************************************
    Private Sub AddCboRef()

        ' Switches mnuRef. When it is unchecked, it becomes checked, mnuRefprop is disabled and
        ' cboRef is refilled from ZList. When it is already checked, mnuRefprop is enabled and
        ' mnuRef and cboRef are handed to NullRefClear.
        Dim aryList() As String
        Dim strList As String
        Dim i As Int32                                                      'Integer -> Int32 #004

        mblnFlgCLoad = True
        Select Case mnuRef.Checked
            Case False
                mnuRefprop.Enabled = False
                mnuRef.Checked = True
                cboRef.Items.Clear()
                With gobjRefrigerant
                    strList = gobjRefrigerant.ZList()
                    aryList = strList.Split(vbTab)
                    For i = 0 To aryList.Length - 1
                        If aryList(i) = String.Empty Then
                        Else
                            cboRef.Items.Add(aryList(i))
                        End If
                    Next i
                    ' Unlike AddRefprop, this reselects the current gstrRef through
                    ' gobjRefrigerant.GetComboBox_ListIndex rather than going back to the
                    ' InitializeRef default.
                    cboRef.SelectedIndex = .GetComboBox_ListIndex(gstrRef)
                End With
            Case True
                mnuRefprop.Enabled = True
                NullRefClear(mnuRef, cboRef)
        End Select
        mblnFlgCLoad = False
        Me.Refresh()
        frmCompMainComputing()

    End Sub
#End Region

#Region "Change_tvwModel"
    ''' <summary>
    ''' Does nothing when no high-stage model name is set. Otherwise it selects the named node in
    ''' tree 0 and runs the node-click logic for index 0 directly.
    ''' </summary>
    Private Sub Change_tvwModel_0()

        If "".Equals(gstrModel_name) Then Exit Sub
        _tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, gstrModel_name)
        tvwModel_NodeClick_Event(0)
        _tvwModel_0.Focus()

    End Sub

    ''' <summary>
    ''' Also requires a two-stage cycle, because only then is tree 1 in use.
    ''' </summary>
    Private Sub Change_tvwModel_1()

        'Seri cboRef Change Count Redraw "Endless loop"
        If "".Equals(gstrModelL_name) = True Or Not gintCycle = 2 Then Exit Sub '20001107
        _tvwModel_1.SelectedNode = GetSelectNode(_tvwModel_1.Nodes, gstrModelL_name)
        tvwModel_NodeClick_Event(1)
        ' Tree 0 is focused first and tree 1 last, so focus ends on tree 1.
        _tvwModel_0.Focus()
        _tvwModel_1.Focus()

    End Sub
#End Region

#Region "tvwModel_NodeClick_Event"
    ''' <summary>
    ''' For gintCycle 1 the index is ignored and the model is read from tree 0. For gintCycle 2 the
    ''' index picks the tree whose properties are read. Any other cycle value changes nothing except
    ''' the mblnFlgCChange flag.
    ''' </summary>
    Private Sub tvwModel_NodeClick_Event(ByVal index As Int16)

        Dim strSeriS As String
        Dim strDiamS As String
        Dim strLengS As String = String.Empty
        Dim strPortS As String = String.Empty

        ' mblnFlgCChange stays False for the whole routine and is set True again at the end.
        mblnFlgCChange = False

        Select Case gintCycle                                               'gintCycle         = 1 / 2
            Case 1
                'Prop Seri, Diam, A, B, and cboRef  Read
                frmCompcboPHTrue()
                frmComptxtPHTempTrue()                                      '20001006
                frmComptxtPHPresTrue()                                      '20001006
                ' strSeriS holds mstrCompModel as it was before GetModelPropertyTreeView is called
                ' with it, so the two checks below test that earlier value.
                strSeriS = mstrCompModel
                GetModelPropertyTreeView(GetSelectNode(_tvwModel_0.Nodes, gstrModel_name), mstrCompSeri, gstrModel_name, _
                                         mstrCompModel, strLengS, strPortS, mstrCompSpeedReg)         '20001108
                If strSeriS = "1290SSC" Or strSeriS = "1410SSC" Then gintFlgPN46 = 2 '20010226
                If VB.Left(strSeriS, 2) = "40" Then gintFlgPN46 = 2
                ' The gintFlgPN46 rules, in order: any positive value becomes 2, then 1 if
                ' _mnuSpecialB_Oilsup_0 is checked, then 0 if mstrCompModel now starts with "40",
                ' then 0 unless characters 11 to 14 of gstrEdition match one of the two listed
                ' tags. Example: a value of 2 with Oilsup_0 checked becomes 1, and ends at 0 if
                ' the edition tag is neither.
                If gintFlgPN46 > 0 Then
                    gintFlgPN46 = 2
                    If _mnuSpecialB_Oilsup_0.Checked Then gintFlgPN46 = 1
                    If VB.Left(mstrCompModel, 2) = "40" Then gintFlgPN46 = 0
                    If Not Mid(gstrEdition, 11, 4) = "Pjpn" And Not Mid(gstrEdition, 11, 4) = "Plab" Then gintFlgPN46 = 0
                End If
                gdblSHoil = -1                                              '20001121
                gdblDoil = -1                                               '20001121
                InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                                                                            '20010326
                frmCompMainComputing()
                Cursor.Current = Cursors.Default
            Case 2
                '----- Model High & Low StroM Records G -----
                mstrDiamMemo = gstrDiam
                strDiamS = gstrDiamL
                mstrSeriMemo = gstrSeri
                ' Index 0 fills the high-stage globals from tree 0, and index 1 fills the
                ' L-suffixed low-stage globals from tree 1.
                Select Case index
                    Case 0                                                  'tvwMode 0
                        GetModelPropertyTreeView(GetSelectNode(_tvwModel_0.Nodes, gstrModel_name), _
                                                 gstrSeri, gstrModel_name, gstrDiam, gstrLeng, _
                                                 gstrPort, gstrSpeedRegH)   '20001108
                    Case 1                                                  'tvwMode 1
                        GetModelPropertyTreeView(GetSelectNode(_tvwModel_1.Nodes, gstrModelL_name), _
                                                 gstrSeriL, gstrModelL_name, gstrDiamL, gstrLengL, _
                                                 gstrPortL, gstrSpeedRegL)  '20001108
                End Select
                '----- Model High & Low StroM Cehck D -----
                If Not mstrSeriMemo = "SCV" And Not mstrSeriMemo = "UD/G" Then gintFlgPN46 = 2 '20010226
                ' Any "400" diameter among the saved values raises gintFlgPN46 to 2. The second
                ' pass further down may still lower it.
                If mstrDiamMemo = "400" Then gintFlgPN46 = 2
                If strDiamS = "400" Then gintFlgPN46 = 2
                ' The tree that was not clicked is enabled.
                Select Case index
                    Case 0
                        _tvwModel_1.Enabled = True
                    Case 1
                        _tvwModel_0.Enabled = True
                End Select
                ' cmdCalc is enabled, then frmCompoutCompClickSepa disables the menus, print and
                ' result controls and the PH inputs, and clears mblnFlgCChange again.
                cmdCalc.Enabled = True
                frmCompboxCompTrue()
                frmCompoutCompClickSepa()
                lblModelIndiH.Enabled = True
                lblModelIndiH.Text = gstrModelIndi
                lblModelIndiL.Enabled = True
                lblModelIndiL.Text = gstrModelIndiL
                frmCompModel()
                ' Second pass using the current values. A positive flag becomes 2 or 1 as in cycle
                ' 1, and is then forced to 0 for a series other than the two listed, for either
                ' diameter equal to "400", or for an edition tag that is neither listed tag.
                ' Example: a saved diameter of "400" set 2 above, and a current gstrDiam of "400"
                ' brings it to 0.
                If gintFlgPN46 > 0 Then
                    gintFlgPN46 = 2
                    If _mnuSpecialB_Oilsup_0.Checked Then gintFlgPN46 = 1
                    If Not gstrSeri = "SCV" And Not gstrSeri = "UD/G" Then gintFlgPN46 = 0 '20010226
                    If gstrDiam = "400" Then gintFlgPN46 = 0
                    If gstrDiamL = "400" Then gintFlgPN46 = 0
                    If Not Mid(gstrEdition, 11, 4) = "Pjpn" And Not Mid(gstrEdition, 11, 4) = "Plab" Then gintFlgPN46 = 0
                End If
                ' Unlike cycle 1, this path does not call frmCompMainComputing. It ends with
                ' frmViewShortcutRotor after the oil setup.
                gdblSHoil = -1                                              '20001121
                gdblDoil = -1                                               '20001121
                InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                                                                            '20010326
                '----- RefGstrg -----
                frmViewShortcutRotor()                                      'cboRotor Read
        End Select  'gintCycle         = 1 / 2
        ' Changes are allowed again only after every property and flag above has been set.
        mblnFlgCChange = True

    End Sub
#End Region

#Region "ChangeChkOilSeparator"
    ''' <summary>
    ''' Only acts in a two-stage cycle with a low-stage model selected and gblnFlgFsp set. It checks
    ''' the box and runs its handler directly. Otherwise the box keeps its current state.
    ''' </summary>
    Private Sub ChangeChkOilSeparator()

        If "".Equals(gstrModelL_name) Or Not gintCycle = 2 Then Exit Sub
        If gblnFlgFsp Then
            chkOilSeparator.Checked = True
            chkOilSeparator_CheckStateChanged(chkOilSeparator, New System.EventArgs())
        End If

    End Sub
#End Region

#Region "frmComp_FormClosing"
    ''' <summary>
    ''' Cancel is written back with the value it arrived with, so this handler does not change
    ''' whether the form closes.
    ''' </summary>
    Private Sub frmComp_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        eventArgs.Cancel = Cancel
    End Sub
#End Region

#Region "frmCompoutCompClickSepa"
    ''' <summary>
    ''' Puts the form into a waiting state after a model pick: mblnFlgCChange is cleared and the
    ''' separator check box is disabled. The routines called below then turn off the menus, print
    ''' and result controls, the unit combos and the PH text inputs.
    ''' </summary>
    Private Sub frmCompoutCompClickSepa()

        mblnFlgCChange = False
        chkOilSeparator.Enabled = False
        frmCompMenuFalse()
        frmCompPrintFalse()
        frmCompResultFalse()
        frmCompcboPHFalse()
        frmComptxtPHTempFalse()
        frmComptxtPHPresFalse()

    End Sub
#End Region

#Region "frmCompoutCompFalse"
    ''' <summary>
    ''' Disables both model trees together. tvwModel_NodeClick_Event enables each one again.
    ''' </summary>
    Private Sub frmCompoutCompFalse()

        _tvwModel_0.Enabled = False
        _tvwModel_1.Enabled = False

    End Sub
#End Region

#Region "frmCompcboPHFalse"
    ''' <summary>
    ''' Disables cboRef and the eight unit combos for temperatures, differences and pressures. cboRT
    ''' and cboKW are not touched here.
    ''' </summary>
    Private Sub frmCompcboPHFalse()

        cboRef.Enabled = False
        cboTc.Enabled = False
        cboTe.Enabled = False
        cboSh.Enabled = False
        cboSc.Enabled = False
        cboShm.Enabled = False
        cboScm.Enabled = False
        cboPs.Enabled = False
        cboPd.Enabled = False

    End Sub
#End Region

End Class
End Namespace
