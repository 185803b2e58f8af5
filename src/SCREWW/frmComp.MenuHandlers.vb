' Event handlers for the compressor form's pressure and temperature inputs, its result labels and
' its menu items. They share module-level globals (gdbl*, gstr*, gint*, gbln*) that
' frmCompMainComputing reads when it recalculates. Most menu handlers follow one pattern: show the
' wait cursor, toggle a flag or show a modal dialog, call Refresh, then recompute, so any option
' change appears in the results at once. frmComptxtPHTempChange locks the menu, print, result and
' output controls and the pressure boxes. The matching key-press handler converts the entries to
' internal units and re-enables the output, combo and other input group only when every conversion
' succeeds. mblnFlgCChange is lowered while this work runs and raised after a successful
' recompute.
Option Strict Off
Option Explicit On

Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basSheet
Imports CalroLio.Common.basScreww
Imports CalroLio.Common.basSpecification
Imports CalroLio.Common.basWord
Imports CalroLio.Common.basPicture
Imports CalroLio.Common.basDelegation
Imports CalroLio.Common.basPrint

Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form

#Region "txtPHPres系 ==============================================================================="

    '***********************************************************************
    '
    '   <<< txtPHPres_Keyxxx() 関連の処理 >>>
    '
    '***********************************************************************
    Private Sub frmComptxtPHPresKeyPress()
        ' Converts both pressure entries through CalcUnitCh_Pres and runs the recalculation only
        ' when neither conversion raised an error.
        Cursor.Current = Cursors.WaitCursor
        mblnFlgCChange = False
        mblnFlgCInputPress = True
        Dim blnNaN_Flag As Boolean = False
        ' txtErr names the box being converted so the error handler colours only that box; it
        ' starts at txtPd because Pd is converted first.
        Dim txtErr As System.Windows.Forms.TextBox = txtPd

        ' Any error raised during a conversion, including one inside CalcUnitCh_Pres, jumps to
        ' ErrCheck_Pres. Resume Next then continues after the failed statement, so the second box
        ' is still checked and the failed global keeps its previous value.
        On Error GoTo ErrCheck_Pres

        '運転条件(主に圧力関連項目)
        txtPd.BackColor = Color.White
        ' Each box is set to white just before its conversion, so a box marked red earlier is
        ' cleared once it converts.
        gdblPd = CalcUnitCh_Pres(cboPd.Text, txtPd.Text)
        txtPs.BackColor = Color.White
        txtErr = txtPs
        gdblPs = CalcUnitCh_Pres(cboPs.Text, txtPs.Text)

        ' This is reached both on success and after a resumed error. On failure the cursor is
        ' restored and re-enabling and recomputing are skipped, leaving mblnFlgCChange False and
        ' mblnFlgCInputPress True.
        If blnNaN_Flag = True Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Re-enables the output, combo and temperature controls before the recalculation runs on
        ' the new pressures.
        frmCompoutCompTrue()
        frmCompboxCompTrue()
        frmCompcboPHTrue()
        frmComptxtPHTempTrue()
        frmCompMainComputing()
        mblnFlgCChange = True
        mblnFlgCInputPress = False

        ' After a successful recompute, both pressure boxes leave the Tab order.
        txtPd.TabStop = False
        txtPs.TabStop = False
        Cursor.Current = Cursors.Default
        Exit Sub

' Error path: set the failure flag, paint the box held in txtErr red, and continue with the
' statement after the failed conversion.
ErrCheck_Pres:
        blnNaN_Flag = True

        txtErr.BackColor = Color.Red

        Resume Next

    End Sub


    '***********************************************************************
    '
    '   <<< txtPHPres_Enabledxxx() 関連の処理 >>>
    '
    '***********************************************************************
    Private Sub frmComptxtPHPresTrue()
        ' frmComptxtPHTempKeyPress calls this to hand the pressure boxes back once the temperature
        ' group has been recomputed.
        txtPd.Enabled = True
        txtPs.Enabled = True
    End Sub

    Private Sub frmComptxtPHPresFalse()
        txtPd.Enabled = False
        txtPs.Enabled = False
    End Sub
#End Region

#Region "txtPHTemp系 ==============================================================================="
    '***********************************************************************
    '
    '   <<< txtPHTemp_Keyxxx() 関連の処理 >>>
    '
    '***********************************************************************
    Private Sub frmComptxtPHTempKeyPress()
        ' Same flow as the pressure handler, applied to six entries: Tc and Te go through
        ' CalcUnitCh_Temp, while Sh, Sc, Shm and Scm go through CalcUnitCh_dTemp.
        Cursor.Current = Cursors.WaitCursor
        mblnFlgCChange = False

        Dim blnNaN_Flag As Boolean = False

        ' There is no per-box tracking here, so the handler paints all six boxes red. Resume Next
        ' then lets the later conversions run, and each of them first resets its own box to white.
        On Error GoTo ErrCheck_Temp
        txtTc.BackColor = Color.White
        gdblTc = CalcUnitCh_Temp(cboTc.Text, txtTc.Text)
        txtTe.BackColor = Color.White
        gdblTe = CalcUnitCh_Temp(cboTe.Text, txtTe.Text)
        txtSh.BackColor = Color.White
        gdblSh = CalcUnitCh_dTemp(cboSh.Text, txtSh.Text)
        txtSc.BackColor = Color.White
        gdblSc = CalcUnitCh_dTemp(cboSc.Text, txtSc.Text)
        txtShm.BackColor = Color.White
        gdblShm = CalcUnitCh_dTemp(cboShm.Text, txtShm.Text)
        txtScm.BackColor = Color.White
        gdblScm = CalcUnitCh_dTemp(cboScm.Text, txtScm.Text)

        ' Any failed conversion skips the recompute and leaves mblnFlgCChange False.
        If blnNaN_Flag = True Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Restores the output, combo and pressure controls that frmComptxtPHTempChange disabled.
        frmCompoutCompTrue()
        frmCompboxCompTrue()
        frmCompcboPHTrue()
        frmComptxtPHPresTrue()
        frmCompMainComputing()
        mblnFlgCChange = True

        Cursor.Current = Cursors.Default
        Exit Sub

' Worked case: if only Sh fails, all six turn red, then the resumed lines reset Sc, Shm and Scm to
' white. Tc, Te and Sh stay red.
ErrCheck_Temp:
        blnNaN_Flag = True
        txtTc.BackColor = Color.Red
        txtTe.BackColor = Color.Red
        txtSh.BackColor = Color.Red
        txtSc.BackColor = Color.Red
        txtShm.BackColor = Color.Red
        txtScm.BackColor = Color.Red

        Resume Next
    End Sub

    '***********************************************************************
    '
    '   <<< txtPHTemp_Enabledxxx() 関連の処理 >>>
    '
    '***********************************************************************
    Private Sub frmComptxtPHTempChange()
        ' Locks the menu, print, result and output controls, the PH combos and the pressure boxes
        ' until a recompute. The temperature boxes themselves stay enabled for editing.
        mblnFlgCChange = False

        chkOilSeparator.Enabled = False
        frmCompMenuFalse()
        frmCompPrintFalse()
        frmCompResultFalse()
        frmCompoutCompFalse()
        frmCompboxCompFalse()
        frmCompcboPHFalse()
        frmComptxtPHPresFalse()
    End Sub

    ''' <summary>
    ''' frmComptxtPHPresKeyPress calls frmComptxtPHTempTrue to reopen this group after a successful
    ''' recompute.
    ''' </summary>
    Private Sub frmComptxtPHTempFalse()
        txtTc.Enabled = False
        txtTe.Enabled = False
        txtSh.Enabled = False
        txtSc.Enabled = False
        txtShm.Enabled = False
        txtScm.Enabled = False
    End Sub

    Private Sub frmComptxtPHTempTrue()
        txtTc.Enabled = True
        txtTe.Enabled = True
        txtSh.Enabled = True
        txtSc.Enabled = True
        txtShm.Enabled = True
        txtScm.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' On close, FlgRefprop is set False on gobjRefrigerant. That value and intRefpropVer are
    ''' copied to gobjRas_Per, gobjRas_Limit and gobjRas_Prop so all four objects agree.
    ''' </summary>
    Private Sub frmComp_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        With gobjRefrigerant
            'Refpropを使用するか否か
            .FlgRefprop = False
            gobjRas_Per.FlgRefprop = .FlgRefprop
            gobjRas_Limit.FlgRefprop = .FlgRefprop
            gobjRas_Prop.FlgRefprop = .FlgRefprop
        End With

        With gobjRefrigerant
            '使用するRefpropの属性値を設定.
            .intRefpropVer = gintRefpropVer 'REFPROP.DLLのバージョン.
            gobjRas_Per.intRefpropVer = .intRefpropVer
            gobjRas_Limit.intRefpropVer = .intRefpropVer
            gobjRas_Prop.intRefpropVer = .intRefpropVer
        End With

        ' Only a visible form also closes frmStart and RecipW.frmRecipW; mnuRecip_Click hides this
        ' form before switching views.
        If Me.Visible = True Then
            frmStart.Close()
            RecipW.frmRecipW.Close()
        End If

    End Sub

    Private Sub lblEdition_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblEdition.MouseDown
        ' MouseButtons values are bit flags starting at &H100000, so integer division maps Left to
        ' 1, Right (&H200000) to 2 and Middle (&H400000) to 4. Modifier keys divided by &H10000
        ' give Shift 1, Control 2 and Alt 4, summed when combined.
        Dim button As Short = eventArgs.Button \ &H100000
        Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y
    End Sub

    Private Sub lblResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lblResult_1.Click, _lblResult_0.Click
        Dim Index As Short = 0
        ' Both result labels share this handler; only _lblResult_1 leads to FindResultForm.
        If eventSender Is _lblResult_0 Then
            Index = 0
        ElseIf eventSender Is _lblResult_1 Then
            Index = 1
        End If

        If Index = 1 Then
            FindResultForm()
        End If

    End Sub

    Public Sub mnuBeep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBeep.Click
        ' EventmnuBeepClick receives the menu item and gstrFlgBeep; no recalculation follows.
        EventmnuBeepClick(mnuBeep, gstrFlgBeep)
    End Sub

    Public Sub mnuCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalc.Click
        Cursor.Current = Cursors.WaitCursor
        ' mblnFlgCChange is held False while the calculator dialog is open and set True after the
        ' recompute.
        mblnFlgCChange = False

        frmCalc.ShowDialog()

        Refresh()
        frmCompMainComputing()
        mblnFlgCChange = True

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuCloseB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseB.Click
        Cursor.Current = Cursors.WaitCursor
        ' mnuCloseB and mnuCloseC open the same frmOptionClear dialog and then recompute.
        frmOptionClear.ShowDialog()
        Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuCloseC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseC.Click
        Cursor.Current = Cursors.WaitCursor
        frmOptionClear.ShowDialog()
        Refresh()
        frmCompMainComputing()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuCustomize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCustomize.Click
        Cursor.Current = Cursors.WaitCursor

        ' A new customisation dialog is created each time and seeded with the current visibility
        ' of the B and C option menus.
        dialogfrmCustomize = New CalroLio.Common.frmCustomize()

        If mnuOptiB.Visible = True Then
            dialogfrmCustomize.mblnFlgChkItemB = True
        Else
            dialogfrmCustomize.mblnFlgChkItemB = False
        End If

        If mnuOptiC.Visible = True Then
            dialogfrmCustomize.mblnFlgChkItemC = True
        Else
            dialogfrmCustomize.mblnFlgChkItemC = False
        End If

        ' The unit flag is inverted: it is True unless _mnuUnit_2 is checked.
        If _mnuUnit_2.Checked = True Then
            dialogfrmCustomize.mblnFlgChkMnuUnit = False
        Else
            dialogfrmCustomize.mblnFlgChkMnuUnit = True
        End If

        'ダイアログデータを渡す.
        dialogfrmCustomize.TeType = 2

        'ダイアログ表示.
        dialogfrmCustomize.ShowDialog()

        Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDetail.Click
        Cursor.Current = Cursors.WaitCursor
        ' No recalculation; LoadDetailResult works from the current results.
        LoadDetailResult()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuDropPress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDropPress.Click
        Cursor.Current = Cursors.WaitCursor

        frmDropPress.ShowDialog()
        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuENA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuENA_1.Click
        ' Only _mnuENA_1 is wired here, so Index is fixed at 1 and only the second Select branch
        ' runs. The Mid statement overwrites characters 11 to 14 of gstrEdition with "Pena" in
        ' place, without changing its length.
        Dim Index As Short = 1

        Cursor.Current = Cursors.WaitCursor

        _mnuENA_1.Checked = True
        _mnuENA_1.Checked = True

        Select Case Index
            Case 0
                Mid(gstrEdition, 11, 4) = "Pjpn"     '日本語
            Case 1
                Mid(gstrEdition, 11, 4) = "Pena"    '英語(日本)
            Case 2
                Mid(gstrEdition, 11, 4) = "Plab"    '英語(従来)
        End Select

        '油ポンプ
        If _mnuSpecialB_Oilsup_0.Checked = True Then
            gintFlgPN46 = 1         'PN4-6
        Else
            gintFlgPN46 = 2         'PN4Z
        End If

        ' Cycle 1: a diameter starting with "40" gives 0. Other cycles give 0 unless the series is
        ' SCV or UD/G, and also give 0 when either diameter is "400". For example, series SCV with
        ' diameter 400 still gives 0.
        Select Case gintCycle
            Case 1
                If Strings.Left(gstrDiam, 2) = "40" Then gintFlgPN46 = 0
            Case Else
                If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
                If gstrDiam = "400" Or gstrDiamL = "400" Then gintFlgPN46 = 0
        End Select

        ' Only the Pjpn and Plab edition codes keep a pump. Since this handler has just written
        ' Pena, gintFlgPN46 ends at 0 here.
        If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

        ' Both oil values are set to -1 before InitializePropOil receives them together with the
        ' refrigerant, the oil flag and the new pump flag.
        gdblSHoil = -1
        gdblDoil = -1

        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

        'jet定格オイル注入フラグ初期化.
        frmComp1stOilInj()

        ' The caption is rebuilt so the label matches the changed gstrEdition.
        lblEditionCaption(lblEdition)

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuEv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEv.Click
        Cursor.Current = Cursors.WaitCursor

        'ＥＢＭ計算
        If mnuEv.Checked = False Then
            mnuEv.Checked = True
            gstrFlgEv = "YY"
        ElseIf mnuEv.Checked = True Then
            mnuEv.Checked = False
            gstrFlgEv = "N"
        End If

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' End stops the program at once, so the FormClosed handler above does not run on this path.
    ''' </summary>
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        End
    End Sub

    Public Sub mnuInjStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInjStop.Click
        Cursor.Current = Cursors.WaitCursor

        ' Note 28 is shown only when the item goes from unchecked. In both branches,
        ' StopOilInjection receives the menu item and its return value becomes gblnFlgInjStop.
        If mnuInjStop.Checked = False Then
            'ＯＩＬ注入停止
            MsgNote(28)

            'プロパティに渡す.
            gblnFlgInjStop = StopOilInjection(mnuInjStop)
        ElseIf mnuInjStop.Checked = True Then
            'プロパティに渡す.
            gblnFlgInjStop = StopOilInjection(mnuInjStop)
        End If

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuInjStopL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInjStopL.Click
        Cursor.Current = Cursors.WaitCursor

        ' Same pattern as mnuInjStop_Click, applied to the second stop item with note 29 and
        ' gblnFlgInjStopL.
        If mnuInjStopL.Checked = False Then
            'ＯＩＬ注入停止
            MsgNote(29)

            'プロパティに渡す.
            gblnFlgInjStopL = StopOilInjection(mnuInjStopL)

        ElseIf mnuInjStopL.Checked = True Then
            'プロパティに渡す.
            gblnFlgInjStopL = StopOilInjection(mnuInjStopL)
        End If

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuJKport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJKport.Click
        Cursor.Current = Cursors.WaitCursor

        ' Only cycle 2 rebuilds the model trees. With cycle 1 the check state is left unchanged
        ' and only gintFlgJKport is resynced below.
        Select Case gintCycle
            Case 1
                Exit Select
            Case 2
                ' Both branches flip the check and gblnFlgJKport, then rebuild both trees from
                ' empty. The unchecked branch also collapses the "J" node in the second tree.
                If mnuJKport.Checked = False Then
                    '冷却水ポートカバー考慮計算.
                    mnuJKport.Checked = True
                    gblnFlgJKport = True

                    _tvwModel_0.Nodes.Clear()
                    _tvwModel_1.Nodes.Clear()

                    GetModelTreeView(_tvwModel_0, mnodModel(0))
                    mnodModel(0).EnsureVisible()
                    _tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, "170JL-V")

                    ' gblnFlgBooster is True only around the second GetModelTreeView call: the
                    ' first tree is built with it False, the second with it True, and it is
                    ' cleared again afterwards.
                    gblnFlgBooster = True

                    GetModelTreeView(_tvwModel_1, mnodModel(1))

                    gblnFlgBooster = False

                    mnodModel(1).EnsureVisible()

                    Dim ModelNode As System.Windows.Forms.TreeNode = GetSelectNode(_tvwModel_1.Nodes, "220JL-V")
                    _tvwModel_1.SelectedNode = ModelNode
                    ModelNode.EnsureVisible()

                ElseIf mnuJKport.Checked = True Then
                    'デフォルト.
                    mnuJKport.Checked = False
                    gblnFlgJKport = False

                    _tvwModel_0.Nodes.Clear()
                    _tvwModel_1.Nodes.Clear()

                    GetModelTreeView(_tvwModel_0, mnodModel(0))
                    mnodModel(0).EnsureVisible()
                    _tvwModel_0.SelectedNode = GetSelectNode(_tvwModel_0.Nodes, "170JL-V")

                    gblnFlgBooster = True

                    GetModelTreeView(_tvwModel_1, mnodModel(1))

                    gblnFlgBooster = False

                    mnodModel(1).EnsureVisible()
                    _tvwModel_1.SelectedNode = GetSelectNode(_tvwModel_1.Nodes, "220JL-V")
                    GetSelectNode(_tvwModel_1.Nodes, "J").Collapse()
                    GetSelectNode(_tvwModel_1.Nodes, "220JL-V").EnsureVisible()
                End If

                ' Simulated left clicks on the fixed default nodes send both trees through the
                ' normal node-selection handler, as if the user had picked them.
                tvwModel_NodeMouseClick(_tvwModel_0, New System.Windows.Forms.TreeNodeMouseClickEventArgs(GetSelectNode(_tvwModel_0.Nodes, "170JL-V"), Windows.Forms.MouseButtons.Left, 1, 0, 0))
                tvwModel_NodeMouseClick(_tvwModel_1, New System.Windows.Forms.TreeNodeMouseClickEventArgs(GetSelectNode(_tvwModel_1.Nodes, "220JL-V"), Windows.Forms.MouseButtons.Left, 1, 0, 0))
        End Select

        ' The numeric copy follows the final check state for either cycle: 1 when checked, 0
        ' otherwise.
        If mnuJKport.Checked = True Then
            gintFlgJKport = 1
        ElseIf mnuJKport.Checked = False Then
            gintFlgJKport = 0
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuKeisuu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuKeisuu.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frm As frmOptionFactor = New frmOptionFactor()

        frm.ShowDialog()

        ' After the factor dialog the edition caption is rebuilt before recomputing.
        lblEditionCaption(lblEdition)
        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuLsc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLsc.Click
        Cursor.Current = Cursors.WaitCursor
        'SHm △sum
        mnuLsc.Checked = (mnuLsc.Checked = False)

        gstrFlgLsc = "N"
        If mnuLsc.Checked = True Then gstrFlgLsc = "Y"

        ' The Shm and Scm inputs are shown only while the flag is "Y". Turning the flag off hides
        ' them and sets gdblShm to 0.
        If gstrFlgLsc = "Y" Then
            cboShm.Visible = True
            cboScm.Visible = True
            txtShm.Visible = True
            txtScm.Visible = True
        Else
            gdblShm = 0
            cboShm.Visible = False
            cboScm.Visible = False
            txtShm.Visible = False
            txtScm.Visible = False
        End If

        ' The cycle picture is redrawn for the new input layout before recalculating.
        PictureCycleCompound()

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuManual_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuManual.Click
        OpenTextFile(0)
    End Sub

    Public Sub mnuMHS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMHS.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frmMHS As frmMHSini = New frmMHSini()

        frmMHS.ShowDialog()

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuOil_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOil.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frm As frmOil = New frmOil()

        frm.ShowDialog()

        Refresh()

        ' The pump flag is rebuilt only when it is non-zero on entry; a 0 stays 0. The rules match
        ' mnuENA_Click: for example, cycle 1 with diameter "400" starts with "40" and gives 0.
        If gintFlgPN46 = 0 Then
        Else
            If _mnuSpecialB_Oilsup_0.Checked = True Then
                gintFlgPN46 = 1         'PN4-6
            Else
                gintFlgPN46 = 2         'PN4Z
            End If

            Select Case gintCycle
                Case 1
                    If Strings.Left(gstrDiam, 2) = "40" Then gintFlgPN46 = 0
                Case Else
                    If gstrSeri <> "SCV" And gstrSeri <> "UD/G" Then gintFlgPN46 = 0
                    If gstrDiam = "400" Or gstrDiamL = "400" Then gintFlgPN46 = 0
            End Select
            If Mid(gstrEdition, 11, 4) <> "Pjpn" And _
               Mid(gstrEdition, 11, 4) <> "Plab" Then gintFlgPN46 = 0

        End If

        'スライド弁停止メニューを初期化.
        If gintCycle = 1 Then

            ' For cycle 1 with gstrRef "AMMONIA" and a diameter other than 1290SSC or 1410SSC, the
            ' second injection-stop menu check is resynced from gblnFlgInjStopL.
            If gstrRef = "AMMONIA" Then

                If gstrDiam <> "1290SSC" And gstrDiam <> "1410SSC" Then _
                   mnuInjStopL.Checked = gblnFlgInjStopL

            End If
        End If

        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuOilCooler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOilCooler.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frm As frmOilCooler = New frmOilCooler()

        frm.ShowDialog()

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        Cursor.Current = Cursors.WaitCursor

        '基本印刷処理
        '(0)：ＳＣＲＥＷＷ用
        '(1)： 〃   ＲＥＣＩＰＷ用
        PrintOut(0, Me)

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuPro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPro.Click
        Cursor.Current = Cursors.WaitCursor

        ' The check and gblnFlgProtIn are kept inverse: checked means False. Note 6 is shown only
        ' when the item is being checked.
        If mnuPro.Checked = False Then
            '保護方向を固定
            MsgNote(6)

            gblnFlgProtIn = False
            mnuPro.Checked = True
        ElseIf mnuPro.Checked = True Then
            '補正方向を固定
            gblnFlgProtIn = True
            mnuPro.Checked = False
        End If

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuProO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProO.Click
        Cursor.Current = Cursors.WaitCursor

        ' Same inverse pairing for gblnFlgProtOut, with note 10 shown only when the item is being
        ' checked.
        If mnuProO.Checked = False Then
            '保護方向を固定
            MsgNote(10)

            mnuProO.Checked = True
            gblnFlgProtOut = False

        ElseIf mnuProO.Checked = True Then
            '補正方向を固定
            mnuProO.Checked = False
            gblnFlgProtOut = True
        End If

        Refresh()
        frmCompMainComputing()

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub mnuRecip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRecip.Click

        ' Before switching to the reciprocating view, gintRefpropFlg is cleared and every open
        ' frmDResult window is closed.
        gintRefpropFlg = 0

        MFrmDResultCount = 0
        'すでに開かれている場合にはすべて閉じる
        If frmDResultInstance Is Nothing = False Then
            For i As Integer = 0 To frmDResultInstance.Length - 1
                If frmDResultInstance(i) Is Nothing = False Then
                    frmDResultInstance(i).Close()
                End If
            Next
        End If
        ' The array is recreated with upper bound MFrmDResultCount, which is 0, so it holds a
        ' single empty slot.
        frmDResultInstance = New frmDResult(MFrmDResultCount) {}

        '非表示化.
        Me.Hide()

        ' The form is hidden rather than closed before Recipro runs, so its FormClosed handler
        ' does not run at this point.
        Recipro()
    End Sub

    Public Sub mnuRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRef.Click
        Cursor.Current = Cursors.WaitCursor
        ' mblnFlgCLoad stays True while the refrigerant combo is refilled and is cleared before
        ' the recompute.
        mblnFlgCLoad = True

        If mnuRef.Checked = False Then
            mnuRefprop.Enabled = False

            mnuRef.Checked = True

            '冷媒コンボにデータを格納する.
            cboRef.Items.Clear()

            With gobjRefrigerant

                ' ZList returns names separated by tab characters; empty pieces, such as one after
                ' a trailing tab, are skipped below.
                Dim strLists() As String : strLists = gobjRefrigerant.ZList().Split(CChar(vbTab))

                Dim i As Integer

                'ZList関数を実行後,SelectedやSelectedindexの値を変えてはならない.
                '(Zlist関数内部でgobjRefrigerantのインスタンスプロパティを変更しており、
                'とくにSelectedとSelectedindex値は必ず同期をとっているのインスタンスプロパティを変更する.


                For i = 0 To strLists.Length - 1
                    If strLists(i) = String.Empty Then Continue For

                    cboRef.Items.Add(strLists(i))
                Next

                '冷媒コンボのパスを登録する.
                cboRef.SelectedIndex = .GetComboBox_ListIndex(gstrRef)

            End With

            ' Note 26 is shown after the combo has been refilled and positioned on gstrRef.
            MsgNote(26)
        ElseIf mnuRef.Checked = True Then
            ' Unchecking re-enables mnuRefprop, shows note 27 and passes the menu item and the
            ' combo to NullRefClear.
            mnuRefprop.Enabled = True

            MsgNote(27)
            NullRefClear(mnuRef, cboRef)

        End If

        mblnFlgCLoad = False
        Refresh()
        frmCompMainComputing()

        ' gintRefpropFlg is synced from the final check state after the recompute: 1 when checked,
        ' 0 otherwise.
        If mnuRef.Checked = True Then
            gintRefpropFlg = 1
        ElseIf mnuRef.Checked = False Then
            gintRefpropFlg = 0
        End If

        Cursor.Current = Cursors.Default
    End Sub

End Class
End Namespace
