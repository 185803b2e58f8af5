' Handles this form's combo, key and button events and runs its start-up setup in Init. When a
' selection changes, the form either re-displays a stored value in the newly chosen unit or, for
' the series combo, clears the results and rebuilds the combos that depend on it. cmdCalc_Click
' pushes the Refprop flag and version to gobjRefrigerant and the five gobjRar objects, then copies
' form values into Inouts, runs gobjRar1.tandan and copies the results back before filling the
' result arrays and labels. Init reads the customisation and edition strings, sets the unit and
' performance menus by calling their click handlers, probes which Refprop versions respond and,
' when a project id is present, reloads project state and runs an initial calculation.
Option Strict Off
Option Explicit On

Imports System.Math
Imports ATLRefcat913
Imports ATLRar1071
Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basUnit
Imports CalroLio.PRINTOUT
Imports CalroLio.RecipW.basRECIPW
Imports CalroLio.RecipW.frmResin

Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Rebuilds everything that depends on the series. The early exit stops a reselection of the
    ''' same text from clearing the results. mstrSeri must be updated before the cylinder and load
    ''' combos are refilled, because both fillers receive it, and the load filler also needs the
    ''' cylinder index that the first call works with.
    ''' </summary>
    Private Sub cboSeri_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSeri.SelectedIndexChanged
        Dim strSelectcbo As String = Trim(cboSeri.Text)
        If mstrSeri = strSelectcbo Then Exit Sub
        Call frmResultFalse() 'ADD 2010/10/08
        Call frmTxtInitialize() 'ADD 2010/10/08
        mstrSeri = strSelectcbo
        Call ResinCylCboSetting(cboCyl, mstrSeri, mintCyl)
        Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl) ' Modified 2009.03.06
        Call frmRefCompErrcheck()
    End Sub
    ''' <summary>
    ''' The F5 shortcut only works when characters 16 to 19 of gstrEdition equal "Umyk". It calls
    ''' modOptionSetting only while mnuOptionC is still hidden, so a second F5 does nothing once
    ''' that menu has been shown.
    ''' </summary>
    Private Sub cboSeri_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSeri.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        'hidden F5
        If Mid(gstrEdition, 16, 4) <> "Umyk" Then Exit Sub
        If KeyCode = System.Windows.Forms.Keys.F5 And (Not mnuOptionC.Visible) Then Call modOptionSetting(mnuOptionB, mnuOptionC)
    End Sub
    ''' <summary>
    ''' modClickErr receives the key code and may change it. Whatever it leaves is written back as
    ''' the character, and a code of 0 marks the event handled so the combo never receives the
    ''' keystroke.
    ''' </summary>
    Private Sub cboSeri_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSeri.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Only the display changes here. The stored value msngSh is converted into the unit picked in
    ''' the combo and formatted by RoundFormat with rounding "Off", so the internal value stays in
    ''' its base unit whatever unit is shown.
    ''' </summary>
    Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
        Dim strSelectcbo As String = Trim(cboSh.Text)
        'UPGRADE_WARNING: Couldn't resolve default property of object IndiUnitCh_dTemp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strSelectcbo, msngSh), "Off", strSelectcbo)
        
    End Sub
    ''' <summary>
    ''' Same key filtering as cboSeri_KeyPress: a code left at 0 by modClickErr suppresses the
    ''' character.
    ''' </summary>
    Private Sub cboSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSh.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Re-displays msngTc in the unit now selected in cboTc, using the temperature converter and
    ''' RoundFormat. msngTc itself is left unchanged.
    ''' </summary>
    Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
        Dim strSelectcbo As String = Trim(cboTc.Text)
        'UPGRADE_WARNING: Couldn't resolve default property of object IndiUnitCh_Temp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strSelectcbo, msngTc), "Off", strSelectcbo)
    End Sub
    Private Sub cboTc_DblClick()

    End Sub

    ''' <summary>
    ''' Same key filtering as the other combos: a code of 0 after modClickErr swallows the
    ''' keystroke.
    ''' </summary>
    Private Sub cboTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Re-displays msngTe in the unit now selected in cboTe, in the same way as cboTc. Only the
    ''' text box changes.
    ''' </summary>
    Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged
        Dim strSelectcbo As String = Trim(cboTe.Text)
        'UPGRADE_WARNING: Couldn't resolve default property of object IndiUnitCh_Temp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strSelectcbo, msngTe), "Off", strSelectcbo)

    End Sub
    ''' <summary>
    ''' Same key filtering as the other combos: a code of 0 after modClickErr swallows the
    ''' keystroke.
    ''' </summary>
    Private Sub cboTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Runs one calculation. Each step below can end it early. Old results and inputs are cleared
    ''' first, so a run that stops early leaves no stale output on screen.
    ''' </summary>
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        Dim intDummy As Short
        Dim strRT As String = String.Empty
        Dim strKW As String = String.Empty
        Dim strCost As String = String.Empty

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call frmResultFalse() 'ADD 2010/10/08
        Call frmTxtInitialize() 'ADD 2010/10/08

        ' When protection is off, the model check must succeed before anything else runs. It
        ' reports success through intDummy, and a value of 0 stops the calculation.
        If Not mnuProtect.Checked Then
            Call cmdCalc_Click_sS_RefModelChk(intDummy, strCost, strRT, strKW)
            If intDummy = 0 Then Exit Sub
        End If
        ''オプション機能入り Printer Version                                  'ADD 2010/04/01
        If gflgSuperCritical = True And mstrSeri = "HT" Then                    'ADD 2010/07/01
            ' For the supercritical case with the "HT" series the calculation needs Refprop.
            ' Without it, the run stops, and message 280 is shown only when gblnFlgRetrieve is
            ' True.
            If gflgRefprop = False Then                                         '  16.Aug.2011 Refprop7.2 Replace
                If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 280), vbOKOnly + vbApplicationModal + vbDefaultButton1, "RECIPW") 'mod 2011.05.24
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'ADD 2010/12/01
                Exit Sub
            End If
        Else
        End If
        Call frmflgBoosterSetting()
        Call frmflgOilCoolerSetting()  '2013.02.20
        ' The flag and the version are copied to all five gobjRar objects as well as
        ' gobjRefrigerant, so that every calculation object uses the same property source.
        ' gintRefpropVer takes its value from gintRefpVer at this point.
        If gflgRefprop = True Then
            With gobjRefrigerant
                .FlgRefprop = True
                gobjRar1.FlgRefprop = .FlgRefprop
                gobjRar2.FlgRefprop = .FlgRefprop
                gobjRar3.FlgRefprop = .FlgRefprop
                gobjRar4.FlgRefprop = .FlgRefprop
                gobjRar5.FlgRefprop = .FlgRefprop
            End With
            With gobjRefrigerant
                gintRefpropVer = gintRefpVer
                .intRefpropVer = gintRefpropVer
                gobjRar1.intRefpropVer = .intRefpropVer
                gobjRar2.intRefpropVer = .intRefpropVer
                gobjRar3.intRefpropVer = .intRefpropVer
                gobjRar4.intRefpropVer = .intRefpropVer
                gobjRar5.intRefpropVer = .intRefpropVer
            End With
        Else
            If gflgRefprop = False Then
                With gobjRefrigerant
                    .FlgRefprop = False
                    gobjRar1.FlgRefprop = .FlgRefprop
                    gobjRar2.FlgRefprop = .FlgRefprop
                    gobjRar3.FlgRefprop = .FlgRefprop
                    gobjRar4.FlgRefprop = .FlgRefprop
                    gobjRar5.FlgRefprop = .FlgRefprop
                End With
            End If
        End If

        If gflgSuperCritical = True Then
            ' When the gas cooler pinch temperature is an input, msngPc is computed first from the
            ' pressure drops, superheat and evaporating values. txtPc is then refreshed in the
            ' unit shown in cboPc, and a fatal error in that step ends the run.
            If gflgGCPinchTempInput Then
                Call modCo2GusCoolerPdcla(mstrRef, msngDrPd, msngDrPs, msngSh, msngTe, _
                                          msngPe, msngPc)
                'UPGRADE_WARNING: Couldn't resolve default property of object IndiUnitCh_Pres(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(Trim(cboPc.Text), msngPc), _
                                                  "Off", Trim(cboPc.Text))
                If gblnFlgFatalErr = True Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If
        ' The order matters: form values are copied into Inouts, tandan computes in place, and
        ' frmReplaceValue copies the results back to the form fields. Moving either copy would
        ' feed tandan stale inputs or leave the form with stale results.
        Call frmReplaceArray()
        Call gobjRar1.tandan(Inouts)
        Call frmReplaceValue()

        ' A fatal error from tandan stops the run before any result arrays are built. The limit
        ' message appears only when gblnFlgRetrieve is True.
        If gblnFlgFatalErr = True Then      'Add 2010/04/01
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default 'ADD 2010/12/01
            If gblnFlgRetrieve Then MsgBox(mstrLimitMsg, vbOKOnly + vbApplicationModal + vbDefaultButton1, "RECIPW") 'mod 2011.05.24
            Exit Sub
        End If
        ' A single result row is produced. ReDim takes upper bounds, so msngResult becomes 2 by 34
        ' and msngResultmsg becomes 2 by 3. The arrays must exist before frmResultArraySetting
        ' fills them and frmResultFileOut writes them.
        mintCalcCount = 1                   'ADD 2010/08/30
        ReDim msngResult(1, 33)              'ADD 2010/09/02
        ReDim msngResultmsg(1, 2)            'ADD 2010/09/02
        Call frmResultArraySetting(mintCalcCount)           'ADD 2010/08/30
        Call frmResultFileOut() 'ADD 2010/11/01

        ' Editions whose characters 6 to 9 are "Wjpn" skip the two-line notice (words 218 and
        ' 219). All other editions show it, but only while gblnFlgRetrieve is True.
        If Mid(gstrEdition, 6, 4) = "Wjpn" Then                                 'ADD 2010/08/02
        Else                                                                    'ADD 2010/09/01
            If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 218) & vbCrLf & modWordReading(gstrMainWordFile, 219), vbOKOnly + vbApplicationModal + vbDefaultButton1, "RECIPW") 'mod 2011.05.24
        End If                                                                  'ADD 2010/09/01
        If mstrLimitMsg <> "" Then
            If gblnFlgRetrieve Then MsgBox(mstrLimitMsg, vbOKOnly + vbApplicationModal + vbDefaultButton1, "RECIPW") 'mod 2011.05.24
        End If

        ' With no total error flag and protection off, the run ends here. The model, oil cooler,
        ' capacity and power labels are then left as they were, and frmResultTrue is not called.
        If (mflgTotalErr = 0) And (Not mnuProtect.Checked) Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' Results are shown in the units currently selected in cboRT and cboKW. msngRT and msngKw
        ' themselves stay in their internal units.
        lblModelIndi.Text = mstrModel
        'UPGRADE_WARNING: Couldn't resolve default property of object modOcTyp(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)
        strRT = Trim(cboRT.Text)    'ADD 2010/08/30
        strKW = Trim(cboKW.Text)    'ADD 2010/08/30
        'UPGRADE_WARNING: Couldn't resolve default property of object IndiUnitCh_Heat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRT, msngRT), "Off", strRT)
        'UPGRADE_WARNING: Couldn't resolve default property of object UNIT.modUnitChngPower_Indi(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object gobjRar3.RoundFormat(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strKW, msngKw), "Off", strKW)
        Call frmResultTrue() '2011/08/3
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    'UPGRADE_NOTE: Event cmdIndi.Click was upgraded to cmdIndi_Click. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub cmdIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIndi.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call DetailResultLoad(Me)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdIndi_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdIndi.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter is treated as a click. KeyAscii is set to 0 so that the Enter character is also
        ' swallowed and never reaches the button.
        If KeyAscii = 13 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            KeyAscii = 0
            Call cmdIndi_Click(cmdIndi, New System.EventArgs())
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Call RcPrintOut()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Any key press seen by the form clears the results before modChkKeyPres inspects the key. A 0
    ''' from that helper discards the character.
    ''' </summary>
    Private Sub frmResin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Call frmResultFalse() 'ADD 2010/10/08
        Call modChkKeyPres(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub frmResin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Order matters throughout. Customisation is read before gstrUnitSystem is taken from it, and
    ''' the refrigerant combo is filled before mstrRef copies its text. Default values are loaded
    ''' before the edition-specific menu choices are applied. The project reload, when there is one,
    ''' runs last, so that it works on a fully configured form.
    ''' </summary>
    Private Sub Init()

        Dim bIni As Boolean                                               'ADD 2010/12/20
        Dim strRateEtaVol As String = String.Empty
        Dim strRateEtaCom As String = String.Empty
        Dim intPlacement As Short
        Dim intReliability As Short
        Dim dblRefpVer As Double
        Dim intPressure As Short
        Dim intUnit As Short
        Dim bInit As Boolean                                              'ADD 2010/12/20
        Dim intRefpVersion As Short 'ADD 2011/08/16
        Dim dblPc As Double, dblPe As Double

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        gflgSuperCritical = False                                         'Add 2010/07/01

        gstrFrmArea = "レシプロ単段" ' 2012/09/21   ★２７
        Call ReadFileCustomize() 'DLL化対応 2016/02/13
        gstrUnitSystem = gstrFlgCus(gFileIniUnit)
        gintInitFile = ComstList.RecipwList
        Call modPictCenter(Me)
        Call frmFontSetting()
        Call ChangeFontStyle(Me) 'ADD  2016/02/24
        Call RefCboSetting(cboRef, mnuRef.Checked) '2014.05.22 ADD
        mstrRef = cboRef.Text

        Call frmCboTempPresSetting()                           'ADD 2010/11/22

        ' This call receives the local rate strings, the pressure, placement and reliability
        ' codes, the Refprop version and the unit index. intPlacement and intUnit are overwritten
        ' below only when an edition or unit string matches.
        Call frmResin_Load_frmRsinValInitSetting(strRateEtaVol, intPressure, strRateEtaCom, intPlacement, intReliability, dblRefpVer, bIni, intUnit)
           
        Call frmCompSetting()
        Call frmResinMsngLoad()
        Call modFileNameSetting(mnuUSIndi)                                      ' modified 2009/08/28

        Call frmCaptionSetting() ' add 2012/11/30

        ' The title combines word 1 of the main word file with the project name.
        Me.Text = modWordReading(gstrMainWordFile, 1) & "- Project:" & gstrProjectName ' 2012/09/21   ★２７

        'Add 2010/07/01 '''Start'''
        Select Case Mid(gstrEdition, 11, 4)
            ' Characters 11 to 14 of gstrEdition choose the performance list and the reliability
            ' list. An unmatched code leaves both values as they were.
            Case "Plab"
                intPlacement = ComstList.KELLOGGlist
                intReliability = ONEOFfifTList
            Case "Pjpn"
                intPlacement = ComstList.Japanlist
                intReliability = NONElist
            Case "Pusa"
                intPlacement = ComstList.AmericanList
                intReliability = TwoOFfiveList
            Case "Peur"
                intPlacement = ComstList.EuropeList
                intReliability = NONElist
            Case "Paus"
                intPlacement = ComstList.AustraliaList
                intReliability = NONElist
        End Select
        ' The unit index is 0, 1 or 2 when the customised unit matches the SI, GI or FI entry. Any
        ' other value leaves intUnit unchanged and no unit menu is clicked.
        Select Case gstrFlgCus(gFileIniUnit)
            Case gstrUnit(SIList)
                intUnit = 0
            Case gstrUnit(GIList)
                intUnit = 1
            Case gstrUnit(FIList)
                intUnit = 2
        End Select
        ' Pc and Pe are saved before the simulated menu clicks. The project path writes them back
        ' into msngPc and msngPe, so the later steps start from these values.
        dblPc = msngPc
        dblPe = msngPe
        Select Case intUnit
            ' The click handler is called directly, so the unit conversion runs exactly as if the
            ' user had picked the menu item.
            Case 0 : mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
            Case 1 : mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
            Case 2 : mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
        End Select
        ' Performance menu items 0 to 4 are Kellogg, American, Europe, Australia and Japan.
        Select Case intPlacement
            Case ComstList.KELLOGGlist
                mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
            Case ComstList.Japanlist
                mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())
            Case ComstList.AmericanList
                mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
            Case ComstList.EuropeList
                mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
            Case ComstList.AustraliaList
                mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs())
        End Select
        ' This visibility is overridden again further down by the "Umyk" edition check.
        lblEdition.Visible = (gflgEditionIndi <> edNONEMAKER) 'ADD 2010/02/08
        If gflgEditionIndi = edMAKER Then mnuEdition.Checked = True 'ADD 2010/02/08
        If gflgCalc = CalcMode Then mnuCbtn.Checked = True
        'Add 2010/07/01 '''End'''
        fraSelect.Visible = False  'ADD 2010/02/08
        ''ADD START 2011/03/16
        If gblnFlgCus(Num1) = True Then        'カスタマイズ（オプション隠し）がTrueならば
            mnuOptionB.Visible = True          'メニュー「運転条件(O)...」表示する
        Else
            mnuOptionB.Visible = False       'メニュー「運転条件(O)...」を表示しない
        End If

        If gblnFlgCus(Num2) = True Then        'カスタマイズ（省エネ隠し）がTrueならば
            mnuOptionC.Visible = True
        Else
            mnuOptionC.Visible = False
        End If
        ''ADD END   2011/03/16
        
        Call modEditionWordLoad(mnuUSIndi, gstrEdition)
        Call frmUsIndiSetting()   'ADD 2011/03/22   ''Unit無隠し対応
        Call frmMnuScrollSetting()
        Call frmScrewIndiSetting()  	'ADD 2013/07/09
        Call frmOilConIndiSetting()  	'ADD 2013/09/20
        ''Add 2010/11/18
        If Mid(gstrEdition, 16, 4) = "Upcg" And Not (Mid(gstrEdition, 21, 4) = "Leur") Then
            mnuRefprop.Visible = False
            mnuRefpropB.Visible = False

        Else
            ' Each probe turns Refprop on briefly, sets a version and asks for the critical
            ' pressure of the current refrigerant. A result of 0 or below marks that version with
            ' its flag, and FlgRefprop is then set back to its saved value. Pcri's starting value
            ' of 100 is always overwritten by Zpres.
            With gobjRefrigerant
                bInit = .FlgRefprop
                .FlgRefprop = True
                .intRefpropVer = 601 'Refpropのversion 6 ADD 2011/08/16
                Dim Pcri As Double = 100
                Pcri = .Zpres(mstrRef, msngTc)
                If Pcri <= 0 Then gintRefpVer6 = True
                .FlgRefprop = bInit
            End With

            ' Same probe for version 700. intRefpropVer is not restored between probes, so after
            ' the third probe it stays at 800 until cmdCalc_Click sets it again.
            With gobjRefrigerant
                bInit = .FlgRefprop
                .FlgRefprop = True
                .intRefpropVer = 700 'Refpropのversion 7 ADD 2011/08/16
                Dim Pcri As Double = 100
                Pcri = .Zpres(mstrRef, msngTc)
                If Pcri <= 0 Then gintRefpVer7 = True
                .FlgRefprop = bInit
            End With

            With gobjRefrigerant
                bInit = .FlgRefprop
                .FlgRefprop = True
                .intRefpropVer = 800 'Refpropのversion 8 ADD 2011/08/16
                Dim Pcri As Double = 100
                Pcri = .Zpres(mstrRef, msngTc)
                If Pcri <= 0 Then gintRefpVer8 = True
                .FlgRefprop = bInit
            End With

            ' The Refprop menus are hidden only when all three probes failed. A single working
            ' version keeps them visible.
            If gintRefpVer6 = True And gintRefpVer7 = True And gintRefpVer8 = True Then
                mnuRefprop.Visible = False
                mnuRefpropB.Visible = False
            End If
        End If
        ''End Add 2010/11/18

        mnuRefpropB.Enabled = False 'ADD 2010/12/11

        ' This reflects MnuScrollC's checked state. The menu is then hidden a few lines later.
        mnuScroll.Enabled = MnuScrollC.checked

        Linint.Visible = False      '2013.02.20

        ' The seven critical-line controls, _cliticalLine_0 to _cliticalLine_6, start hidden
        ' together with the gas cooler menu, text box and combo.
        _cliticalLine_0.Visible = False '2013/06/10
        _cliticalLine_1.Visible = False
        _cliticalLine_2.Visible = False
        _cliticalLine_3.Visible = False
        _cliticalLine_4.Visible = False
        _cliticalLine_5.Visible = False
        _cliticalLine_6.Visible = False
        mnuScroll.Visible = False '2013/06/10
        mnuGCSet.Visible = False  'UnDEL 2012/06/06 'DEL 2011/03/22
        txtGCOut.Visible = False  '2012/09/21 ''Unit無隠し対応
        cboGCout.Visible = False  'UnDEL 2012/06/06 'DEL 2011/03/22     
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Only editions with "Umyk" at characters 16 to 19 show lblEdition in the end. This
        ' replaces the visibility set earlier from gflgEditionIndi.
        lblEdition.Visible = True           'ADD 2010/02/08
        If Mid$(gstrEdition, 16, 4) <> "Umyk" Then    'add 2011/01/17
            lblEdition.Visible = False      'ADD 2010/02/08 
        End If
        ' A missing or empty project id means the program started on its own, and nothing more is
        ' loaded. Because "".Equals(Nothing) returns False, using Or rather than OrElse does not
        ' fail when the id is Nothing.
        If gstrProjectId Is Nothing Or "".Equals(gstrProjectId) Then
            'ADD START 2016/02/24
            'RECIPWの単独起動
        Else
            '////////////////////////////////////////////////////////////////////////////////
            '  ■プロジェクトファイルの読み込み
            '  Purpose:        プロジェクトファイルを読み込みます。
            '  Arguments:      ByRef (?)
            '  Results:        なし
            '  Note:           　
            '////////////////////////////////////////////////////////////////////////////////
            msngPc = dblPc
            ' The saved Pc and Pe are restored before RecipwToProject captures the form state into
            ' the project array.
            msngPe = dblPe
            ' An upper bound of 365 gives 366 slots, indexed 0 to 365, for the status strings.
            Dim asProjectValues(365) As String
            ' Recipwのメインコメントデータ及び結果等 -> ステータス文字列の配列へ設定
            Call RecipwToProject(asProjectValues)
            ' 値の退避
            Dim strTempRef As String = mstrRef ' レシプロの冷媒名称 
            ' The refrigerant name and load pattern are saved before the combos are rebuilt. They
            ' are written back afterwards (cboRef.Text and mintLoad) so that the rebuilt lists
            ' reselect them. The load pattern makes a round trip through a string and
            ' Convert.ToInt16.
            Dim strTempLoad As String = Convert.ToString(mintLoad) ' レシプロの負荷パターン     

            ' gintRefpropFlg chooses how the refrigerant list is extended: 1 adds the combo
            ' entries, 2 adds the Refprop entries, and 3 adds both Refprop sets. Any other value
            ' adds nothing.
            If gintRefpropFlg = 1 Then
                Call AddCboRef()
            ElseIf gintRefpropFlg = 2 Then
                Call AddRefprop()
            ElseIf gintRefpropFlg = 3 Then
                Call AddRefprop()
                Call AddRefpropB()
            End If
            ' 冷媒名の変更
            Call ChangeCboRef()
            ' 設定した冷媒名に戻す
            cboRef.Text = strTempRef

            ' シリーズの変更
            Call ChangeCboSeri()
            ' シリンダコンボの設定
            Call ChangeCboCyl()

            ' 負荷パターンの変更
            mintLoad = Convert.ToInt16(strTempLoad)
            ' The combos are rebuilt in dependency order: refrigerant, series, cylinder, then
            ' load. After that the stored values are reset and reconverted to the current unit,
            ' and only then is the project array applied.
            Call ChangeCboLoad()
            ' ＤＢ値の再設定
            Call sTxtValChng()
            ' ＤＢ値の単位再設定
            Call mnuUnit_Click_sTxtValChng()
            ' ResultsOverから本体へ設定する.
            Call ProjectToRecipw(asProjectValues)
            ' 制御の設定
            Call ProjectToControl()
            ' 本体からdialogへ反映する.
            Call IntRetrieve()  '2013.01.23
            ' The gas cooler setup runs after the project values and controls are restored, so it
            ' sees the loaded state.
            Call frmCo2GusCoolerSetting()
            ' --- add 2010/09/24 ---
            ' ポインチェック用にコピー保存する.
            msngPc = dblPc
            ' Pc and Pe are restored a second time, just before the initial calculation. Any
            ' change made to them by the restore steps above is therefore discarded for that
            ' calculation.
            msngPe = dblPe
            Call cmdCalcInitClick()
            ' 2012/09/21   ★２７
            Call changeColor()
            ''前処理追加
            ''ADD START 2013/06/10
            If Not _mnuOilCoolerType_1.Checked Then Linint.Visible = False


            ' Message boxes in cmdCalc_Click and its checks appear only when gblnFlgRetrieve is
            ' True. This is the only place in this file where it is set, at the end of the project
            ' load.
            gblnFlgRetrieve = True 'Add 2012/12/04

        End If
    End Sub

    ''' <summary>
    ''' Sets the colour of the Pc, Sc, Tc, Sh, Te and Pe text boxes from their configured colour
    ''' names, compared case-insensitively through ToLower. FromOle reads values as BGR, so
    ''' &amp;HFF0000 is blue, &amp;HFF00 green, &amp;HFF red and &amp;H0 black. An unrecognised name
    ''' leaves Pc, Tc, Te and Pe unchanged but turns Sc and Sh green. mnuSh is enabled only when the
    ''' Sh colour is one of the four known names.
    ''' </summary>
    Private Sub changeColor()

        Dim bIni As Boolean
        ' Pc 2012/09/21   ★３６
        bIni = ("blue".Equals(gstrFlgColorTxtPc.ToLower))
        If bIni = True Then
            txtPc.ForeColor = ColorTranslator.FromOle(&HFF0000)
        Else
            bIni = ("black".Equals(gstrFlgColorTxtPc.ToLower))
            If bIni = True Then
                txtPc.ForeColor = ColorTranslator.FromOle(&H0)
            Else
                bIni = ("green".Equals(gstrFlgColorTxtPc.ToLower))
                If bIni = True Then
                    txtPc.ForeColor = ColorTranslator.FromOle(&HFF00)
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtPc.ToLower))
                    If bIni = True Then
                        txtPc.ForeColor = ColorTranslator.FromOle(&HFF)
                    End If
                End If
            End If
        End If

        '
        ' Sc 2012/09/21   ★３６
        ''2012/11/19 UnDEL START ★５２ 

        bIni = ("blue".Equals(gstrFlgColorTxtSc.ToLower))
        If bIni = True Then
            txtSc.ForeColor = ColorTranslator.FromOle(&HFF0000)
        Else
            bIni = ("black".Equals(gstrFlgColorTxtSc.ToLower))
            If bIni = True Then
                txtSc.ForeColor = ColorTranslator.FromOle(&H0)
            Else
                bIni = ("green".Equals(gstrFlgColorTxtSc.ToLower))
                If bIni = True Then
                    txtSc.ForeColor = ColorTranslator.FromOle(&HFF00)
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtSc.ToLower))
                    If bIni = True Then
                        txtSc.ForeColor = ColorTranslator.FromOle(&HFF)
                    Else
                        ' An unknown Sc colour name falls through every comparison to this green
                        ' default.
                        txtSc.ForeColor = ColorTranslator.FromOle(&HFF00) ' default 緑 2012/11/19
                    End If
                End If
            End If
        End If

        ''2012/11/19 UnDEL END ★５２ 
        '
        ' Tc 2012/09/21   ★３６
        bIni = ("blue".Equals(gstrFlgColorTxtTc.ToLower))
        If bIni = True Then
            txtTc.ForeColor = ColorTranslator.FromOle(&HFF0000)
        Else
            bIni = ("black".Equals(gstrFlgColorTxtTc.ToLower))
            If bIni = True Then
                txtTc.ForeColor = ColorTranslator.FromOle(&H0)
            Else
                bIni = ("green".Equals(gstrFlgColorTxtTc.ToLower))
                If bIni = True Then
                    txtTc.ForeColor = ColorTranslator.FromOle(&HFF00)
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtTc.ToLower))
                    If bIni = True Then
                        txtTc.ForeColor = ColorTranslator.FromOle(&HFF)
                    End If
                End If
            End If
        End If

        '
        ' Sh 2012/09/21   ★３６
        bIni = ("blue".Equals(gstrFlgColorTxtSh.ToLower))
        If bIni = True Then
            txtSh.ForeColor = ColorTranslator.FromOle(&HFF0000)
            ' Each recognised Sh colour also enables mnuSh. The default green branch below leaves
            ' the menu's state unchanged.
            mnuSh.Enabled = True
        Else
            bIni = ("black".Equals(gstrFlgColorTxtSh.ToLower))
            If bIni = True Then
                txtSh.ForeColor = ColorTranslator.FromOle(&H0)
                mnuSh.Enabled = True
            Else
                bIni = ("green".Equals(gstrFlgColorTxtSh.ToLower))
                If bIni = True Then
                    txtSh.ForeColor = ColorTranslator.FromOle(&HFF00)
                    mnuSh.Enabled = True
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtSh.ToLower))
                    If bIni = True Then
                        txtSh.ForeColor = ColorTranslator.FromOle(&HFF)
                        mnuSh.Enabled = True
                    Else
                        ' For an unknown Sh colour name the text turns green, but mnuSh is not
                        ' enabled.
                        txtSh.ForeColor = ColorTranslator.FromOle(&HFF00) ' default 緑 2012/11/19
                    End If
                End If
            End If
        End If

        '
        bIni = ("blue".Equals(gstrFlgColorTxtTe.ToLower))
        If bIni = True Then
            txtTe.ForeColor = ColorTranslator.FromOle(&HFF0000)
        Else
            bIni = ("black".Equals(gstrFlgColorTxtTe.ToLower))
            If bIni = True Then
                txtTe.ForeColor = ColorTranslator.FromOle(&H0)
            Else
                bIni = ("green".Equals(gstrFlgColorTxtTe.ToLower))
                If bIni = True Then
                    txtTe.ForeColor = ColorTranslator.FromOle(&HFF00)
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtTe.ToLower))
                    If bIni = True Then
                        txtTe.ForeColor = ColorTranslator.FromOle(&HFF)
                    End If
                End If
            End If
        End If


        '
        bIni = ("blue".Equals(gstrFlgColorTxtPe.ToLower))
        ' Pe follows the same four-name mapping as Pc, Tc and Te, with no default. An unknown name
        ' keeps the current colour.
        If bIni = True Then
            txtPe.ForeColor = ColorTranslator.FromOle(&HFF0000)
        Else
            bIni = ("black".Equals(gstrFlgColorTxtPe.ToLower))
            If bIni = True Then
                txtPe.ForeColor = ColorTranslator.FromOle(&H0)
            Else
                bIni = ("green".Equals(gstrFlgColorTxtPe.ToLower))
                If bIni = True Then
                    txtPe.ForeColor = ColorTranslator.FromOle(&HFF00)
                Else
                    bIni = ("red".Equals(gstrFlgColorTxtPe.ToLower))
                    If bIni = True Then
                        txtPe.ForeColor = ColorTranslator.FromOle(&HFF)
                    End If
                End If
            End If
        End If


    End Sub


End Class
End Namespace
