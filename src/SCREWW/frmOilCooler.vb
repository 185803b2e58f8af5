' Provides a dialog for choosing the oil cooler type and, in the single-cycle case, an Aquamizer
' temperature shown in a selectable unit. Load reads the shared globals to decide which options
' are shown, enabled and checked, and it can restore a previously saved selection. Checking an
' option sets mintOilCooler and enables or disables the temperature controls. txtShh_TextChanged
' converts typed text into the internal value mdblShh, and mblnFlgOCChange stops that conversion
' whenever the code writes the text itself. Exec calls the Null routines for the other cooler
' kinds, sets the chosen flag, saves the selection into the *Temp globals and closes; FormClosed
' then adjusts gstrFlgOCW and redraws the cycle picture.
Option Strict Off
Option Explicit On

Imports CalroLio.Common
Namespace SCREWW
Friend Class frmOilCooler
	Inherits System.Windows.Forms.Form
	
	'Flag of loading
	Private mblnFlgOCLoad As Boolean

    'Execution distinction flag
    Private mblnFlgOCChange As Boolean

	'Shh of oil cooler is stored here.
	Private mdblShh As Double
	
    'Type of oil cooler variable
    '0 : Water cooled oilcooler
    '1 : Oil cooler only by cooling water
    '2 : Oil cooler only by refrigerant
    '3 : Aquamizer
    Private mintOilCooler As Short
	
	''' <summary>
	''' Re-displays the stored internal value in the newly chosen unit. The flag is cleared while
	''' writing, so TextChanged does not parse the rounded display text back into mdblShh, which
	''' would drift after each unit switch. The handler always ends with mblnFlgOCChange True, even
	''' when it is raised during Load.
	''' </summary>
	Private Sub cboShh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShh.SelectedIndexChanged
		Dim strTo As String
		Dim dblTo As Double
		mblnFlgOCChange = False
		strTo = cboShh.Text
		dblTo = IndiUnitCh_dTemp(strTo, mdblShh)
		txtShh.Text = RoundFormat(dblTo, strTo)
		mblnFlgOCChange = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

    Private Sub cboShh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboShh.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' F1 on the unit combo opens help topic 6; txtShh uses topic 19.
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub

    ''' <summary>
    ''' Exec, Cancel and Help share this handler and are told apart by the sender; Index stays 0 if
    ''' the sender matches none of them.
    ''' </summary>
    Private Sub cmdOilCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdOilCooler_0.Click, _cmdOilCooler_1.Click, _cmdOilCooler_2.Click
        Dim Index As Short
        Dim datBefore As String
        If eventSender Is _cmdOilCooler_0 Then
            Index = 0
        ElseIf eventSender Is _cmdOilCooler_1 Then
            Index = 1
        ElseIf eventSender Is _cmdOilCooler_2 Then
            Index = 2
        End If
        Select Case Index
            Case 0 'Form construction is abolished, and the global variable is set.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                'Null 処理
                Select Case mintOilCooler
                    ' For each type, the Null routine of every other cooler kind whose flag is "Y"
                    ' runs before the chosen kind's flag is set to "Y"; type 0 sets gstrFlgOCW
                    ' through frmOilCoolerWaterOC.
                    Case 0 'Null processing of heat transmitting liquid processing (for water cooling)
                        If gstrFlgOCT = "Y" Then NullThSi()
                        If gstrFlgOCD = "Y" Then NullDeoc()
                        If gstrFlgOCA = "Y" Then NullLiq()
                        frmOilCoolerWaterOC()
                    Case 1 'Null processing of Mobiltherm (art)
                        If gstrFlgOCW = "Y" Then NullWater()
                        If gstrFlgOCD = "Y" Then NullDeoc()
                        If gstrFlgOCA = "Y" Then NullLiq()
                        'Update Flag of Mobiltherm (art)
                        datBefore = gstrFlgOCT
                        gstrFlgOCT = "Y"
                    Case 2 'Null processing of deoc in refrigerator
                        If gstrFlgOCW = "Y" Then NullWater()
                        If gstrFlgOCT = "Y" Then NullThSi()
                        If gstrFlgOCA = "Y" Then NullLiq()
                        'Update of deoc flag
                        datBefore = gstrFlgOCD
                        gstrFlgOCD = "Y"
                        If gstrFlgOCD <> datBefore Then
                            If gintCycle = 3 Then
                            End If
                        End If
                        If gstrFlgLsc = "N" Then gdblShm = 0
                    Case 3 'Aquamizer
                        If gstrFlgOCW = "Y" Then NullWater()
                        If gstrFlgOCT = "Y" Then NullThSi()
                        If gstrFlgOCD = "Y" Then NullDeoc()
                        'Update of Aquamizer
                        datBefore = gstrFlgOCA
                        gstrFlgOCA = "Y"
                        ' Only the Aquamizer choice commits mdblShh to gdblShh and copies the
                        ' checkbox into gblnFlgAquaWithWater; the other types leave both globals
                        ' as they were.
                        gdblShh = mdblShh
                        If chkAquamizerWithWater.CheckState = CheckState.Checked Then
                            gblnFlgAquaWithWater = True
                        Else
                            gblnFlgAquaWithWater = False
                        End If
                End Select
                ' Whatever the type, the value, option index and checkbox are saved so that Load
                ' can restore them on the next opening when gblnfrmOilCooler is True and a project
                ' id is set.
                gdblTxtShhTemp = mdblShh

                ' If no option is checked, gintFlgoptOilCoolerTemp keeps its earlier value.
                If _optOilCooler_0.Checked = True Then
                    gintFlgoptOilCoolerTemp = 0
                ElseIf _optOilCooler_1.Checked = True Then
                    gintFlgoptOilCoolerTemp = 1
                ElseIf _optOilCooler_2.Checked = True Then
                    gintFlgoptOilCoolerTemp = 2
                ElseIf _optOilCooler_3.Checked = True Then
                    gintFlgoptOilCoolerTemp = 3
                End If
                gblnchkAquamizerWithWaterTemp = chkAquamizerWithWater.Checked
                gblnfrmOilCoolerTemp = True
                Me.Close()

            Case 1
                ' Cancel sets no cooler flags here, but FormClosed still runs its gstrFlgOCW
                ' adjustments after Me.Close.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                'Execution is stopped and a form is terminated.
                txtShh.Text = mdblShh
                Me.Close()

            Case 2 'Execution is stopped and a HELP is begun.
                'ヘルプ開始
                Select Case gintCycle - 1
                    Case 0, 1
                        MsgHelp(31)
                    Case 2
                        MsgHelp(26)
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Builds the dialog from the globals. mblnFlgOCChange is held False so that programmatic text
    ''' writes are not parsed. Each Checked = True assignment below raises
    ''' optOilCooler_CheckedChanged, which sets mintOilCooler and the enabled states.
    ''' </summary>
    Private Sub frmOilCooler_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Index As Short
        Dim TempFlgAqua As String
        Dim strREF As String
        'Protect processing result
        Dim strProtect As String
        Dim datDeoc As String

        strREF = String.Empty
        strProtect = String.Empty

        ' combo clear
        Me.cboShh.Items.Clear()
        txtShh.BackColor = System.Drawing.Color.White

        'Set Mouse State
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Flag of loading Set the form truth of Loading here.
        mblnFlgOCLoad = True

        'When it is unloading from Cancel in shut in form and loading, it is made to be due to flag, because of execution change incorrectly of ShDis by CboShh_SelectedIndexChanged
        mblnFlgOCChange = False

        'Form position
        Call FormCenter(Me)

        'The captions in the form are set.
        Me.Text = WordCaption(68)
        ' Captions are set before the font calls so that the fonts apply to the final text.
        Call frmOilCoolercmdCaption()
        Call frmOilCoolerlblCaption()
        Call frmOilCooleroptCaption()

        'Form font decision (MS - UI - Gothic)
        Call FormFontStyle(Me)

        'Control font decision (MS - UI - Gothic)
        Call ControlFontStyle(Me._cmdOilCooler_0)
        Call ControlFontStyle(Me._cmdOilCooler_1)
        Call ControlFontStyle(Me._cmdOilCooler_2)

        Call ControlFontStyle(Me._optOilCooler_0)
        Call ControlFontStyle(Me._optOilCooler_1)
        Call ControlFontStyle(Me._optOilCooler_2)
        Call ControlFontStyle(Me._optOilCooler_3)

        Call ControlFontStyle(Me.lblShh)
        Call ControlFontStyle(Me.chkAquamizerWithWater)

        Call ChangeFontStyle(Me)

        ' datDeoc is fixed at "N", so restoring option 2 depends only on gstrFlgOCD. TempFlgAqua
        ' becomes "Y" only when the refrigerant check below returns "RI".
        datDeoc = "N"
        TempFlgAqua = "N"


        ' mdblShh must be set before the combo's SelectedIndex is assigned, because the handler
        ' formats mdblShh into txtShh.
        mdblShh = gdblShh

        ' Cycles 1 and 2 hide all Aquamizer controls. Cycle 3 shows them and fills the unit combo.
        ' Any other value leaves the designer visibility unchanged.
        Select Case gintCycle - 1
            Case 0, 1
                _optOilCooler_3.Visible = False
                lblShh.Visible = False
                cboShh.Visible = False
                txtShh.Visible = False
                chkAquamizerWithWater.Visible = False

            Case 2
                _optOilCooler_3.Visible = True
                lblShh.Visible = True
                cboShh.Visible = True
                txtShh.Visible = True
                chkAquamizerWithWater.Visible = True
                'Performance
                If gblnFlgAquaWithWater = True Then
                    chkAquamizerWithWater.CheckState = CheckState.Checked
                Else
                    chkAquamizerWithWater.CheckState = CheckState.Unchecked
                End If
                ' A result of "RI" disables the Aquamizer option and also blocks restoring it from
                ' gstrFlgOCA further down.
                strProtect = ProtectRefrigerant(gstrRef)
                If strProtect = "RI" Then
                    _optOilCooler_3.Enabled = False
                    TempFlgAqua = "Y"
                Else

                End If

                ' Index 0 returns the number of units as text in strREF, and entries 1 to that
                ' number are then fetched one by one. For example, a returned "2" adds items 1 and
                ' 2. CShort is evaluated once, before the loop reuses strREF.
                Call UnitEntry_Temp(0, strREF)
                'Store the comboitem which becomes fit in array.(C)
                For Index = 1 To CShort(strREF)
                    Call UnitEntry_Temp(Index, strREF)
                    cboShh.Items.Add(strREF)
                Next Index
                ' Assigning the index raises cboShh_SelectedIndexChanged when the index actually
                ' changes. That fills txtShh and leaves mblnFlgOCChange True for the rest of Load.
                cboShh.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp, enmTemp)

                'CO2
                If gstrRef = "CO2" Then
                    _optOilCooler_2.Enabled = False            'Disable(fixation of seal oilcooler)
                    _optOilCooler_3.Enabled = False            'Disable(Aquamizer)
                    lblShh.Enabled = False
                    cboShh.Enabled = False            'Temp. subcooler
                    txtShh.Enabled = False            'Temp. subcooler
                    chkAquamizerWithWater.Visible = False
                End If
                '2003.07.02
                If Strings.Left(gstrPort, 1) = "J" Or Strings.Left(gstrPort, 1) = "K" Then
                    '2003.10.28
                    _optOilCooler_2.Enabled = False            'Disable(fixation of seal oilcooler)
                    _optOilCooler_3.Enabled = False            'Disable(Aquamizer)
                    lblShh.Enabled = False
                    cboShh.Enabled = False            'Temp. subcooler
                    txtShh.Enabled = False            'Temp. subcooler
                    chkAquamizerWithWater.Visible = False
                End If


        End Select

        'Option Code
        '0 : Water cooler only
        '1 : Mobiltherm 600
        '2 : CFC123 deoc
        '3 : Archemizer
        If gblnFlgOCdef = True Then
            'Screw
            If gstrFlgJacket = "O" Then _optOilCooler_0.Checked = True
            ' When gblnFlgOCdef is True, gstrFlgJacket chooses the default: "O" or "W" gives
            ' option 0, "H" gives 1, "D" gives 2, and any other value checks nothing.
            If gstrFlgJacket = "W" Then _optOilCooler_0.Checked = True
            If gstrFlgJacket = "H" Then _optOilCooler_1.Checked = True
            If gstrFlgJacket = "D" Then _optOilCooler_2.Checked = True
        Else
            ' Only the first character is tested, so "YR" and "YM" also select option 0. The tests
            ' run in order, so when several flags are "Y" the last matching option is the one
            ' checked last.
            If Strings.Left(gstrFlgOCW, 1) = "Y" Then _optOilCooler_0.Checked = True
            If gstrFlgOCT = "Y" Then _optOilCooler_1.Checked = True
            If gstrFlgOCD = "Y" And datDeoc = "N" Then _optOilCooler_2.Checked = True
            If gstrFlgOCA = "Y" And TempFlgAqua = "N" Then _optOilCooler_3.Checked = True
        End If

        '2003.04.22
        If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then
            ' Characters 6 to 9 of gstrEdition are compared; on a match the Help button is hidden,
            ' while the F1 keys still call MsgHelp.
            _cmdOilCooler_2.Visible = False
        End If

        'ADD START 2013. 4.20         ⇒フォームを閉じずに、パラメータ選択を押すと計算前に入力してた選択値がクリアされるため
        If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmOilCooler = True Then
            ' The stored value is in internal units, so it is formatted for the shown unit
            ' without being read back through TextChanged.
            mblnFlgOCChange = False
            mdblShh = gdblTxtShhTemp
            If cboShh.SelectedIndex >= 0 Then
                txtShh.Text = RoundFormat(IndiUnitCh_dTemp(cboShh.Text, mdblShh), cboShh.Text)
            Else
                ' With no unit selected there is nothing to convert, so the raw stored value is
                ' shown as it is.
                txtShh.Text = gdblTxtShhTemp
            End If

            ' All options are cleared first, so the saved index alone decides which one ends up
            ' checked; an index outside 0 to 3 leaves none checked.
            _optOilCooler_0.Checked = False
            _optOilCooler_1.Checked = False
            _optOilCooler_2.Checked = False
            _optOilCooler_3.Checked = False

            If gintFlgoptOilCoolerTemp = 0 Then
                _optOilCooler_0.Checked = True
            ElseIf gintFlgoptOilCoolerTemp = 1 Then
                _optOilCooler_1.Checked = True
            ElseIf gintFlgoptOilCoolerTemp = 2 Then
                _optOilCooler_2.Checked = True
            ElseIf gintFlgoptOilCoolerTemp = 3 Then
                _optOilCooler_3.Checked = True
            End If

            ' Setting Checked here raises only the checkbox's own events; the temperature text is
            ' not touched.
            chkAquamizerWithWater.Checked = gblnchkAquamizerWithWaterTemp
        End If
        'ADD E N D 2013. 4.20

        'Flag of loading Property of flag of loading of form decides.
        mblnFlgOCLoad = False

        ' From here on, user edits in txtShh are parsed into mdblShh.
        mblnFlgOCChange = True

        'Set Mouse State
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs on every close, Exec or Cancel. With "YR", the water cooler flag is reset to "Y" when
    ''' neither OCT nor OCD is "Y", and set to "N" when either one is. With "YM", only OCT decides;
    ''' a set OCD is nulled first. Example: "YM", OCT "N", OCD "Y" calls NullDeoc and then sets
    ''' gstrFlgOCW to "Y".
    ''' </summary>
    Private Sub frmOilCooler_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If gstrFlgOCW = "YR" Then     'Relation a - screw(Piping origin :- Low temp) 2003.05.02
            If gstrFlgOCT = "N" And gstrFlgOCD = "N" Then
                '2005.03.17 >>++
                If gstrFlgOCA = "Y" Then
                    Call NullLiq()
                End If
                '2005.03.17 <<--
                Call frmOilCoolerWaterOC()
            End If
            If gstrFlgOCT = "Y" Or gstrFlgOCD = "Y" Then
                gstrFlgOCW = "N"
            End If
        ElseIf gstrFlgOCW = "YM" Then     'Main - screw(Piping origin :- High temp) 2003.05.02
            If gstrFlgOCT = "N" Then
                If gstrFlgOCD = "Y" Then
                    Call NullDeoc()
                End If
                If gstrFlgOCA = "Y" Then
                    Call NullLiq()                 'Relation a
                End If
                Call frmOilCoolerWaterOC()
            End If
            If gstrFlgOCT = "Y" Then
                gstrFlgOCW = "N"
            End If
        End If

        ' The cycle picture is redrawn to match gintCycle, compound for 1 or 2 and single for 3.
        Select Case gintCycle - 1
            Case 0, 1
                Call PictureCycleCompound()   '2003.05.06
            Case 2
                Call PictureCycleSingle()
        End Select
    End Sub
	
	Private Sub frmOilCoolercmdCaption()
        'cmdOilCoolerCaption
        _cmdOilCooler_0.Text = WordCaption(163)    'Exec
        _cmdOilCooler_1.Text = WordCaption(97)      'Cancel
        _cmdOilCooler_2.Text = WordCaption(98)      'Help
    End Sub

    Private Sub frmOilCoolerlblCaption()
        'lblOilCoolerCaption
        lblShh.Text = WordCaption(28)
        chkAquamizerWithWater.Text = WordCaption(205)    'with water cooled oil cooler
    End Sub

    ''' <summary>
    ''' Also undoes the error state that txtShh_TextChanged can leave (red background, Exec
    ''' disabled), so a bad entry does not block choosing a non-Aquamizer type.
    ''' </summary>
    Private Sub frmOilCoolerNullAquamizer()
        'Related art :- a

        lblShh.Enabled = False
        cboShh.Enabled = False
        txtShh.Enabled = False
        chkAquamizerWithWater.Enabled = False
        txtShh.BackColor = System.Drawing.Color.White
        _cmdOilCooler_0.Enabled = True           '2003.05.14

    End Sub

    Private Sub frmOilCooleroptCaption()
        'optOilCoolerCaption
        _optOilCooler_0.Text = WordCaption(75)
        _optOilCooler_1.Text = WordCaption(76)
        _optOilCooler_2.Text = WordCaption(77)
        _optOilCooler_3.Text = WordCaption(78)
    End Sub

    ''' <summary>
    ''' Replaces any "YR" or "YM" marker with a plain "Y".
    ''' </summary>
    Private Sub frmOilCoolerWaterOC()
        Dim dattemp1 As String
        dattemp1 = gstrFlgOCW
        gstrFlgOCW = "Y"
    End Sub

    ''' <summary>
    ''' Unchecking a button raises this event as well, so only the newly checked button goes on.
    ''' </summary>
    Private Sub optOilCooler_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optOilCooler_0.CheckedChanged, _optOilCooler_1.CheckedChanged, _optOilCooler_2.CheckedChanged, _optOilCooler_3.CheckedChanged
        Dim strTo As String
        Dim dblTo As Double
        Dim Index As Short
        Dim strProtect As String

        If eventSender.Checked = True Then
            If eventSender Is _optOilCooler_0 Then
                Index = 0
            ElseIf eventSender Is _optOilCooler_1 Then
                Index = 1
            ElseIf eventSender Is _optOilCooler_2 Then
                Index = 2
            ElseIf eventSender Is _optOilCooler_3 Then
                Index = 3
            End If
        Else
            Exit Sub
        End If
        strProtect = String.Empty

        Select Case Index
            Case 0
                mintOilCooler = 0
                Call frmOilCoolerNullAquamizer()
            Case 1
                mintOilCooler = 1
                Call frmOilCoolerNullAquamizer()
            Case 2
                mintOilCooler = 2
                Call frmOilCoolerNullAquamizer()
            Case 3
                ' The flag is held False while the text is rewritten, so the formatted display
                ' value is not parsed back into mdblShh.
                mblnFlgOCChange = False
                mintOilCooler = 3
                lblShh.Enabled = True
                cboShh.Enabled = True            'Temp. subcooler
                txtShh.Enabled = True            'Temp. subcooler

                chkAquamizerWithWater.Enabled = True

                'Performance
                Call ProtectShh_Free(strProtect, mdblShh, gdblTc, gstrSeri)
                If strProtect = "RCharc" Then
                    txtShh.ForeColor = System.Drawing.Color.Red
                Else
                    txtShh.ForeColor = System.Drawing.Color.Black
                End If
                'Set unit
                strTo = cboShh.Text
                dblTo = IndiUnitCh_dTemp(strTo, mdblShh)
                txtShh.Text = RoundFormat(dblTo, strTo)

                mblnFlgOCChange = True
        End Select
    End Sub

    ''' <summary>
    ''' Text typed in the combo's unit is converted to the internal value. Example: typing "5"
    ''' stores CalcUnitCh_dTemp(unit, 5) in mdblShh.
    ''' </summary>
    Private Sub txtShh_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShh.TextChanged
        Dim strFrom As String
        If Not mblnFlgOCChange Then Exit Sub
        ' When the text cannot be converted, for example "" or "abc", CDbl raises an error and the
        ' handler below runs. mdblShh then keeps its last good value.
        On Error GoTo TxtShh_TextChange_Error

        'IF text is restored again, Font is returned black.
        txtShh.BackColor = System.Drawing.Color.White
        _cmdOilCooler_0.Enabled = True           '2003.05.19
        cboShh.Enabled = True           '2003.05.19

        'Execution of substitution
        strFrom = cboShh.Text
        mdblShh = CalcUnitCh_dTemp(strFrom, CDbl(txtShh.Text))

        Exit Sub

TxtShh_TextChange_Error:
        txtShh.BackColor = System.Drawing.Color.Red
        _cmdOilCooler_0.Enabled = False           '2003.05.19
        ' Exec and the unit combo stay disabled until the text parses again, so a value that
        ' cannot be read is never committed or converted.
        cboShh.Enabled = False           '2003.05.19
        Exit Sub
    End Sub

    Private Sub txtShh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShh.Enter
        ' Focus handling is passed to the shared delegation object.
        gobjDelegation.OnGotFocus(Me.txtShh)
    End Sub

    Private Sub txtShh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtShh.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(19)
        End If
    End Sub

    ''' <summary>
    ''' Enter on any input control presses Exec. On txtShh and cboShh this runs together with their
    ''' F1 KeyDown handlers.
    ''' </summary>
    Private Sub frmOilCooler_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chkAquamizerWithWater.KeyDown,
        _optOilCooler_3.KeyDown, _optOilCooler_2.KeyDown, _optOilCooler_1.KeyDown, _optOilCooler_0.KeyDown, cboShh.KeyDown, txtShh.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me._cmdOilCooler_0.PerformClick()
        End If
    End Sub
End Class
End Namespace
