' Event handlers for the combo boxes on the compressor form. The unit combos convert a stored
' global value into the unit shown in the combo text and write it to the paired text box, with
' mblnFlgCChange held False meanwhile so that handlers checking that flag ignore the rewrite. The
' refrigerant combo checks the choice, shows notes and warnings, resets the oil values and then
' recomputes through frmCompMainComputing. The rotor-speed and shortcut-rotor combos recompute
' directly in cycle 1 or go through frmCompboxCompChange in cycle 2, and Enter in them calls
' frmCompboxCompKeyPress. While mblnFlgCLoad is True, most handlers return at once, and F1 on a
' combo shows the help message numbered in its KeyDown handler.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Imports CalroLio.Common.basDailyReport
Namespace SCREWW
Partial Friend Class frmComp
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "

    Public WithEvents _tvwModel_0 As System.Windows.Forms.TreeView
    Public WithEvents _tvwModel_1 As System.Windows.Forms.TreeView
#End Region

    ''' <summary>
    ''' Shows gdblKw in the unit named by cboKW.Text, rounded by RoundFormat for that unit. The
    ''' cursor is set back to default at the end.
    ''' </summary>
    Private Sub cboKW_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKW.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        ' While this is False, handlers gated on it (such as cboRpmH_TextChanged and
        ' cboRpmL_TextChanged) return early. It is set back to True once the text box holds the
        ' converted value.
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboKW.Text
        dblBuf = IndiUnitCh_Power(strUnit, gdblKw)
        txtBkw.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' KeyCode holds only the key, without modifier bits, so Shift+F1 or Ctrl+F1 also shows help.
    ''' Shift is the modifier bits shifted down: Ctrl+F1 gives KeyData &amp;H20070, and &amp;H20070
    ''' \ &amp;H10000 = 2.
    ''' </summary>
    Private Sub cboKW_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboKW.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(22)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as cboKW, using gdblPd and the pressure conversion.
    ''' </summary>
    Private Sub cboPd_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPd.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboPd.Text
        dblBuf = IndiUnitCh_Pres(strUnit, gdblPd)
        txtPd.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboPd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPd.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(5)
        End If
    End Sub
    ''' <summary>
    ''' Besides txtPs, converts gdblPm with the same pressure unit into _lblpm_0 and copies the unit
    ''' name into _lblpm_1, so that label pair follows the suction pressure unit.
    ''' </summary>
    Private Sub cboPs_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPs.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboPs.Text
        dblBuf = IndiUnitCh_Pres(strUnit, gdblPs)
        txtPs.Text = RoundFormat(dblBuf, strUnit)
        strUnit = cboPs.Text
        dblBuf = IndiUnitCh_Pres(strUnit, gdblPm)
        Me._lblpm_0.Text = RoundFormat(dblBuf, strUnit)
        Me._lblpm_1.Text = cboPs.Text
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboPs_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPs.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(5)
        End If
    End Sub
    ''' <summary>
    ''' On a new refrigerant, gstrRef is updated and the choice is checked: for DME the fluid file
    ''' must be readable, and ProtectRefrigerant may reject the choice. Notes are shown, injection
    ''' and oil settings are reset, and the form is recomputed.
    ''' </summary>
    Private Sub cboRef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRef.SelectedIndexChanged
        Dim stFileName As String = String.Empty
        Dim dblExist As Double
        Dim intFileNumber As Short
        Dim strInput, strProtect As String

        ' Runs before the load check, so nothing happens while gblnFlgRetrieve is False, even
        ' outside loading.
        If gblnFlgRetrieve = False Then
            Exit Sub
        End If

        If mblnFlgCLoad Then Exit Sub
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Keeps the previous refrigerant in mstrRefMemo before gstrRef takes the new combo text.
        mstrRefMemo = gstrRef
        gstrRef = cboRef.Text

        If gstrRef = "DME" Then
            ' Any error while opening or reading the DME fluid file jumps to L2, which sets
            ' dblExist to 0 and resumes at L0.
            On Error GoTo L2
            dblExist = 100
            ' The path depends on gintRefpropVer. For any version other than 601, 700 or 800,
            ' stFileName stays empty and the open fails into L2.
            Select Case gintRefpropVer
                Case 601
                    stFileName = "C:\REFPROP\FLUIDS\DME.FLD"
                Case 700
                    stFileName = "C:\Program Files\NIST\RefProp7\fluids\DME.FLD"
                Case 800
                    stFileName = "C:\Program Files\REFPROP\fluids\DME.FLD"
            End Select
            intFileNumber = FreeFile()
            FileOpen(intFileNumber, stFileName, OpenMode.Input)

            ' Only the first line is read, and its content is not used. The read only proves that
            ' the file opens and can be read.
            Do While Not EOF(intFileNumber)
                strInput = LineInput(intFileNumber)
                Exit Do
            Loop
            FileClose(intFileNumber)
        Else
            ' Non-DME refrigerants skip the existence check. Without this jump, dblExist's default
            ' of 0 would raise the missing-file warning for them.
            GoTo L1
        End If
L0:
        ' Turns the error trap off so later errors in this handler are not sent to L2.
        On Error GoTo 0
        If dblExist <= 0 Then
            MsgWarning(91)
            Me.Refresh()
            ' Puts the selection back to the index found by GetComboBoxListIndex for
            ' InitializeRef() and enmRef. If the index changes, SelectedIndexChanged fires again
            ' and re-enters this handler before this call continues at L1.
            Me.cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End If
L1:
        ' Result "Y" warns and puts the selection back with gblnFlgRefRef False. "R" and "RI" set
        ' it True, and "RI" also warns. "N" sets it False. Any other result leaves the flag
        ' unchanged.
        strProtect = ProtectRefrigerant(gstrRef)
        Select Case strProtect
            Case "Y"
                MsgWarning(23)
                Me.cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                gblnFlgRefRef = False
            Case "R", "RI"
                If strProtect = "RI" Then MsgWarning(36)
                gblnFlgRefRef = True
            Case "N"
                gblnFlgRefRef = False
            Case Else

        End Select

        If gstrRef = "R134a" Then
            MsgNote(18)
        End If

        If Mid(gstrEdition, 16, 4) = "Quadenia" Then
            If gstrRef = "R134a" Then
                MsgNote(42)
            End If
        End If

        If gstrRef = "AMMONIA" Then
            ' Characters 11 to 14 of gstrEdition are compared. Both Mid calls run, because Or does
            ' not short-circuit.
            If Mid(gstrEdition, 11, 4) = "Pjpn" Or Mid(gstrEdition, 11, 4) = "Plab" Then
                MsgNote(19)
            End If
        End If

        Me.Refresh()

        ' In cycle 1, for diameters other than 1290SSC and 1410SSC, AMMONIA runs the first
        ' oil-injection setup. Every other refrigerant sets gblnFlgInjStopL and ticks mnuInjStopL.
        If gintCycle = 1 Then

            If gstrDiam <> "1290SSC" And gstrDiam <> "1410SSC" Then
                Select Case gstrRef

                    Case "AMMONIA"
                        frmComp1stOilInj()

                    Case Else
                        gblnFlgInjStopL = True
                        mnuInjStopL.Checked = True

                End Select
            End If

        End If

        ' gdblToil is reset from series and diameter. gdblSHoil and gdblDoil are set to -1 before
        ' InitializePropOil, so no value from the previous refrigerant goes into the call.
        gdblToil = InitializeToil(gstrSeri, gstrDiam)
        gdblSHoil = -1
        gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

        ' Refrigerant names whose last three characters are "MIX" get an extra warning.
        If VB.Right(gstrRef, 3) = "MIX" Then
            MsgWarning(100)
        End If
        frmCompMainComputing()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Stops normal flow from running into the L2 error block below.
        Exit Sub
L2:
        dblExist = 0
        ' Resume clears the error and continues at L0, where dblExist = 0 brings up the
        ' missing-file warning.
        Resume L0

    End Sub
    Private Sub cboRef_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRef.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(2)
        End If

    End Sub
    ''' <summary>
    ''' Typing in the high-stage speed combo recalculates through frmCompboxCompChange, but only
    ''' when changes are enabled. Series 10S/11S with type H or F is skipped.
    ''' </summary>
    Private Sub cboRpmH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpmH.TextChanged

        Dim strDiam, strCut As String

        If Not mblnFlgCChange Then Exit Sub

        If gstrSeri = "10S/11S" Then
            If gstrFlgType = "H" Or gstrFlgType = "F" Then Exit Sub
        End If

        Select Case gintCycle

            Case 1

                ' Characters 7 and 8 of gstrDiam equal to "**" allow the recalculation. For
                ' "1290SSC", Mid(…, 7, 2) gives "C", so those two diameters go through the next
                ' branch, which requires gstrFlgType "O".
                strCut = Mid(gstrDiam, 7, 2)

                If strCut = "**" Then

                    frmCompboxCompChange()

                ElseIf gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then

                    If gstrFlgType = "O" Then frmCompboxCompChange()

                End If

            Case 2

                frmCompboxCompChange()

        End Select
    End Sub
    ''' <summary>
    ''' In cycle 1, a list pick stores the combo text in gdblRpmInputH (implicit conversion under
    ''' Option Strict Off) and recomputes. The load check sits only in this branch. In cycle 2, the
    ''' handling is passed to the TextChanged handler.
    ''' </summary>
    Private Sub cboRpmH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpmH.SelectedIndexChanged

        If mblnFlgCChange = False Then Exit Sub

        Select Case gintCycle

            Case 1

                If mblnFlgCLoad Then Exit Sub
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                gdblRpmInputH = cboRpmH.Text
                frmCompMainComputing()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case 2

                cboRpmH_TextChanged(cboRpmH, New System.EventArgs())

        End Select
    End Sub
    Private Sub cboRpmH_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRpmH.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            ' The help number depends on the unit system and on gstrLeng. The comparison is exact
            ' against "LL" followed by four spaces, so a trimmed "LL" falls into the other branch.
            If gstrUnitSystem = "FI" Then
                If gstrLeng = "LL    " Then
                    MsgHelp(54)
                Else
                    MsgHelp(53)
                End If
            Else
                If gstrLeng = "LL    " Then
                    MsgHelp(25)
                Else
                    MsgHelp(14)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keys.Enter is 13, the same as a carriage return, so pressing Enter runs
    ''' frmCompboxCompKeyPress. The character is then replaced by Chr(0) and marked Handled, so the
    ''' combo never receives the Enter. Other keys pass through unchanged.
    ''' </summary>
    Private Sub cboRpmH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRpmH.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> System.Windows.Forms.Keys.Enter Then
        Else
            KeyAscii = 0
            frmCompboxCompKeyPress()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub
    ''' <summary>
    ''' Unlike the high-stage handler, there is no cycle or series check: any edit while changes are
    ''' enabled recalculates.
    ''' </summary>
    Private Sub cboRpmL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpmL.TextChanged
        If mblnFlgCChange = False Then Exit Sub
        frmCompboxCompChange()
    End Sub
    ''' <summary>
    ''' A list pick takes the same path as typing.
    ''' </summary>
    Private Sub cboRpmL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpmL.SelectedIndexChanged
        cboRpmL_TextChanged(cboRpmL, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Same help selection as cboRpmH, but driven by gstrLengL.
    ''' </summary>
    Private Sub cboRpmL_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRpmL.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            If gstrUnitSystem = "FI" Then
                If gstrLengL = "LL    " Then
                    MsgHelp(54)
                Else
                    MsgHelp(53)
                End If
            Else
                If gstrLengL = "LL    " Then
                    MsgHelp(25)
                Else
                    MsgHelp(14)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter handling is the same as cboRpmH_KeyPress.
    ''' </summary>
    Private Sub cboRpmL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRpmL.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii <> System.Windows.Forms.Keys.Enter Then
        Else
            KeyAscii = 0
            frmCompboxCompKeyPress()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Same pattern as cboKW, converting gdblRt with the heat conversion into txtRt.
    ''' </summary>
    Private Sub cboRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRT.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboRT.Text
        dblBuf = IndiUnitCh_Heat(strUnit, gdblRt)
        txtRt.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboRT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRT.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(22)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, converting the temperature difference gdblSc into txtSc.
    ''' </summary>
    Private Sub cboSc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSc.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboSc.Text
        dblBuf = IndiUnitCh_dTemp(strUnit, gdblSc)
        txtSc.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboSc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for gdblScm into txtScm.
    ''' </summary>
    Private Sub cboScm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboScm.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboScm.Text
        dblBuf = IndiUnitCh_dTemp(strUnit, gdblScm)
        txtScm.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboScm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboScm.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for gdblSh into txtSh.
    ''' </summary>
    Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboSh.Text
        dblBuf = IndiUnitCh_dTemp(strUnit, gdblSh)
        txtSh.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboSh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSh.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for gdblShm into txtShm.
    ''' </summary>
    Private Sub cboShm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShm.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboShm.Text
        dblBuf = IndiUnitCh_dTemp(strUnit, gdblShm)
        txtShm.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboShm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboShm.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub
    ''' <summary>
    ''' Shared by both shortcut-rotor combos. Edits recalculate only in cycle 2; cycle 1 ignores
    ''' typing and waits for a list pick.
    ''' </summary>
    Private Sub cboShortcutRotor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cboShortcutRotor_1.TextChanged, _cboShortcutRotor_0.TextChanged
        Dim Index As Short = 0

        If eventSender Is _cboShortcutRotor_0 Then
            Index = 0
        ElseIf eventSender Is _cboShortcutRotor_1 Then
            Index = 1
        End If

        If mblnFlgCChange = False Then Exit Sub

        Select Case gintCycle

            Case 1

            Case 2

                frmCompboxCompChange()

        End Select

    End Sub
    ''' <summary>
    ''' In cycle 1, both combos are read whichever one fired: index 0 feeds gstrFlgCutRatioH and
    ''' index 1 feeds gstrFlgCutRatioL. CDbl throws if either text is not numeric. In cycle 2, the
    ''' handling is passed to the TextChanged handler with the sending combo.
    ''' </summary>
    Private Sub cboShortcutRotor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cboShortcutRotor_1.SelectedIndexChanged, _cboShortcutRotor_0.SelectedIndexChanged
        Dim Index As Short
        Dim cboTemp As New System.Windows.Forms.ComboBox
        Index = 0
        If eventSender Is _cboShortcutRotor_0 Then
            Index = 0
            cboTemp = _cboShortcutRotor_0
        ElseIf eventSender Is _cboShortcutRotor_1 Then
            Index = 1
            cboTemp = _cboShortcutRotor_1
        End If

        Select Case gintCycle

            Case 1

                If mblnFlgCLoad Then Exit Sub
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                gstrFlgCutRatioH = CDbl(Me._cboShortcutRotor_0.Text)
                gstrFlgCutRatioL = CDbl(Me._cboShortcutRotor_1.Text)
                frmCompMainComputing()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case 2

                cboShortcutRotor_TextChanged(cboTemp, New System.EventArgs())

        End Select
    End Sub
    ''' <summary>
    ''' Enter handling is the same as the rotor-speed combos, for either shortcut-rotor combo.
    ''' </summary>
    Private Sub cboShortcutRotor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles _cboShortcutRotor_1.KeyPress, _cboShortcutRotor_0.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short
        Index = 0
        If eventSender Is _cboShortcutRotor_0 Then
            Index = 0
        ElseIf eventSender Is _cboShortcutRotor_1 Then
            Index = 1
        End If
        If KeyAscii <> System.Windows.Forms.Keys.Enter Then
        Else
            KeyAscii = 0
            frmCompboxCompKeyPress()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Same pattern as the other unit combos, converting gdblTc with the temperature conversion
    ''' into txtTc.
    ''' </summary>
    Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboTc.Text
        dblBuf = IndiUnitCh_Temp(strUnit, gdblTc)
        txtTc.Text = RoundFormat(dblBuf, strUnit)
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cboTc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTc.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F1 Then
            MsgHelp(6)
        End If
    End Sub
    ''' <summary>
    ''' Besides txtTe, converts gdblTm with the same temperature unit into _lbltm_0 and copies the
    ''' unit name into _lbltm_1.
    ''' </summary>
    Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged
        If mblnFlgCLoad Then Exit Sub
        mblnFlgCChange = False
        Dim strUnit As String
        Dim dblBuf As Double
        strUnit = cboTe.Text
        dblBuf = IndiUnitCh_Temp(strUnit, gdblTe)
        txtTe.Text = RoundFormat(dblBuf, strUnit)
        strUnit = cboTe.Text
        dblBuf = IndiUnitCh_Temp(strUnit, gdblTm)
        Me._lbltm_0.Text = RoundFormat(dblBuf, strUnit)
        Me._lbltm_1.Text = cboTe.Text
        mblnFlgCChange = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
End Namespace
