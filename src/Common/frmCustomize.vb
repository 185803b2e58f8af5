' Edits the program's customization settings, which live in shared global arrays: five option
' flags, a unit system, a frequency and default temperature values. When OK is pressed it writes
' them back and saves them through WriteFileCustomize. On load the form copies the globals into
' its controls and caches each temperature in degC in a private field. Each text box shows that
' cached value converted to the unit chosen in the combo box beside it. Typing into a box converts
' the text back to degC and updates the cache, while a flag stops that back-conversion whenever
' code, not the user, rewrites a box. Callers set TeType and the public visibility flags before
' the form loads, and may apply one of the Set...Style layouts.
Option Strict Off
Option Explicit On
Imports CalroLio.SCREWW
Namespace Common
Friend Class frmCustomize
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of check boxes mirrored into gblnFlgCus; the loops run indices 1 to 5, matching
    ''' _chkItem_0 to _chkItem_4.
    ''' </summary>
    Private Const mcintChk As Short = 5

    ''' <summary>
    ''' Cached values in degC for the fields Tc, Te, Sh, Shm, Sc, Scm and Toil. The text boxes show
    ''' these converted to the selected unit, and OK stores them directly whenever the combo shows
    ''' degC.
    ''' </summary>
    Private mdblTc As Double
    Private mdblTe As Double
    Private mdblSh As Double
    Private mdblShm As Double
    Private mdblSc As Double
    Private mdblScm As Double
    Private mdblToil As Double
    ''' <summary>
    ''' When False, the TextChanged handlers return at once, so text written by Load, the combo
    ''' handlers or txtBoxDisplay is not parsed back into the degC cache. Load keeps it False until
    ''' every control is filled.
    ''' </summary>
    Private mblnFlgCustChange As Boolean
    ''' <summary>
    ''' Selects the global slot for Te: 1 uses index 2 and 2 uses index 3. With any other value Te
    ''' is neither loaded nor saved, and mdblTe stays at 0.
    ''' </summary>
    Private mintTeType As Integer = 1

    ''' <summary>
    ''' Read only in Load to decide whether _chkItem_0 and _chkItem_1 are visible, so they must be
    ''' set before the form loads. A hidden box still has its checked state saved on OK.
    ''' </summary>
    Public mblnFlgChkItemB As Boolean
    Public mblnFlgChkItemC As Boolean

    ''' <summary>
    ''' Chooses the unit every temperature combo shows after Load: True gives degC, False gives F.
    ''' </summary>
    Public mblnFlgChkMnuUnit As Boolean

  
    ''' <summary>
    ''' Handles all three buttons, and the sender decides the action. OK copies the controls into
    ''' the globals and saves them, Cancel closes without touching the globals, and Help only shows
    ''' a message.
    ''' </summary>
    Private Sub cmdCustomize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdCustomize_0.Click, _cmdCustomize_1.Click, _cmdCustomize_2.Click
        Dim Index As Short
        Dim Temp As Short
        Dim intTemp As Short
        Dim strtempCUS As String = ""

        Index = 0

        If eventSender Is _cmdCustomize_0 Then Index = 0 'OK
        If eventSender Is _cmdCustomize_1 Then Index = 1 'Cancel
        If eventSender Is _cmdCustomize_2 Then Index = 2 'Help

        Select Case Index

            Case 0 'OK

                 System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                'flag
                For Temp = 1 To mcintChk
                    ' Each flag is cleared first and set only if its box is checked, so flag n
                    ' follows _chkItem_(n-1), including the always hidden _chkItem_3 and
                    ' _chkItem_4.
                    gblnFlgCus(Temp) = False
                    If Temp = 1 Then
                        If _chkItem_0.CheckState = CheckState.Checked Then gblnFlgCus(Temp) = True
                    ElseIf Temp = 2 Then
                        If _chkItem_1.CheckState = CheckState.Checked Then gblnFlgCus(Temp) = True
                    ElseIf Temp = 3 Then
                        If _chkItem_2.CheckState = CheckState.Checked Then gblnFlgCus(Temp) = True
                    ElseIf Temp = 4 Then
                        If _chkItem_3.CheckState = CheckState.Checked Then gblnFlgCus(Temp) = True
                    ElseIf Temp = 5 Then
                        If _chkItem_4.CheckState = CheckState.Checked Then gblnFlgCus(Temp) = True
                    End If
                Next Temp

                'gstrFlgCUS
                If _optUnit_0.Checked Then gstrFlgCus(1) = "SI"
                ' If none of the three unit buttons is checked, gstrFlgCus(1) keeps its previous
                ' value; the same holds for the frequency entry below.
                If _optUnit_1.Checked Then gstrFlgCus(1) = "GI"
                If _optUnit_2.Checked Then gstrFlgCus(1) = "FI"
                If _optFrequency_0.Checked Then gstrFlgCus(2) = "2950"
                If _optFrequency_1.Checked Then gstrFlgCus(2) = "3550"

                '温度
                If Index = 0 Then strtempCUS = "degC"
                ''tc
                gstrTCus(1) = strtempCUS
                ' Index is always 0 in this branch, so every stored unit string is degC. When the
                ' combo already shows degC, the unrounded cached value is stored. Otherwise the
                ' displayed text is converted again; for example, with cboTc on F, txtTc is turned
                ' back to degC.
                If "degC".Equals(cboTc.Text) Then
                    gdblTCus(1) = mdblTc
                Else
                    gdblTCus(1) = CalcUnitCh_Temp(cboTc.Text, CDbl(txtTc.Text))
                End If
                ''te
                Select Case mintTeType
                    ' TeType 1 stores Te in slot 2 and TeType 2 stores it in slot 3; the other
                    ' slot is left untouched.
                    Case 1
                        gstrTCus(2) = strtempCUS
                        If "degC".Equals(cboTe.Text) Then
                            gdblTCus(2) = mdblTe
                        Else
                            gdblTCus(2) = CalcUnitCh_Temp(cboTe.Text, CDbl(txtTe.Text))
                        End If
                    Case 2
                        gstrTCus(3) = strtempCUS
                        If "degC".Equals(cboTe.Text) Then
                            gdblTCus(3) = mdblTe
                        Else
                            gdblTCus(3) = CalcUnitCh_Temp(cboTe.Text, CDbl(txtTe.Text))
                        End If
                End Select

                ''sh
                gstrTCus(4) = strtempCUS
                ' Sh, Shm, Sc and Scm go through CalcUnitCh_dTemp, the difference conversion,
                ' while Tc, Te and Toil use CalcUnitCh_Temp. The slots are 4 Sh, 7 Shm, 5 Sc, 8
                ' Scm and 6 Toil.
                If "degC".Equals(cboSh.Text) Then
                    gdblTCus(4) = mdblSh
                Else
                    gdblTCus(4) = CalcUnitCh_dTemp(cboSh.Text, CDbl(txtSh.Text))
                End If

                ''shm
                gstrTCus(7) = strtempCUS
                If "degC".Equals(cboShm.Text) Then
                    gdblTCus(7) = mdblShm
                Else
                    gdblTCus(7) = CalcUnitCh_dTemp(cboShm.Text, CDbl(txtShm.Text))
                End If

                ''sc
                gstrTCus(5) = strtempCUS
                If "degC".Equals(cboSc.Text) Then
                    gdblTCus(5) = mdblSc
                Else
                    gdblTCus(5) = CalcUnitCh_dTemp(cboSc.Text, CDbl(txtSc.Text))
                End If

                ''scm
                gstrTCus(8) = strtempCUS
                If "degC".Equals(cboScm.Text) Then
                    gdblTCus(8) = mdblScm
                Else
                    gdblTCus(8) = CalcUnitCh_dTemp(cboScm.Text, CDbl(txtScm.Text))
                End If

                ''toil
                gstrTCus(6) = strtempCUS
                If "degC".Equals(cboToil.Text) Then
                    gdblTCus(6) = mdblToil
                Else
                    gdblTCus(6) = CalcUnitCh_Temp(cboToil.Text, CDbl(txtToil.Text))
                End If

                'ファイル書込み
                WriteFileCustomize()

                Me.Close()


            Case 1 'Cancel
                Me.Close()


            Case 2 'Help

                '未サポート
                intTemp = 10
                ' Shows message 10 through MsgDRAVIDOR and leaves the form open.
                MsgDRAVIDOR(intTemp)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the controls from the globals in a set order. Captions and check boxes come first,
    ''' then the combo lists, then the cached degC values, then the display unit. mblnFlgCustChange
    ''' is set True only at the end, so that later edits are parsed.
    ''' </summary>
    Private Sub frmCustomize_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Temp As Short
        Dim intCount As Integer
        Dim strUn As String = String.Empty
        Dim strUnit As String = String.Empty
        Dim strFre As String

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        '初期表示＆表示更新フラグ
        mblnFlgCustChange = False

        basPicture.SetFontsStyle(Me)

        basCommon.ChangeFontStyle(Me)

        frmCustomizeCaption()

        ' Each box is reset to unchecked, then checked if its gblnFlgCus entry is set. The
        ' visibility of boxes 0 and 1 follows mblnFlgChkItemB and mblnFlgChkItemC in both passes.
        For Temp = 1 To mcintChk
            If Temp = 1 Then
                _chkItem_0.CheckState = 0
                If mblnFlgChkItemB = True Then
                    _chkItem_0.Visible = True
                Else
                    _chkItem_0.Visible = False
                End If
            ElseIf Temp = 2 Then
                _chkItem_1.CheckState = 0
                If mblnFlgChkItemC = True Then
                    _chkItem_1.Visible = True
                Else
                    _chkItem_1.Visible = False
                End If
            ElseIf Temp = 3 Then
                _chkItem_2.CheckState = 0
            ElseIf Temp = 4 Then
                _chkItem_3.CheckState = 0
            ElseIf Temp = 5 Then
                _chkItem_4.CheckState = 0
            End If
            If gblnFlgCus(Temp) Then
                If Temp = 1 Then
                    _chkItem_0.CheckState = 1
                    If mblnFlgChkItemB = True Then
                        _chkItem_0.Visible = True
                    Else
                        _chkItem_0.Visible = False
                    End If
                ElseIf Temp = 2 Then
                    _chkItem_1.CheckState = 1
                    If mblnFlgChkItemC = True Then
                        _chkItem_1.Visible = True
                    Else
                        _chkItem_1.Visible = False
                    End If
                ElseIf Temp = 3 Then
                    _chkItem_2.CheckState = 1
                ElseIf Temp = 4 Then
                    _chkItem_3.CheckState = 1
                ElseIf Temp = 5 Then
                    _chkItem_4.CheckState = 1
                End If
            End If
        Next Temp

        ' Boxes 3 and 4 are always hidden here, but their states are still loaded and saved.
        _chkItem_3.Visible = False
        _chkItem_4.Visible = False

        strUn = gstrFlgCus(1) 'unit

        ' An unknown unit or frequency string leaves the option buttons as they were in the
        ' designer.
        Select Case strUn
            Case "SI"
                _optUnit_0.Checked = True
            Case "GI"
                _optUnit_1.Checked = True
            Case "FI"
                _optUnit_2.Checked = True
        End Select

        strFre = gstrFlgCus(2) 'Frequency

        Select Case strFre
            Case "2950"
                _optFrequency_0.Checked = True
            Case "3550"
                _optFrequency_1.Checked = True
        End Select


        ' Fills the lists only while they are empty, so running Load again on the same instance
        ' does not duplicate items. UnitEntry_Temp with index 0 returns the unit count as text,
        ' and indices 1 to that count each return one unit name. All seven combos get the same
        ' list, and a count of 0 adds nothing.
        If cboTc.Items.Count = 0 Then

            'Unit関連
            'cboTempUnit
            UnitEntry_Temp(0, strUnit)
            For intCount = 1 To CShort(strUnit)
                UnitEntry_Temp(intCount, strUnit)
                cboTc.Items.Add(strUnit)
                cboTe.Items.Add(strUnit)
                cboSh.Items.Add(strUnit)
                cboShm.Items.Add(strUnit)
                cboSc.Items.Add(strUnit)
                cboScm.Items.Add(strUnit)
                cboToil.Items.Add(strUnit)

            Next
        End If


        If mblnFlgChkMnuUnit Then
            strUnit = "degC"
        Else
            strUnit = "F"
        End If

        '温度
        mdblTc = gdblTCus(1)
        cboTc.Text = gstrTCus(1)

        Select Case mintTeType
            Case 1
                mdblTe = gdblTCus(2)
                cboTe.Text = gstrTCus(2)
            Case 2
                mdblTe = gdblTCus(3)
                cboTe.Text = gstrTCus(3)
        End Select

        mdblSh = gdblTCus(4)
        cboSh.Text = gstrTCus(4)
        mdblShm = gdblTCus(7)
        cboShm.Text = gstrTCus(7)
        mdblSc = gdblTCus(5)
        cboSc.Text = gstrTCus(5)
        mdblScm = gdblTCus(8)
        cboScm.Text = gstrTCus(8)
        mdblToil = gdblTCus(6)
        cboToil.Text = gstrTCus(6)

        ' Every combo is set to degC or F according to mblnFlgChkMnuUnit. Once the text selects a
        ' list item, the combo's SelectedIndexChanged handler fills the text box from the cache.
        cboTc.Text = strUnit
        Select Case mintTeType
            Case 1
                cboTe.Text = strUnit
            Case 2
                cboTe.Text = strUnit
        End Select

        cboSh.Text = strUnit
        cboShm.Text = strUnit
        cboSc.Text = strUnit
        cboScm.Text = strUnit
        cboToil.Text = strUnit

        ' Mid takes four characters starting at position 6 of gstrEdition; for the two listed
        ' editions the Help button is hidden.
        If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then
            _cmdCustomize_2.Visible = False
        End If

        '初期表示＆表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' The unit changed, so the cached degC value is shown again in the new unit. The flag is
    ''' cleared around the write so the rounded display text is not parsed back into mdblTc, which
    ''' would lose precision each time the unit is switched.
    ''' </summary>
    Private Sub cboTc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTc.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtTc, cboTc, mdblTc)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cboTe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTe.SelectedIndexChanged
        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtTe, cboTe, mdblTe)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Same pattern as cboTc; Sh is a temperature difference, which txtBoxDisplay detects from the
    ''' text box passed in.
    ''' </summary>
    Private Sub cboSh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSh.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtSh, cboSh, mdblSh)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cboShm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboShm.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtShm, cboShm, mdblShm)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cboSc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSc.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtSc, cboSc, mdblSc)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub cboScm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboScm.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtScm, cboScm, mdblScm)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cboToil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboToil.SelectedIndexChanged

        '表示更新フラグ
        mblnFlgCustChange = False

        txtBoxDisplay(txtToil, cboToil, mdblToil)
        '表示更新フラグ
        mblnFlgCustChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Parses user input. The box turns white before frmCustomizeOKButton runs, so this box, now
    ''' valid, no longer blocks OK. The conversion then turns the text in the selected unit back
    ''' into degC.
    ''' </summary>
    Private Sub txtTc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTc.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle
        txtTc.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboTc.Enabled = True
        mdblTc = CalcUnitCh_Temp(cboTc.Text, CDbl(txtTc.Text))

        Exit Sub
' Reached when CDbl or the conversion fails, for example on empty text or letters. The box turns
' red, and OK and the unit combo are disabled, so the unit cannot change while the text is
' unreadable. mdblTc keeps its last valid value.
ErrorHandle:

        txtTc.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboTc.Enabled = False
        ' Resume Next continues after the failing statement, which is the Exit Sub.
        Resume Next
    End Sub

    Private Sub txtTe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTe.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtTe.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboTe.Enabled = True
        mdblTe = CalcUnitCh_Temp(cboTe.Text, CDbl(txtTe.Text))

        Exit Sub
ErrorHandle:
        txtTe.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboTe.Enabled = False
        Resume Next
    End Sub

    ''' <summary>
    ''' Same pattern as txtTc_TextChanged, but the degC value comes from the difference conversion;
    ''' Shm, Sc and Scm below do the same.
    ''' </summary>
    Private Sub txtSh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSh.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtSh.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboSh.Enabled = True
        mdblSh = CalcUnitCh_dTemp(cboSh.Text, CDbl(txtSh.Text))

        Exit Sub
ErrorHandle:
        txtSh.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboSh.Enabled = False
        Resume Next
    End Sub

    Private Sub txtShm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShm.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtShm.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboShm.Enabled = True
        mdblShm = CalcUnitCh_dTemp(cboShm.Text, CDbl(txtShm.Text))

        Exit Sub
ErrorHandle:
        txtShm.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboShm.Enabled = False
        Resume Next
    End Sub

    Private Sub txtSc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSc.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtSc.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboSc.Enabled = True
        mdblSc = CalcUnitCh_dTemp(cboSc.Text, CDbl(txtSc.Text))

        Exit Sub
ErrorHandle:
        txtSc.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboSc.Enabled = False
        Resume Next
    End Sub
    Private Sub txtScm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScm.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtScm.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboScm.Enabled = True
        mdblScm = CalcUnitCh_dTemp(cboScm.Text, CDbl(txtScm.Text))

        Exit Sub
ErrorHandle:
        txtScm.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboScm.Enabled = False
        Resume Next
    End Sub
    Private Sub txtToil_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToil.TextChanged

        If mblnFlgCustChange = False Then Exit Sub

        On Error GoTo ErrorHandle

        txtToil.BackColor = System.Drawing.Color.White
        frmCustomizeOKButton()
        cboToil.Enabled = True
        mdblToil = CalcUnitCh_Temp(cboToil.Text, CDbl(txtToil.Text))

        Exit Sub
ErrorHandle:
        txtToil.BackColor = System.Drawing.Color.Red
        _cmdCustomize_0.Enabled = False
        cboToil.Enabled = False
        Resume Next
    End Sub


    ''' <summary>
    ''' Writes degCValue into txt in the unit shown by cbo. The four difference fields are
    ''' recognised by control identity and use IndiUnitCh_dTemp, and the rest use IndiUnitCh_Temp.
    ''' RoundFormat then formats the result for that unit.
    ''' </summary>
    Private Sub txtBoxDisplay(ByRef txt As System.Windows.Forms.TextBox, ByVal cbo As System.Windows.Forms.ComboBox, ByVal degCValue As Double)
        Dim strunit As String
        Dim dblValue As Double

        strunit = cbo.Text
        If (txt Is txtSh) Or (txt Is txtShm) Or (txt Is txtSc) Or (txt Is txtScm) Then

            dblValue = IndiUnitCh_dTemp(strunit, degCValue)
        Else
            dblValue = IndiUnitCh_Temp(strunit, degCValue)
        End If

        txt.Text = RoundFormat(dblValue, strunit)
    End Sub


    ''' <summary>
    ''' OK is enabled only when none of the seven boxes is red, so one invalid box blocks saving
    ''' even after another box becomes valid again. Hidden boxes count too.
    ''' </summary>
    Private Sub frmCustomizeOKButton()

        If txtToil.BackColor = System.Drawing.Color.Red _
            Or txtSc.BackColor = System.Drawing.Color.Red _
            Or txtSh.BackColor = System.Drawing.Color.Red _
            Or txtTe.BackColor = System.Drawing.Color.Red _
            Or txtTc.BackColor = System.Drawing.Color.Red _
            Or txtShm.BackColor = System.Drawing.Color.Red _
            Or txtScm.BackColor = System.Drawing.Color.Red Then

            _cmdCustomize_0.Enabled = False
        Else
            _cmdCustomize_0.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, since Load reads mintTeType to choose the Te slot.
    ''' </summary>
    Public WriteOnly Property TeType() As Integer
        Set(ByVal Value As Integer)
            mintTeType = Value
        End Set
    End Property
   
    ''' <summary>
    ''' Layout without the frequency frame and without the Shm and Scm rows. The Toil label is
    ''' hidden and its box is taken out of the tab order. Check boxes 0 and 1 move into the
    ''' frequency frame's place, one below the other, and the Sc row takes the Shm row's position.
    ''' Hidden fields keep their loaded values and are still written on OK.
    ''' </summary>
    Public Sub SetRecipWStyle()
        Me.Height = 310

        '非表示
        fraFrequency.Visible = False
        _chkItem_2.Visible = False
        _chkItem_0.Location = New System.Drawing.Point(fraFrequency.Location.X + 8, fraFrequency.Location.Y)
        _chkItem_1.Location = New System.Drawing.Point(fraFrequency.Location.X + 8, fraFrequency.Location.Y + _chkItem_0.Height)

        lblToil.Visible = False
        txtToil.TabStop = False

        lblSc.Location = lblShm.Location
        cboSc.Location = cboShm.Location
        txtSc.Location = txtShm.Location


        ''非表示
        lblShm.Visible = False
        cboShm.Visible = False
        txtShm.Visible = False
        lblScm.Visible = False
        cboScm.Visible = False
        txtScm.Visible = False
    End Sub

    ''' <summary>
    ''' Like SetRecipWStyle but keeps the Sc, Shm and Scm rows where they are, with a taller form.
    ''' </summary>
    Public Sub SetRecipWCompStyle()

        Me.Height = 394

        '非表示
        fraFrequency.Visible = False
        _chkItem_2.Visible = False
        _chkItem_0.Location = New System.Drawing.Point(fraFrequency.Location.X + 8, fraFrequency.Location.Y)
        _chkItem_1.Location = New System.Drawing.Point(fraFrequency.Location.X + 8, fraFrequency.Location.Y + _chkItem_0.Height)

        lblToil.Visible = False
        txtToil.TabStop = False

    End Sub

    ''' <summary>
    ''' Shows the frequency frame, check box 2 and the Toil label, hides the Shm and Scm rows, and
    ''' shifts rows up. Toil takes Sc's old position before Sc moves into Shm's; reversing the two
    ''' blocks would put Toil on Shm's position.
    ''' </summary>
    Public Sub SetSCREWWStyle()
        Me.Height = 350

        '表示
        fraFrequency.Visible = True
        _chkItem_2.Visible = True
        lblToil.Visible = True

        ''非表示
        lblShm.Visible = False
        cboShm.Visible = False
        txtShm.Visible = False
        lblScm.Visible = False
        cboScm.Visible = False
        txtScm.Visible = False

        lblToil.Location = lblSc.Location
        cboToil.Location = cboSc.Location
        txtToil.Location = txtSc.Location
        lblSc.Location = lblShm.Location
        cboSc.Location = cboShm.Location
        txtSc.Location = txtShm.Location

    End Sub

    ''' <summary>
    ''' Leaving a box rewrites it from the cache. With the flag set, that write runs TextChanged
    ''' again, so an unreadable entry is replaced by the last valid value and its red state is
    ''' cleared. mdblTc is then re-read from the rounded text.
    ''' </summary>
    Private Sub txtTc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTc.Leave
        txtBoxDisplay(txtTc, cboTc, mdblTc)
    End Sub
    Private Sub txtTe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTe.Leave
        txtBoxDisplay(txtTe, cboTe, mdblTe)
    End Sub

    Private Sub txtSh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSh.Leave
        txtBoxDisplay(txtSh, cboSh, mdblSh)
    End Sub
    Private Sub txtSc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSc.Leave
        txtBoxDisplay(txtSc, cboSc, mdblSc)
    End Sub
    Private Sub txtToil_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtToil.Leave
        txtBoxDisplay(txtToil, cboToil, mdblToil)
    End Sub

    Private Sub txtShm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShm.Leave
        txtBoxDisplay(txtShm, cboShm, mdblShm)
    End Sub
    Private Sub txtScm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScm.Leave
        txtBoxDisplay(txtScm, cboScm, mdblScm)
    End Sub

    ''' <summary>
    ''' Loads every caption from CaptionDRAVIDOR by index, so the texts come from that source rather
    ''' than from the designer.
    ''' </summary>
    Private Sub frmCustomizeCaption()
        Me.Text = CaptionDRAVIDOR(21)
        _cmdCustomize_0.Text = CaptionDRAVIDOR(10)
        _cmdCustomize_1.Text = CaptionDRAVIDOR(1)
        _cmdCustomize_2.Text = CaptionDRAVIDOR(17)
        _chkItem_0.Text = CaptionDRAVIDOR(22)
        _chkItem_1.Text = CaptionDRAVIDOR(23)
        _chkItem_2.Text = CaptionDRAVIDOR(24)
        fraUnit.Text = CaptionDRAVIDOR(25)
        fraFrequency.Text = CaptionDRAVIDOR(26)
        fraFristValue.Text = CaptionDRAVIDOR(27)
        _optUnit_0.Text = CaptionDRAVIDOR(28)
        _optUnit_1.Text = CaptionDRAVIDOR(29)
        _optUnit_2.Text = CaptionDRAVIDOR(30)
        _optFrequency_0.Text = CaptionDRAVIDOR(31)
        _optFrequency_1.Text = CaptionDRAVIDOR(32)
        lblTc.Text = CaptionDRAVIDOR(33)
        lblTe.Text = CaptionDRAVIDOR(34)
        lblSh.Text = CaptionDRAVIDOR(35)
        lblSc.Text = CaptionDRAVIDOR(36)
        lblToil.Text = CaptionDRAVIDOR(37)
        lblShm.Text = CaptionDRAVIDOR(38)
        lblScm.Text = CaptionDRAVIDOR(39)

    End Sub


    Private Sub _chkItem_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _chkItem_0.CheckedChanged

    End Sub
End Class
End Namespace
