' Menu and tree-view event handlers for the compressor form. Most menu items toggle or select a
' check mark, store the choice in a shared global value, then call frmCompMainComputing so results
' are recomputed from that global state. Dialog items (rotor, superheat, side load, torque) show a
' modal form first and recompute only after it closes, under a wait cursor. The cycle-switch items
' close every result window, reset that array, close this form and open the form matching the new
' gintCycle. The tree handlers swap node images on expand and collapse, and show context help on
' F1 or right-click based on cycle, unit system and gstrFlgOldUDG.
Option Strict Off
Option Explicit On
Imports CalroLio.Common.basGlobal

Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------'
    '   6.Event Procedure
    '       6-1.Click action
    '---------------------------------------------------------------------'
    Public Sub mnuRotor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRotor.Click
        ' ShowDialog is modal, so the repaint and recomputation below run only after frmRotor
        ' closes and any values it changed are in place.
        Cursor.Current = Cursors.WaitCursor
        frmRotor.ShowDialog()
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScroll.Click
        ' No recomputation or cursor change happens here; all the work is left to ScrollA.
        ScrollA()
    End Sub

    Public Sub mnuSEad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSEad.Click
        Cursor.Current = Cursors.WaitCursor
        ' Toggles on the current check state: unchecked becomes checked and stores "YY"; checked
        ' becomes unchecked and stores "N". The recomputation then reads the new gstrFlgEad.
        Select Case (mnuSEad.Checked)
            Case False
                mnuSEad.Checked = True
                gstrFlgEad = "YY"
            Case True
                mnuSEad.Checked = False
                gstrFlgEad = "N"
        End Select
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSEis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSEis.Click
        Cursor.Current = Cursors.WaitCursor
        ' Same toggle pattern as mnuSEad, but driving gstrFlgEis.
        Select Case (mnuSEis.Checked)
            Case False
                mnuSEis.Checked = True
                gstrFlgEis = "YY"
            Case True
                mnuSEis.Checked = False
                gstrFlgEis = "N"
        End Select
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSh.Click
        Cursor.Current = Cursors.WaitCursor
        ' The superheat dialog is modal, so recomputation sees whatever it left in the globals.
        frmSuperHeat.ShowDialog()
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSL.Click
        Cursor.Current = Cursors.WaitCursor
        ' A new dialog is created on each click and seeded from the current globals. On any result
        ' other than OK, gdblTm and gdblSL keep their old values.
        Dim dlgSideLoad As New Common.frmSideLoad
        With dlgSideLoad
            .Tm = gdblTm
            .SL = gdblSL
            ' Unit labels follow the active unit system. A value other than SI, GI or FI leaves
            ' both unit labels unset.
            Select Case (gstrUnitSystem)
                Case "SI"
                    .UnitTm = "degC"
                    .UnitSL = "kW"
                Case "GI"
                    .UnitTm = "degC"
                    .UnitSL = "Mcal/h"
                Case "FI"
                    .UnitTm = "F"
                    .UnitSL = "kBTU/H"
            End Select

            .ShowDialog()
            If (.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                gdblTm = .Tm
                gdblSL = .SL
            End If
        End With
        ' Forms shown with ShowDialog are not disposed when they close, so the dialog is released
        ' explicitly.
        dlgSideLoad.Dispose()
        ' A positive side load checks the menu; zero or negative unchecks it. gdblShm is zeroed
        ' only on the unchecked-to-checked transition and only when gstrFlgLsc is "N". Example:
        ' gdblSL goes from 0 to 5 while unchecked with gstrFlgLsc "N", so gdblShm becomes 0 and
        ' the menu becomes checked. A second positive entry leaves gdblShm alone.
        Select Case (gdblSL)
            Case Is > 0.0#
                If (mnuSL.Checked = False) Then
                    If (gstrFlgLsc = "N") Then gdblShm = 0.0#
                End If
                mnuSL.Checked = True
            Case Else
                mnuSL.Checked = False
        End Select
        ' Redraws the cycle diagram so it reflects the new side-load state: cycles 1 and 2 use the
        ' compound picture, cycle 3 the single one, and any other value draws nothing.
        Select Case gintCycle
            Case 1, 2
                PictureCycleCompound()
            Case 3
                PictureCycleSingle()
        End Select
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSpecial_ktrq_Pra_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuSpecial_ktrq_Pra_0.Click, _mnuSpecial_ktrq_Pra_1.Click, _mnuSpecial_ktrq_Pra_2.Click, _mnuSpecial_ktrq_Pra_3.Click
        ' Works out which of the four items raised the event. If the sender matches none of them,
        ' index stays 0.
        Dim index As Short = 0
        If eventSender Is _mnuSpecial_ktrq_Pra_0 Then
            index = 0
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_1 Then
            index = 1
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_2 Then
            index = 2
        ElseIf eventSender Is _mnuSpecial_ktrq_Pra_3 Then
            index = 3
        End If
        ' Item 3 only opens the frmKtrq dialog; it changes neither the check marks nor
        ' gintFlgKtrq. Items 0 to 2 act as radio buttons: all four are cleared, the clicked one is
        ' checked, and its index is stored in gintFlgKtrq.
        Select Case index
            Case 3
                frmKtrq.ShowDialog()
                Me.Refresh()
            Case Else
                _mnuSpecial_ktrq_Pra_0.Checked = False
                _mnuSpecial_ktrq_Pra_1.Checked = False
                _mnuSpecial_ktrq_Pra_2.Checked = False
                _mnuSpecial_ktrq_Pra_3.Checked = False
                Select Case index
                    Case 0
                        _mnuSpecial_ktrq_Pra_0.Checked = True
                    Case 1
                        _mnuSpecial_ktrq_Pra_1.Checked = True
                    Case 2
                        _mnuSpecial_ktrq_Pra_2.Checked = True
                    Case 3
                        _mnuSpecial_ktrq_Pra_3.Checked = True
                End Select
                gintFlgKtrq = index
        End Select
        ' Recomputation runs for every item, including after the item 3 dialog closes.
        Cursor.Current = Cursors.WaitCursor
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSpecial_OldR134a_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSpecial_OldR134a.Click
        Cursor.Current = Cursors.WaitCursor
        ' The check mark and gblnFlgOldR134a are flipped together, so they always stay equal after
        ' this handler.
        With mnuSpecial_OldR134a
            If (.Checked = True) Then
                .Checked = False
                gblnFlgOldR134a = False
            Else
                .Checked = True
                gblnFlgOldR134a = True
            End If
        End With
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSpecial_OldR404AR507A_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSpecial_OldR404AR507A.Click
        Cursor.Current = Cursors.WaitCursor
        ' Same paired toggle as the R134a item, for gblnFlgOldR404AR507A.
        With mnuSpecial_OldR404AR507A
            If (.Checked = True) Then
                .Checked = False
                gblnFlgOldR404AR507A = False
            Else
                .Checked = True
                gblnFlgOldR404AR507A = True
            End If
        End With
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSpecialB_Oilsup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuSpecialB_Oilsup_0.Click, _mnuSpecialB_Oilsup_1.Click, _mnuSpecialB_Oilsup_2.Click, _mnuSpecialB_Oilsup_3.Click
        Dim index As Short = 0
        Dim flgFlg1, flgFlg2 As Boolean
        If eventSender Is _mnuSpecialB_Oilsup_0 Then
            index = 0
        ElseIf eventSender Is _mnuSpecialB_Oilsup_1 Then
            index = 1
        ElseIf eventSender Is _mnuSpecialB_Oilsup_2 Then
            index = 2
        ElseIf eventSender Is _mnuSpecialB_Oilsup_3 Then
            index = 3
        End If
        ' Item 0 toggles gintFlgPN46 between 1 (checked) and 2 (unchecked). Items 2 and 3 change
        ' no check mark here.
        Select Case index
            Case 0
                flgFlg1 = _mnuSpecialB_Oilsup_0.Checked
                Select Case (flgFlg1)
                    Case True
                        _mnuSpecialB_Oilsup_0.Checked = False
                        gintFlgPN46 = 2
                    Case False
                        _mnuSpecialB_Oilsup_0.Checked = True
                        gintFlgPN46 = 1
                End Select
        End Select
        Select Case index
            ' Item 1 toggles gblnFlgPN46or together with its check mark.
            Case 1
                flgFlg2 = _mnuSpecialB_Oilsup_1.Checked
                Select Case (flgFlg2)
                    Case True
                        _mnuSpecialB_Oilsup_1.Checked = False
                        gblnFlgPN46or = False
                    Case False
                        _mnuSpecialB_Oilsup_1.Checked = True
                        gblnFlgPN46or = True
                End Select
        End Select

        ' Whichever item was clicked, gintFlgPN46 is then forced to 0 in these cases: cycle 1 with
        ' a diameter starting "40"; other cycles with a series other than SCV or UD/G; or either
        ' diameter equal to "400". The check mark is not cleared with it.
        Select Case (gintCycle)
            Case 1
                If (Strings.Left(gstrDiam, 2) = "40") Then gintFlgPN46 = 0
            Case Else
                If (gstrSeri <> "SCV") And (gstrSeri <> "UD/G") Then gintFlgPN46 = 0
                If (gstrDiam = "400") Or (gstrDiamL = "400") Then gintFlgPN46 = 0
        End Select
        ' gintFlgPN46 is also forced to 0 unless characters 11 to 14 of gstrEdition hold one of
        ' the two codes. Example: cycle 2, series "SCV", diameters "320", matching code, item 0
        ' newly checked, so gintFlgPN46 stays 1.
        If (Mid(gstrEdition, 11, 4) <> "Pjpn") And (Mid(gstrEdition, 11, 4) <> "Plab") Then
            gintFlgPN46 = 0
        End If
        ' Recomputation happens only for AMMONIA with one of those edition codes. In every other
        ' case the flags change but results are not refreshed here.
        If gstrRef = "AMMONIA" Then
            If Mid(gstrEdition, 11, 4) = "Pjpn" Or Mid(gstrEdition, 11, 4) = "Plab" Then
                Cursor.Current = Cursors.WaitCursor
                Me.Refresh()
                ' For item 0 only, gdblSHoil and gdblDoil are set to -1.0 before being passed with
                ' the updated gintFlgPN46 to InitializePropOil. frmComp1stOilInj then runs before
                ' the main computation.
                If index = 0 Then
                    gdblSHoil = -1.0#
                    gdblDoil = -1.0#
                    InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
                    frmComp1stOilInj()
                End If
                frmCompMainComputing()
                Cursor.Current = Cursors.Default
            End If
        End If
        ' Item 2 delegates to the mnuKeisuu handler. It runs after the ammonia block, so any
        ' recomputation above has already happened.
        If index = 2 Then
            mnuKeisuu_Click(mnuKeisuu, New System.EventArgs())
        End If
    End Sub

    Public Sub mnuSSepa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSSepa.Click
        ' The refprop flag and the result-window count are reset, and every open result window is
        ' closed before the form switches.
        gintRefpropFlg = 0
        MFrmDResultCount = 0
        If Not frmDResultInstance Is Nothing Then
            Dim i As Integer
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If
        ' ReDim with upper bound 0 leaves a one-element array holding Nothing, ready for new
        ' result windows.
        ReDim frmDResultInstance(MFrmDResultCount)
        Cursor.Current = Cursors.WaitCursor

        ' Cycles 1 and 2 swap with each other. gintCycle is changed after this form closes and
        ' before OpenFrmComp, so the new form opens for the other cycle. For any other cycle
        ' value, only the result windows are cleared.
        Select Case (gintCycle)
            Case 1
                Me.Hide()
                Me.Close()
                gintCycle = 2
                OpenFrmComp()
            Case 2
                Me.Hide()
                Me.Close()
                gintCycle = 1
                OpenFrmComp()
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuSSing_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSSing.Click
        ' Same result-window cleanup as mnuSSepa, before switching to the single-cycle form.
        gintRefpropFlg = 0
        MFrmDResultCount = 0
        If Not frmDResultInstance Is Nothing Then
            Dim i As Integer
            For i = 0 To frmDResultInstance.Length - 1
                If Not frmDResultInstance(i) Is Nothing Then
                    frmDResultInstance(i).Close()
                End If
            Next i
        End If
        ReDim frmDResultInstance(MFrmDResultCount)

        Cursor.Current = Cursors.WaitCursor
        Me.Hide()
        Me.Close()
        ' gintCycle is set to 3 before frmSing is created, and the new instance is kept in
        ' frmSing_1.
        gintCycle = 3
        frmSing_1 = New frmSing()
        frmSing_1.Show()
    End Sub

    Public Sub mnuUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuUnit_0.Click, _mnuUnit_1.Click, _mnuUnit_2.Click
        Dim index As Short = 0
        If eventSender Is _mnuUnit_0 Then
            index = 0
        ElseIf eventSender Is _mnuUnit_1 Then
            index = 1
        ElseIf eventSender Is _mnuUnit_2 Then
            index = 2
        End If
        ' Radio-style selection: all three unit items are cleared and then only the clicked one is
        ' checked.
        _mnuUnit_0.Checked = False
        _mnuUnit_1.Checked = False
        _mnuUnit_2.Checked = False
        Select Case index
            Case 0
                _mnuUnit_0.Checked = True
            Case 1
                _mnuUnit_1.Checked = True
            Case 2
                _mnuUnit_2.Checked = True
        End Select
        ' The rpm labels are chosen from gstrUnitSystem as it stands after UnitChange runs. SI and
        ' GI share caption 157, and FI uses caption 217.
        UnitChange(index)
        Select Case gstrUnitSystem
            Case "SI"
                _lblURpm_0.Text = WordCaption(157) '回転数
                _lblURpm_1.Text = WordCaption(157) '回転数
            Case "GI"
                _lblURpm_0.Text = WordCaption(157) '回転数
                _lblURpm_1.Text = WordCaption(157) '回転数
            Case "FI"
                _lblURpm_0.Text = WordCaption(217) '回転数
                _lblURpm_1.Text = WordCaption(217) '回転数
        End Select

        Cursor.Current = Cursors.WaitCursor
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuUSIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUSIndi.Click
        Cursor.Current = Cursors.WaitCursor
        Select Case (mnuUSIndi.Checked)
            Case False
                mnuUSIndi.Checked = True
                ' The Mid statement overwrites characters 6 to 9 of gstrEdition in place, leaving
                ' the string length unchanged. Unchecking calls NullWord with the menu item
                ' instead.
                Mid(gstrEdition, 6, 4) = "Wusa"
                gblnEdition = True
            Case True
                NullWord(mnuUSIndi)
                gblnEdition = False
        End Select
        ' Captions are refreshed before recomputation so the controls match the new edition
        ' setting.
        frmCompControlCaption()
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuVersion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVersion.Click
        Cursor.Current = Cursors.WaitCursor
        ' Only shows the version dialog modally; no recomputation follows.
        My.Forms.CalroLio_Common_frmVersion.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuVi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuVi.Click
        Cursor.Current = Cursors.WaitCursor
        ' Repaints and recomputes without changing any setting.
        Me.Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    '---------------------------------------------------------------'
    Private Sub tvwModel_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles _tvwModel_0.AfterCollapse, _tvwModel_1.AfterCollapse
        With e
            ' Clearing SelectedNode on the tree that raised the event leaves that tree with no
            ' node selected after a collapse.
            .Node.ImageKey = cmstrCLOSED
            CType(sender, System.Windows.Forms.TreeView).SelectedNode = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Both trees are wired here. Nodes in either tree get the closed image on collapse and the
    ''' open image on expand.
    ''' </summary>
    Private Sub tvwModel_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles _tvwModel_0.AfterExpand, _tvwModel_1.AfterExpand

        With e
            .Node.ImageKey = cmstrOPEN
        End With

    End Sub

    Private Sub tvwModel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _tvwModel_0.KeyDown, _tvwModel_1.KeyDown

        Dim Index As Short = 0
        ' The tree is identified by its control Name. Any other name leaves Index at 0.
        If CType(sender, System.Windows.Forms.TreeView).Name = "_tvwModel_0" Then
            Index = 0
        ElseIf CType(sender, System.Windows.Forms.TreeView).Name = "_tvwModel_1" Then
            Index = 1
        End If
        Select Case (e.KeyCode)
            Case System.Windows.Forms.Keys.F1

                ' F1 help: in cycle 1, gstrFlgOldUDG "N" gives help 30 in any unit system, while
                ' "Y" gives 55 under FI and 33 otherwise. Cycle 2 always gives 50. Other cycles or
                ' flag values show nothing. Example: cycle 1, GI units, flag "Y" gives 33.
                Select Case (gintCycle)
                    Case 1
                        Select Case (gstrUnitSystem)
                            Case "FI"
                                Select Case (gstrFlgOldUDG)
                                    Case "N"
                                        MsgHelp(30)
                                    Case "Y"
                                        MsgHelp(55)
                                End Select
                            Case Else
                                Select Case (gstrFlgOldUDG)
                                    Case "N"
                                        MsgHelp(30)
                                    Case "Y"
                                        MsgHelp(33)
                                End Select
                        End Select
                    Case 2
                        MsgHelp(50)
                End Select

            Case System.Windows.Forms.Keys.F5
                ' F5 acts only from the first tree, only when characters 16 to 19 of gstrEdition
                ' match the code, and only while mnuOptiB or mnuOptiC is hidden. It then shows the
                ' password dialog and recomputes.
                If Index <> 0 Then Exit Sub
                If Mid(gstrEdition, 16, 4) <> "Umyk" Then Exit Sub
                If Not mnuOptiB.Visible Or Not mnuOptiC.Visible Then
                    Cursor.Current = Cursors.WaitCursor
                    frmPassword.ShowDialog()
                    Me.Refresh()
                    frmCompMainComputing()
                    Cursor.Current = Cursors.Default
                End If
        End Select
    End Sub

    Private Sub tvwModel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _tvwModel_0.MouseDown, _tvwModel_1.MouseDown
        Dim Index As Short = 0
        If CType(sender, System.Windows.Forms.TreeView).Name = "_tvwModel_0" Then
            Index = 0
        ElseIf CType(sender, System.Windows.Forms.TreeView).Name = "_tvwModel_1" Then
            Index = 1
        End If
        ' Right-click help uses the same cycle, unit-system and flag mapping as F1 in
        ' tvwModel_KeyDown.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Select Case (gintCycle)
                Case 1
                    If gstrUnitSystem = "FI" Then
                        Select Case (gstrFlgOldUDG)
                            Case "N"
                                MsgHelp(30)
                            Case "Y"
                                MsgHelp(55)
                        End Select
                    Else
                        Select Case (gstrFlgOldUDG)
                            Case "N"
                                MsgHelp(30)
                            Case "Y"
                                MsgHelp(33)
                        End Select
                    End If
                Case 2
                    MsgHelp(50)
            End Select
        End If
    End Sub
End Class
End Namespace
