' Handles unit-system changes and the editing of the form's condition text boxes. When units
' change, the combo boxes are set to the global unit strings and the stored values are shown again
' in those units. Pressure, temperature, superheat/subcooling and rpm boxes all follow the same
' cycle. Enter selects the whole text. Pressing Enter (13) in KeyPress is swallowed and passed to
' Leave. Leave compares the text with the stored msng value formatted in the unit from the box's
' combo, and returns at once if they match. Otherwise a module routine checks and stores the new
' value, and cmdCalc_Click runs again when gflgCalc is set.
Option Strict Off
Option Explicit On

Imports ATLRar1071.Rar3Class

Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basGlobal

Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form
    '
    '-------------------------------------
    '**  機　能 :ユニット変更処理(コンボボックスの設定)
    '**  補　足 : ＦｒｍEquipment_Load() profile から呼ぶ
    '　ユニット部のうちコンボボックス設定
    '
    Public Sub mnuUnit_Click_sCmbTxtSetting()

        ' Temperature and temperature-difference combos (Sh, Shm, Scm, Sc) all take gstrTempUnit.
        ' The Leave handlers read their unit from these combos, not from the globals, so a combo
        ' that differs from the global unit would make their "unchanged" comparison fail.
        cboTc.Text = gstrTempUnit : cboTm.Text = gstrTempUnit : cboTe.Text = gstrTempUnit : cboSh.Text = gstrTempUnit : cboShm.Text = gstrTempUnit : cboScm.Text = gstrTempUnit : cboSc.Text = gstrTempUnit
        cboPc.Text = gstrPresUnit : cboPm.Text = gstrPresUnit : cboPe.Text = gstrPresUnit
        cboRT.Text = gstrCapaUnit : cboKW.Text = gstrPowerUnit
    End Sub
    '
    '-------------------------------------
    '**  機　能 :ユニット変更処理(テキストボックスの設定)
    '** 　補　足 :profileより呼ぶ
    '　ユニット変更処理のうち　テキストボックスの再設定
    '
    Public Sub mnuUnit_Click_sTxtValChng()

        ' Pc, Pe and Pm are not only reformatted here. msngPc, msngPe and msngPm are overwritten
        ' with Zpres of the refrigerant mstrRef at the matching temperature, so the pressures
        ' follow the stored temperatures whenever this runs.
        txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTc), "Off", gstrTempUnit) : msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) : txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPc), "Off", gstrPresUnit)
        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTe), "Off", gstrTempUnit) : msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe) : txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPe), "Off", gstrPresUnit)
        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTm), "Off", gstrTempUnit) : msngPm = gobjRefrigerant.Zpres(mstrRef, msngTm) : lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPm), "Off", gstrPresUnit)
        ' Superheat and subcooling values go through IndiUnitCh_dTemp, not the IndiUnitCh_Temp
        ' used for the absolute temperatures above, but they are labelled with the same
        ' gstrTempUnit.
        txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)
        txtSc.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)
        txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)
        ' Capacity and the two power values are shown in labels only, so they have no
        ' Enter/KeyPress/Leave handlers in this file.
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngRT), "Off", gstrCapaUnit)
        lblKwIndiH.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngKwH), "Off", gstrPowerUnit)
        lblKwIndiL.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(gstrPowerUnit, msngKwL), "Off", gstrPowerUnit)

    End Sub
    '単位系変更
    '2005/08/04
    Public Sub mnuUSindi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSIndi.Click

        ' The steps run in order: move the menu check mark, rename the calculation and settings
        ' files, relabel the form, relabel the project control, then refresh the computed property
        ' values through frmResultFileOut.
        Cursor.Current = Cursors.WaitCursor
        '現在の選択マークを消し,新たに選択されたのにマークをつける
        modEditionWordChng(mnuUSIndi, gstrEdition)
        '計算ファイル名、設定ファイル名の変更
        modFileNameSetting(mnuUSIndi)
        'フォームのラベル変更
        frmCaptionSetting()
        ''Project Management

        Call CtlProject1.ctlProjectControlCaption()

        '単位系変更時に計算済みの数種類の物性値等を更新 2016/9/27
        Call frmResultFileOut()

        Cursor.Current = Cursors.Default
        ' The title is rebuilt from entry 3 of the main word file plus the current project name.
        Me.Text = modWordReading(gstrMainWordFile, 3) + "- Project:" + gstrProjectName

    End Sub

    ''' <summary>
    ''' The two valve menu items act as a pair of options. Index is a Short that starts at 0, so a
    ''' sender that is neither item is treated as item 0.
    ''' </summary>
    Public Sub mnuValve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuValve_1.Click, _mnuValve_0.Click
        Dim Index As Short
        If eventSender Is _mnuValve_0 Then
            Index = 0
        ElseIf eventSender Is _mnuValve_1 Then
            Index = 1
        End If

        Cursor.Current = Cursors.WaitCursor

        ' frmResultFalse runs before the new choice is applied, and the Pm label colour is set
        ' back to OLE colour 0 (black).
        frmResultFalse()
        With lblPm
            .ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)
        End With

        ' Both items are cleared first and then one is checked, so exactly one stays checked after
        ' each click.
        _mnuValve_0.Checked = False
        _mnuValve_1.Checked = False

        If Index = 0 Then
            _mnuValve_0.Checked = True
        ElseIf Index = 1 Then
            _mnuValve_1.Checked = True
        End If

        ' Recalculation happens only when gflgCalc is set. Otherwise the new valve choice takes
        ' effect at the next calculation.
        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub txtPc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Enter
        With txtPc
            ' InStr of the text within itself gives 1 for non-empty text, so the start is 0 and
            ' the whole text is selected. Math.Max keeps the start at 0 even if InStr gives 0 for
            ' an empty box.
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPc.KeyPress
        ' Enter (13) commits the value by calling Leave directly while focus stays in the box. On
        ' a real focus loss later, Leave runs again and returns early only if the box text now
        ' matches the stored value formatted.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtPc_Leave(txtPc, New System.EventArgs())
        End If
        ' A zeroed key is written back and marked Handled so the Enter keystroke itself goes no
        ' further. Other keys are passed back unchanged.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtPc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPc.Leave
        Dim strPcTemp As String

        ' The unit used for the comparison and for modChngPc is the one shown in cboPc.
        strPcTemp = Trim(cboPc.Text)

        With gobjRar3

            ' If msngPc formatted in the cboPc unit gives "1.52" and the box holds "1.52", nothing
            ' was edited: the handler exits and no recalculation runs. Any other text, such as
            ' "1.6", is handed to modChngPc.
            If Trim(gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcTemp, msngPc), "Off", strPcTemp)) = Trim(txtPc.Text) Then
                Exit Sub
            Else
                '圧力によって条件を判断。処を呼ぶ。
                Call modChngPc(Me.txtPc, Me.txtTc, Me.mnuProtect, strPcTemp, Trim(cboTc.Text), msngPc, msngPe, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(gintInitFile, 2, 1)))
            End If

        End With

        ' This check is reached only when the text changed, because the unchanged case has already
        ' exited the sub.
        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If

    End Sub
    Private Sub txtPe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Enter
        With txtPe
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPe.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtPe_Leave(txtPe, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtPe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPe.Leave

        Dim strPeTemp As String

        ' This mirrors txtPc_Leave on the low side, using the cboPe unit and the cboTe unit for
        ' the paired temperature box.
        strPeTemp = Trim(cboPe.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeTemp, msngPe), "Off", strPeTemp)) = Trim(txtPe.Text) Then
                Exit Sub
            Else

                '圧力によって条件を判断。処を呼ぶ。
                '2000.8
                Call modChngPe(Me.txtPe, Me.txtTe, Me.mnuProtect, strPeTemp, Trim(cboTe.Text), msngPe, msngPc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeriL, mintCylL, CShort(Mid(gintInitFile, 2, 1)))

            End If
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtRpmH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmH.Enter
        With txtRpmH
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtRpmH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpmH.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtRpmH_Leave(txtRpmH, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtRpmH_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmH.Leave

        ' Any run-time error in the steps below jumps to L0, which puts back the last stored
        ' speed.
        On Error GoTo L0

        ' The comparison uses Val of the raw text, not formatted text. For example, msngRpmH 1450
        ' against "1450" exits, and text such as "abc" gives 0.
        If msngRpmH = Val(txtRpmH.Text) Then
            Exit Sub
        End If

        ' Results are cleared and the text colour reset before modChkRpm checks the new speed.
        frmResultFalse()
        txtRpmH.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)

        ' modChkRpm gets the high-side series and cylinder values and a fixed 0.0 as its last
        ' argument.
        Call modChkRpm(Me.txtRpmH, Me.mnuProtect, mstrRef, mstrSeriH, mintCylH, msngRpmH, CShort(Mid(gintInitFile, 2, 1)), 0.0#)

        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Exit Sub

' The message is shown only when gblnFlgRetrieve is set. Str adds a leading space for positive
' numbers, so 1450 comes back as " 1450".
L0:
        If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 253), , "RECIPW")

        txtRpmH.Text = Str(msngRpmH)
        ' Resume Next goes on after the statement that failed. An error inside modChkRpm therefore
        ' still reaches the gflgCalc check and may recalculate.
        Resume Next
    End Sub
    Private Sub txtRpmL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmL.Enter
        With txtRpmL
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtRpmL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRpmL.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtRpmL_Leave(txtRpmL, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtRpmL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRpmL.Leave


        On Error GoTo L0

        ' This is the low-side twin of txtRpmH_Leave: msngRpmL with mstrSeriL and mintCylL.
        If msngRpmL = Val(txtRpmL.Text) Then
            Exit Sub
        End If

        frmResultFalse()
        txtRpmL.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)

        Call modChkRpm(Me.txtRpmL, Me.mnuProtect, mstrRef, mstrSeriL, mintCylL, msngRpmL, CShort(Mid(gintInitFile, 2, 1)), 0.0#)

        If gflgCalc = True Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Exit Sub

L0:
        ' On error the last stored low-side speed is restored in the same way as for the high
        ' side.
        If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 253), , "RECIPW")

        txtRpmL.Text = Str(msngRpmL)
        Resume Next
    End Sub
    Private Sub txtSc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Enter
        With txtSc
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtSc_Leave(txtSc, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtSc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSc.Leave

        Dim strScTemp As String

        ' Subcooling is compared in the cboSc unit using the temperature-difference conversion.
        strScTemp = Trim(cboSc.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strScTemp, msngSc), "Off", strScTemp)) = Trim(txtSc.Text) Then
                Exit Sub
            Else
                ' modChkShSc receives 5 as its last argument here and for txtScm, but 0 for
                ' txtShm.
                Call modChkShSc(Me.txtSc, strScTemp, msngSc, 5)
            End If
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtScm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Enter
        With txtScm
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtScm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtScm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtScm_Leave(txtScm, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtScm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtScm.Leave

        Dim strScmTemp As String

        ' This follows the same cycle as txtSc_Leave, using msngScm and the cboScm unit.
        strScmTemp = Trim(cboScm.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strScmTemp, msngScm), "Off", strScmTemp)) = Trim(txtScm.Text) Then
                Exit Sub
            Else
                Call modChkShSc(Me.txtScm, strScmTemp, msngScm, 5)

            End If
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtSh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Enter
        With txtSh
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtSh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSh.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtSh_Leave(txtSh, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtSh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSh.Leave

        Dim strShTemp As String

        ' Superheat is compared in the cboSh unit, like the other temperature-difference boxes.
        strShTemp = Trim(cboSh.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strShTemp, msngSh), "Off", strShTemp)) = Trim(txtSh.Text) Then
                Exit Sub
            Else

                '圧力によって条件を判断。処を呼ぶ。
                Call modChkSh(Me.txtSh, Me.mnuSh, strShTemp, msngSh, msngShIn)
                '2000.8
                Call modChngTe(Me.txtPe, Me.txtTe, Me.mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeriL, mintCylL, CShort(Mid(gintInitFile, 2, 1)))

            End If

            ' A recalculation follows only when the superheat text actually changed.
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtShm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Enter
        With txtShm
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtShm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtShm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtShm_Leave(txtShm, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtShm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtShm.Leave
        Dim strShmTemp As String

        strShmTemp = Trim(cboShm.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(strShmTemp, msngShm), "Off", strShmTemp)) = Trim(txtShm.Text) Then
                Exit Sub
            Else
                Call modChkShSc(Me.txtShm, strShmTemp, msngShm, 0)

            End If
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtTc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Enter
        With txtTc
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub
    Private Sub txtTc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTc.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
            txtTc_Leave(txtTc, New System.EventArgs())
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTc.Leave
        Dim strTcTemp As String

        ' The condensing temperature is compared in the cboTc unit using the absolute-temperature
        ' conversion.
        strTcTemp = Trim(cboTc.Text)

        With gobjRar3

            If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(strTcTemp, msngTc), "Off", strTcTemp)) = Trim(txtTc.Text) Then
                Exit Sub
            Else

                '圧力によって条件を判断。処を呼ぶ。
                '2000.8
                Call modChngTc(Me.txtPc, Me.txtTc, Me.mnuProtect, Trim(cboPc.Text), strTcTemp, msngPc, msngTe, msngTc, msngDrPd, mstrRef, mstrSeriH, mintCylH, CShort(Mid(gintInitFile, 2, 1)))

            End If
            ' As with the other boxes, no recalculation runs when the text matched the stored
            ' value.
            If gflgCalc = True Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If

        End With


    End Sub
    Private Sub txtTe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Enter
        ' The whole text is selected on entry, as in the other boxes.
        With txtTe
            .SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
            .SelectionLength = Len(.Text)
        End With
    End Sub

End Class
End Namespace
