' A dialog for setting start, end and step for two temperatures (Tc and Te) and a speed (Rpm),
' plus an unload check box and a HorL option, with results passed back through shared g-prefixed
' variables. Load fills the boxes from gsngXxS, gsngXxD and gintXxN, showing the end as start plus
' step times (count minus one). The first action button validates each trio, converts the
' temperatures from the combo's unit and writes back the start, the signed step and the count,
' then sets gflgCancel. Changing a unit combo converts the shown temperatures into the new unit
' and records it in gstrTcUnit or gstrTeUnit, which Load reads. A right-click just right of a text
' box opens modInpCalclator for that box.
Option Strict Off
Option Explicit On
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basCommon

Namespace RecipW
''' <summary>
''' Keeps no instance fields of its own; everything it reads or writes beyond its controls lives in
''' the g-prefixed shared variables.
''' </summary>
Friend Class frmRepeat
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' One handler for all three action buttons. Button 0 validates and stores the values, button 1
	''' closes without storing them, and button 2 shows a multi-line message and leaves the form
	''' open.
	''' </summary>
	Private Sub btnAct_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnAct_0.Click, _btnAct_1.Click, _btnAct_2.Click
		' Stays 0 if the sender matches none of the three buttons, so that case takes the storing
		' path.
		Dim flgBtnClick As Short = 0

            If eventSender Is _btnAct_0 Then
                flgBtnClick = 0
            ElseIf eventSender Is _btnAct_1 Then
                flgBtnClick = 1
            ElseIf eventSender Is _btnAct_2 Then
                flgBtnClick = 2
            End If


            ' Every Exit Sub below resets the cursor before leaving, and the final line resets it
            ' after either Close.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Line feed used as the separator when the help text is joined from several word
            ' entries.
            Dim PMark As Object
            PMark = vbLf

            Dim strWordReadMsg As String
            Dim strWordReadMsgTitle As String

            strWordReadMsgTitle = modWordReading(gstrSubWordFile, CShort(150))
            strWordReadMsg = modWordReading(gstrSubWordFile, CShort(151))

            If flgBtnClick = 0 Then
                ' Each quantity gets three checks in this order: equal start and end with a
                ' nonzero step, different start and end with a zero step, and a negative step.
                ' Input passes only when start equals end with step 0, or start differs from end
                ' with a positive step. On failure, the offending box gets focus and the handler
                ' returns whether or not the message is shown, since MsgBox runs only when
                ' gblnFlgRetrieve is True.
                If Val(Me.txtTcE.Text) = Val(Me.txtTcS.Text) And Val(Me.txtTcD.Text) <> 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(652)), , CStr("RECIPW"))
                    End If
                    Me.txtTcE.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtTcE.Text) <> Val(Me.txtTcS.Text) And Val(Me.txtTcD.Text) = 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(653)), , CStr("RECIPW"))
                    End If
                    Me.txtTcD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtTcD.Text) < 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(650)), , CStr("RECIPW"))
                    End If
                    Me.txtTcD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                ' Val compares start and end in the unit shown in cboTc, before conversion. Start
                ' and end go through CalcUnitCh_Temp and the step through CalcUnitCh_dTemp. The
                ' step's sign comes from comparing the raw start and end.
                If Val(Me.txtTcE.Text) <> Val(Me.txtTcS.Text) And Val(Me.txtTcD.Text) <> 0 Then
                    gsngTcS = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcS.Text))
                    If Val(Me.txtTcS.Text) > Val(Me.txtTcE.Text) Then
                        gsngTcD = -CalcUnitCh_dTemp((Me.cboTc.Text), Val(Me.txtTcD.Text))
                    Else
                        gsngTcD = CalcUnitCh_dTemp((Me.cboTc.Text), Val(Me.txtTcD.Text))
                    End If
                    Dim sngTcE As Single = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcE.Text))
                    ' Count of points including both ends. The step is negated when start is above
                    ' end. Example: start 30, end 50, step 5 gives Fix(-20 / 5) = -4, so the count
                    ' is 5 (30, 35, 40, 45, 50). Start 50, end 30 gives step -5, the same quotient
                    ' -4 and the same count. Fix cuts toward zero, so end 48 gives Fix(-3.6) = -3
                    ' and 4 points (30 to 45), none past the end.
                    gintTcN = System.Math.Abs(Fix((gsngTcS - sngTcE) / gsngTcD)) + 1
                End If
                ' Single-point case: both ends convert to the same value, so gsngTcD becomes 0 and
                ' the count is 1. Load later shows end = start + 0 × 0 = start.
                If Val(Me.txtTcE.Text) = Val(Me.txtTcS.Text) Then
                    Dim sngTcE As Single
                    gsngTcS = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcS.Text))
                    sngTcE = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcE.Text))
                    gsngTcD = sngTcE - gsngTcS
                    gintTcN = 1
                ElseIf Val(Me.txtTcD.Text) = 0 Then
                    gsngTcS = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcS.Text))
                    gsngTcD = CalcUnitCh_Temp((Me.cboTc.Text), Val(Me.txtTcD.Text))
                    gintTcN = 1
                End If

                ' Tc globals are already written by this point, so an exit in the Te or Rpm checks
                ' returns with them changed but with gflgCancel untouched.
                If Val(Me.txtTeE.Text) = Val(Me.txtTeS.Text) And Val(Me.txtTeD.Text) <> 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(652)), , CStr("RECIPW"))
                    End If
                    Me.txtTeE.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtTeE.Text) <> Val(Me.txtTeS.Text) And Val(Me.txtTeD.Text) = 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(653)), , CStr("RECIPW"))
                    End If
                    Me.txtTeD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtTeD.Text) < 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(650)), , CStr("RECIPW"))
                    End If
                    Me.txtTeD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                ' Same computation as for Tc, using Te's own unit combo for the conversions.
                If Val(Me.txtTeE.Text) <> Val(Me.txtTeS.Text) And Val(Me.txtTeD.Text) <> 0 Then
                    gsngTeS = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeS.Text))
                    If Val(Me.txtTeS.Text) > Val(Me.txtTeE.Text) Then
                        gsngTeD = -CalcUnitCh_dTemp((Me.cboTe.Text), Val(Me.txtTeD.Text))
                    Else
                        gsngTeD = CalcUnitCh_dTemp((Me.cboTe.Text), Val(Me.txtTeD.Text))
                    End If
                    Dim sngTeE As Single = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeE.Text))
                    gintTeN = System.Math.Abs(Fix((gsngTeS - sngTeE) / gsngTeD)) + 1
                End If
                If Val(Me.txtTeE.Text) = Val(Me.txtTeS.Text) Then
                    Dim sngTeE As Single
                    gsngTeS = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeS.Text))
                    sngTeE = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeE.Text))
                    gsngTeD = sngTeE - gsngTeS
                    gintTeN = 1
                ElseIf Val(Me.txtTeD.Text) = 0 Then
                    gsngTeS = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeS.Text))
                    gsngTeD = CalcUnitCh_Temp((Me.cboTe.Text), Val(Me.txtTeD.Text))
                    gintTeN = 1
                End If

                ' The same three checks, applied to the speed boxes.
                If Val(Me.txtRpmE.Text) = Val(Me.txtRpmS.Text) And Val(Me.txtRpmD.Text) <> 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(652)), , CStr("RECIPW"))
                    End If
                    Me.txtRpmE.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtRpmE.Text) <> Val(Me.txtRpmS.Text) And Val(Me.txtRpmD.Text) = 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(653)), , CStr("RECIPW"))
                    End If
                    Me.txtRpmD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                If Val(Me.txtRpmD.Text) < 0 Then
                    If gblnFlgRetrieve = True Then
                        MsgBox(modWordReading(gstrSubWordFile, CShort(650)), , CStr("RECIPW"))
                    End If
                    Me.txtRpmD.Focus()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

                ' Speed values are taken from the boxes as they are, with no unit conversion.
                If Val(Me.txtRpmE.Text) <> Val(Me.txtRpmS.Text) And Val(Me.txtRpmD.Text) <> 0 Then
                    gsngRpmS = Val(Me.txtRpmS.Text)
                    If Val(Me.txtRpmS.Text) > Val(Me.txtRpmE.Text) Then
                        gsngRpmD = -Val(Me.txtRpmD.Text)
                    Else
                        gsngRpmD = Val(Me.txtRpmD.Text)
                    End If
                    Dim sngRpmE As Single = Val(Me.txtRpmE.Text)
                    ' Example: start 3000, end 1000, step 700 gives gsngRpmD -700 and Fix(2000 /
                    ' -700) = Fix(-2.857) = -2, so the count is 3 (3000, 2300, 1600).
                    gintRpmN = System.Math.Abs(Fix((gsngRpmS - sngRpmE) / gsngRpmD)) + 1
                End If
                If Val(Me.txtRpmE.Text) = Val(Me.txtRpmS.Text) Then
                    Dim sngRpmE As Single
                    gsngRpmS = Val(Me.txtRpmS.Text)
                    sngRpmE = Val(Me.txtRpmE.Text)
                    gsngRpmD = sngRpmE - gsngRpmS
                    gintRpmN = 1
                ElseIf Val(Me.txtRpmD.Text) = 0 Then
                    gsngRpmS = Val(Me.txtRpmS.Text)
                    gsngRpmD = Val(Me.txtRpmD.Text)
                    gintRpmN = 1
                End If

                ' Unchecked maps to 0 and checked to -1. Any other CheckState value leaves
                ' gflgUnload as it was.
                Select Case CDbl(Me.chkUnload.CheckState)
                    Case 0
                        gflgUnload = 0
                    Case 1
                        gflgUnload = -1
                End Select

                ' Both options sit in fraUnload, so at most one is checked. _optHorL_0 gives 1 and
                ' _optHorL_1 gives -1. With gintHorL 0 the frame is hidden and gintHorL stays 0.
                If Me._optHorL_0.Checked = True And gintHorL <> 0 Then
                    gintHorL = 1
                End If
                If Me._optHorL_1.Checked = True And gintHorL <> 0 Then
                    gintHorL = -1
                End If

                ' Set to -1 only on this path and to 0 by button 1. The help button leaves it
                ' alone.
                gflgCancel = -1

                ' Closing happens only after every shared value above has been written.
                Me.Close()

            Else
                ' Button 1 closes with gflgCancel 0 and writes no other shared value.
                If flgBtnClick = 1 Then
                    gflgCancel = 0
                    Me.Close()
                Else
                    ' Word entries 631 to 638 joined by line feeds, shown under the title from
                    ' entry 630 only when gblnFlgRetrieve is True. The form stays open.
                    strWordReadMsg = modWordReading(gstrSubWordFile, CShort(631)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(632)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(633)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(634)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(635)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(636)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(637)) & PMark _
                            & modWordReading(gstrSubWordFile, CShort(638))
                    If gblnFlgRetrieve = True Then
                        MsgBox(strWordReadMsg, 0, modWordReading(gstrSubWordFile, CShort(630)))
                    End If

                End If
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Converts the three Tc boxes from the previous unit, held in gstrTcUnit, into the newly
    ''' selected one. Each value goes to the internal form with the old unit, then back out with the
    ''' new unit, and is rounded by RoundFormat.
    ''' </summary>
    Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged

        Dim sngTcVal As Single
        Dim strTcItem As String = Trim(Me.cboTc.Text)

        ' The early return for an unchanged unit also covers any selection event raised while
        ' frmCboSetting sets the combo text.
        If strTcItem = gstrTcUnit Then
            Exit Sub
        End If

        ' The start box is converted even when blank. Val("") is 0, so a blank start becomes the
        ' new-unit form of 0 in the old unit.
        sngTcVal = CalcUnitCh_Temp(gstrTcUnit, Val(Me.txtTcS.Text))
        Me.txtTcS.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcItem, sngTcVal), "Off", strTcItem)

        ' The end and step boxes are converted only when non-empty, so blank boxes stay blank.
        If Me.txtTcE.Text <> "" Then
            sngTcVal = CalcUnitCh_Temp(gstrTcUnit, Val(Me.txtTcE.Text))
            Me.txtTcE.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcItem, sngTcVal), "Off", strTcItem)
        End If

        If Me.txtTcD.Text <> "" Then
            ' The step uses the _dTemp pair, the same pair the storing path in btnAct_Click uses
            ' for steps.
            sngTcVal = CalcUnitCh_dTemp(gstrTcUnit, Val(Me.txtTcD.Text))
            Me.txtTcD.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strTcItem, sngTcVal), "Off", strTcItem)
        End If

        ' Updated last because the three conversions above must read the old unit. Load reads this
        ' value when it fills the boxes.
        gstrTcUnit = strTcItem

    End Sub
    ''' <summary>
    ''' modClickErr receives the key code. Whatever code remains is written back to the event, and a
    ''' zero marks the key as handled so the combo ignores it.
    ''' </summary>
    Private Sub cboTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTc.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        'Do not change / コードの変更はIMEの設定に関係


        Call modClickErr(KeyAscii)

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same conversion as cboTc_SelectedIndexChanged, applied to the Te boxes and keyed on
    ''' gstrTeUnit.
    ''' </summary>
    Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged

        Dim sngTeVal As Single
        Dim strTeItem As String = Trim(Me.cboTe.Text)

        If strTeItem = gstrTeUnit Then
            Exit Sub
        End If

        sngTeVal = CalcUnitCh_Temp(gstrTeUnit, Val(Me.txtTeS.Text))
        Me.txtTeS.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeItem, sngTeVal), "Off", strTeItem)

        If Me.txtTeE.Text <> "" Then
            sngTeVal = CalcUnitCh_Temp(gstrTeUnit, Val(Me.txtTeE.Text))
            Me.txtTeE.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeItem, sngTeVal), "Off", strTeItem)
        End If

        If Me.txtTeD.Text <> "" Then
            sngTeVal = CalcUnitCh_dTemp(gstrTeUnit, Val(Me.txtTeD.Text))
            Me.txtTeD.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strTeItem, sngTeVal), "Off", strTeItem)
        End If

        gstrTeUnit = strTeItem

    End Sub
    ''' <summary>
    ''' Same key filtering as cboTc_KeyPress.
    ''' </summary>
    Private Sub cboTe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboTe.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        'Do not change / コードの変更はIMEの設定に関係


        Call modClickErr(KeyAscii)

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Setup runs centering, captions, fonts and the combo lists before any box is filled. When the
    ''' combo texts are set, the boxes are still empty and the units are unchanged, so the
    ''' conversion handlers return at once.
    ''' </summary>
    Private Sub frmRepeat_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Call modPictCenter(Me)

        Call frmCaptionSetting()    'Form Caption Setting
        Call frmFontSetting()       'Form Font Setting
        Call ChangeFontStyle(Me)    'Form Character Font Setting
        Call frmCboSetting()        'Form Combo Data List Setting


        '１行目
        Me.txtTcS.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gsngTcS), "Off", gstrTcUnit)
        ' Temperatures are shown in the stored unit through IndiUnitCh_Temp and rounded by
        ' RoundFormat.
        Me.txtTeS.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTeUnit, gsngTeS), "Off", gstrTeUnit)
        ' Str puts a leading space before non-negative numbers; Val ignores it when the value is
        ' read back.
        Me.txtRpmS.Text = Str(gsngRpmS)

        '２行目
        Me.txtTcE.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTcUnit, gsngTcS + gsngTcD * (gintTcN - 1)), "Off", gstrTcUnit)
        ' End is rebuilt from start, step and count. Example: start 30, step 5, count 5 gives 30 +
        ' 5 × 4 = 50. With step 0 and count 1 the end equals the start.
        Me.txtTeE.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTeUnit, gsngTeS + gsngTeD * (gintTeN - 1)), "Off", gstrTeUnit)
        Me.txtRpmE.Text = Str(gsngRpmS + gsngRpmD * (gintRpmN - 1))

        '３行目
        Me.txtTcD.Text = CStr(Math.Abs(gsngTcD))
        ' Steps, including Tc's just above, are shown as magnitudes. The storing path rebuilds the
        ' sign from whether the start exceeds the end.
        Me.txtTeD.Text = CStr(Math.Abs(gsngTeD))
        Me.txtRpmD.Text = CStr(Math.Abs(gsngRpmD))

        '-----------------------------------------------------------------
        '   各文字設定（単位変換）
        '-----------------------------------------------------------------
        With Me

            ' Any unit system other than these three leaves the label text as designed.
            Select Case gstrUnitSystem
                Case "SI"
                    .lblRpmUnit.Text = "min-1"
                Case "GI"
                    .lblRpmUnit.Text = "min-1"
                Case "FI"
                    .lblRpmUnit.Text = "rpm"
            End Select

            '縦配置（低段機）
            ._optHorL_0.Checked = True
            ' _optHorL_0 was just checked on every load. With gintHorL 0, the frame holding both
            ' options is hidden and chkUnload still shows.
            If gintHorL = 0 Then '２段機でない場合
                .fraUnload.Visible = False
            End If

            '負荷計算
            .chkUnload.Checked = False
        End With

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' A right-click is tested against the hot zone of each of the nine value boxes.
    ''' </summary>
    Private Sub frmRepeat_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Turns the MouseButtons flag into a small number. Right (&H200000) gives 2 and Left
        ' (&H100000) gives 1.
        Dim Button As Short = CShort(eventArgs.Button \ &H100000)
        Dim flgPoint As Short
        ' Modifier flags shifted down: Shift gives 1, Control 2 and Alt 4, summed when held
        ' together.
        Dim Shift As Short = CShort(System.Windows.Forms.Control.ModifierKeys \ &H10000)
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        ' Every check routine runs, and each one resets flgPoint before testing its own box, so
        ' each routine acts only on its own hit.
        If Button = &H2S Then
            Call frmRepeat_MouseDown_sTcSPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sTcEPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sTcDPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sTeSPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sTeEPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sTeDPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sRpmSPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sRpmEPointCheck(Button, Shift, X, Y, flgPoint)
            Call frmRepeat_MouseDown_sRpmDPointCheck(Button, Shift, X, Y, flgPoint)
        End If
    End Sub
    ''' <summary>
    ''' Captions come from word entries 600 to 613 of gstrSubWordFile, one entry per control.
    ''' </summary>
    Private Sub frmCaptionSetting()
        Me.Text = modWordReading(gstrSubWordFile, CShort(600))        'Form Caption

        Me.lblStat.Text = modWordReading(gstrSubWordFile, CShort(601))    'Label Caption
        Me.lblEnd.Text = modWordReading(gstrSubWordFile, CShort(602))     'Label Caption
        Me.lblDist.Text = modWordReading(gstrSubWordFile, CShort(603))    'Label Caption
        Me.lblRpm.Text = modWordReading(gstrSubWordFile, CShort(604))     'Label Caption
        Me.lblTc.Text = modWordReading(gstrSubWordFile, CShort(605))      'Label Caption
        Me.lblTe.Text = modWordReading(gstrSubWordFile, CShort(606))      'Label Caption

        Me.chkUnload.Text = modWordReading(gstrSubWordFile, CShort(607))  'Check Box Caption

        Me._btnAct_0.Text = modWordReading(gstrSubWordFile, CShort(608))  'Button Caption
        Me._btnAct_1.Text = modWordReading(gstrSubWordFile, CShort(609))  'Button Caption
        Me._btnAct_2.Text = modWordReading(gstrSubWordFile, CShort(610))  'Button Caption

        Me.fraUnload.Text = modWordReading(gstrSubWordFile, CShort(611))   'Frame Caption

        Me._optHorL_0.Text = modWordReading(gstrSubWordFile, CShort(612))   'Option Caption
        Me._optHorL_1.Text = modWordReading(gstrSubWordFile, CShort(613))   'Option Caption

    End Sub
    ''' <summary>
    ''' Fills both unit combos with the same list from UnitEntry_Temp and selects the current units.
    ''' </summary>
    Private Sub frmCboSetting()

        Dim strUnitName As String = String.Empty
        Dim spiEntMax As Short
        Dim spiEntNo As Short

        '-----------------------------------------------------------------
        '   [初期設定]
        '           コンボボックスの初期クリア
        '-----------------------------------------------------------------
        Me.cboTc.Items.Clear()
        Me.cboTe.Items.Clear()

        '-----------------------------------------------------------------
        '   総数を求める
        '-----------------------------------------------------------------
        Call UnitEntry_Temp(0, strUnitName)
        ' Entry 0 returns the number of units as text. A non-numeric result makes Val return 0.
        spiEntMax = CShort(Val(strUnitName))

        ' With a count of 0 the loop does not run and both combos stay empty.
        For spiEntNo = 1 To spiEntMax
            Call UnitEntry_Temp(spiEntNo, strUnitName)
            Me.cboTc.Items.Add((strUnitName))
            Me.cboTe.Items.Add((strUnitName))
        Next spiEntNo

        '-----------------------------------------------------------------
        '   初期値をセット
        '-----------------------------------------------------------------
        Me.cboTc.Text = gstrTcUnit
        ' Both combos show the stored units. Text boxes have not been filled yet at this point in
        ' Load.
        Me.cboTe.Text = gstrTeUnit

    End Sub
    ''' <summary>
    ''' Hit test for the strip just right of a text box. On a hit it sets flgPoint to -1 and stores
    ''' a screen position for the calculator in gintInpCalRight and gintInpCalTop. flgPoint is 0 on
    ''' a miss.
    ''' </summary>
    Private Sub frmClickPointCheck(ByRef anyForm As System.Windows.Forms.Form, ByRef anyTxt As System.Windows.Forms.Control, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)
        Dim spsngPointX As Short
        Dim spsngPointY As Short

        ' Cleared first, so a miss always reports 0 even if the caller passed -1.
        flgPoint = 0
        ' Mouse coordinates are scaled by the ratio of outer size to client size before being
        ' compared with control bounds. Example: Width 400, client width 384 and X 200 give (80000
        ' + 60) / 384 = 208.49, which CShort rounds to 208. CShort throws if the result is outside
        ' the Short range.
        spsngPointX = CShort((anyForm.Width * X + 60) / anyForm.ClientRectangle.Width)
        spsngPointY = CShort(((anyForm.Height - 660) * Y) / anyForm.ClientRectangle.Height)

        ' Both bounds are strict. Example: Left 100 and Width 80 accept scaled X values 181 to
        ' 479, and the same strict rule applies to Top and Height vertically.
        If anyTxt.Left + anyTxt.Width < spsngPointX And spsngPointX < anyTxt.Left + anyTxt.Width + 300 Then
            If anyTxt.Top < spsngPointY And spsngPointY < anyTxt.Top + anyTxt.Height Then
                '座標
                gintInpCalRight = anyForm.Left + anyTxt.Left + anyTxt.Width + 30
                ' Both positions are set before flgPoint becomes -1, and that value is what makes
                ' the check routines call modInpCalclator.
                gintInpCalTop = anyForm.Top + anyTxt.Top
                flgPoint = -1

            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the form-level font change first, then the control-level change to each button,
    ''' label, the check box, the frame and both options. Text boxes and combos get only the
    ''' form-level call here, and Load applies ChangeFontStyle afterward.
    ''' </summary>
    Private Sub frmFontSetting()

        '--------------------------------------------------------------------------------
        '   フォントの設定（ＭＳゴシック、サイズ９)
        '--------------------------------------------------------------------------------

        '   フォーム全体設定（十字が狂うため）
        Call modFrmFontNameSizeChange(Me)

        '   コマンドボタン
        Call modCtrlFontNameSizeChange(_btnAct_0)
        Call modCtrlFontNameSizeChange(_btnAct_1)
        Call modCtrlFontNameSizeChange(_btnAct_2)

        '   ラベル
        Call modCtrlFontNameSizeChange(lblRpm)
        Call modCtrlFontNameSizeChange(lblTc)
        Call modCtrlFontNameSizeChange(lblTe)
        Call modCtrlFontNameSizeChange(lblStat)
        Call modCtrlFontNameSizeChange(lblEnd)
        Call modCtrlFontNameSizeChange(lblDist)

        '   チェック
        Call modCtrlFontNameSizeChange(chkUnload)

        '   フレーム
        Call modCtrlFontNameSizeChange(fraUnload)

        '   オプション
        Call modCtrlFontNameSizeChange(_optHorL_0)
        Call modCtrlFontNameSizeChange(_optHorL_1)

    End Sub
    ''' <summary>
    ''' Selects the whole text on entry. InStr of a string within itself returns 1, so
    ''' SelectionStart is 0 and SelectionLength covers every character. Blank boxes are left alone.
    ''' </summary>
    Private Sub txtRpmD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmD.Enter
        If Me.txtRpmD.Text <> "" Then
            Me.txtRpmD.SelectionStart = InStr(Me.txtRpmD.Text, Me.txtRpmD.Text) - 1
            Me.txtRpmD.SelectionLength = Len(Me.txtRpmD.Text)
        End If

    End Sub
    Private Sub txtRpmE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmE.Enter
        If Me.txtRpmE.Text <> "" Then
            Me.txtRpmE.SelectionStart = InStr(Me.txtRpmE.Text, Me.txtRpmE.Text) - 1
            Me.txtRpmE.SelectionLength = Len(Me.txtRpmE.Text)
        End If

    End Sub
    Private Sub txtRpmS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmS.Enter
        If Me.txtRpmS.Text <> "" Then
            Me.txtRpmS.SelectionStart = InStr(Me.txtRpmS.Text, Me.txtRpmS.Text) - 1
            Me.txtRpmS.SelectionLength = Len(Me.txtRpmS.Text)
        End If

    End Sub
    ''' <summary>
    ''' Same select-all behaviour as txtRpmD_Enter, for the Tc step box.
    ''' </summary>
    Private Sub txtTcD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcD.Enter
        If Me.txtTcD.Text <> "" Then
            Me.txtTcD.SelectionStart = InStr(Me.txtTcD.Text, Me.txtTcD.Text) - 1
            Me.txtTcD.SelectionLength = Len(Me.txtTcD.Text)
        End If

    End Sub
    Private Sub txtTcE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcE.Enter
        If Me.txtTcE.Text <> "" Then
            Me.txtTcE.SelectionStart = InStr(Me.txtTcE.Text, Me.txtTcE.Text) - 1
            Me.txtTcE.SelectionLength = Len(Me.txtTcE.Text)
        End If

    End Sub
    Private Sub txtTcS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTcS.Enter
        If Me.txtTcS.Text <> "" Then
            Me.txtTcS.SelectionStart = InStr(Me.txtTcS.Text, Me.txtTcS.Text) - 1
            Me.txtTcS.SelectionLength = Len(Me.txtTcS.Text)
        End If

    End Sub
    Private Sub txtTeD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeD.Enter
        If Me.txtTeD.Text <> "" Then
            Me.txtTeD.SelectionStart = InStr(Me.txtTeD.Text, Me.txtTeD.Text) - 1
            Me.txtTeD.SelectionLength = Len(Me.txtTeD.Text)
        End If

    End Sub
    Private Sub txtTeE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeE.Enter
        If Me.txtTeE.Text <> "" Then
            Me.txtTeE.SelectionStart = InStr(Me.txtTeE.Text, Me.txtTeE.Text) - 1
            Me.txtTeE.SelectionLength = Len(Me.txtTeE.Text)
        End If

    End Sub
    Private Sub txtTeS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeS.Enter
        If Me.txtTeS.Text <> "" Then
            Me.txtTeS.SelectionStart = InStr(Me.txtTeS.Text, Me.txtTeS.Text) - 1
            Me.txtTeS.SelectionLength = Len(Me.txtTeS.Text)
        End If

    End Sub
    ''' <summary>
    ''' Runs the hit test for txtTcS and, on a hit, opens modInpCalclator for that box. The other
    ''' eight routines follow the same pattern for their own boxes.
    ''' </summary>
    Sub frmRepeat_MouseDown_sTcSPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTcS, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTcS)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sTcEPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTcE, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTcE)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sTcDPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTcD, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTcD)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the Tc routines, applied to the Te start box.
    ''' </summary>
    Sub frmRepeat_MouseDown_sTeSPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTeS, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTeS)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sTeEPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTeE, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTeE)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sTeDPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtTeD, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtTeD)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern, applied to the speed start box.
    ''' </summary>
    Sub frmRepeat_MouseDown_sRpmSPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtRpmS, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtRpmS)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sRpmEPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtRpmE, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtRpmE)
        End If

    End Sub
    Sub frmRepeat_MouseDown_sRpmDPointCheck(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single, ByRef flgPoint As Short)

        Call Me.frmClickPointCheck(Me, Me.txtRpmD, X, Y, flgPoint)
        If flgPoint = -1 Then
            Call modInpCalclator(Me.txtRpmD)
        End If

    End Sub
    Private Sub txtTcD_TextChanged(sender As Object, e As EventArgs) Handles txtTcD.TextChanged

    End Sub
End Class
End Namespace
