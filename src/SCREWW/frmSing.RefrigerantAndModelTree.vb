' Handles refrigerant selection, compressor-model selection and the follow-up display and capacity
' calculations on the single-stage form. Changing the refrigerant sets shared global flags,
' oil-injection state and per-refrigerant input limits, then refreshes oil properties and reruns
' frmSingMainComputing. The Refprop loaders fill cboRef from the refrigerant object's
' tab-separated lists, and AddRefprop first pushes the Refprop flag and version to the other
' calculation objects. Picking a tree node reloads the model's globals and recomputes gintFlgPN46
' before the oil properties are reinitialised. frmSingCoComputing adds the extra-stage compression
' terms and the torque values after frmSingPerformance.
#Region "Option & Imports"
Option Strict Off
Option Explicit On

Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basOBDELOR
Imports Newtone.ProtectKit.Win.Password
#End Region

Namespace SCREWW
Partial Friend Class frmSing
	Inherits System.Windows.Forms.Form
	
#Region "Module Variable"
#End Region '他Module宣言

#Region "Controls"
#End Region


    ''' <summary>
    ''' Runs when cboRef changes. The previous refrigerant is kept in mstrRefMemo before gstrRef
    ''' takes the new text. Later steps read gstrRef, gstrSeri and the OC* flags, so the order below
    ''' matters.
    ''' </summary>
    Private Sub cboRef_SelectedIndexChanged_Event()
        Dim blnFlgChange As Boolean = True
        Dim dblCheckRefrigerantFiles As Double
        Dim strCheckRefrigerantFiles As String = String.Empty
        Dim intRefPropFileNumber As Short
        Dim strProtect As String
        Dim BTemp As String

        mstrRefMemo = gstrRef
        gstrRef = cboRef.Text
        If gstrRef = "DME" Then
            On Error GoTo ErrorBranch
            ' A nonzero sentinel value. Only ErrorBranch sets it to 0, so a value of 0 or less
            ' after ErrorResume means DME.FLD could not be opened or read.
            dblCheckRefrigerantFiles = 100
            strCheckRefrigerantFiles = Common.basCommon.GetRefpropPath(gintRefpropVer) & "\fluids\DME.FLD"

            intRefPropFileNumber = FreeFile()
            FileOpen(intRefPropFileNumber, strCheckRefrigerantFiles, OpenMode.Input)
            ' The loop only proves the file can be read. It takes the first line and exits at
            ' once, and BTemp is not used afterwards.
            Do Until EOF(intRefPropFileNumber)
                BTemp = LineInput(intRefPropFileNumber)
                Exit Do
            Loop
            FileClose(intRefPropFileNumber)
ErrorResume:
            On Error GoTo 0
            ' When the DME fluid file is missing, the selection falls back to the default index
            ' from InitializeRef.
            If dblCheckRefrigerantFiles <= 0 Then
                Me.Refresh()
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
            End If
        End If
        ' "Y" rejects the refrigerant and restores the default entry. "R" and "RI" set
        ' gblnFlgRefRef. "RI" together with gstrFlgOCA "Y" also sets gstrFlgOCW to "YR" and opens
        ' the oil-cooler dialog modally. Any other code leaves gblnFlgRefRef unchanged.
        strProtect = ProtectRefrigerant(gstrRef)
        Select Case strProtect
            Case "Y"
                cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
                gblnFlgRefRef = False
            Case "R", "RI"
                If strProtect = "RI" Then
                    If gstrFlgOCA = "Y" Then
                        gstrFlgOCW = "YR"
                        Dim frmOilCoolerDialog As New frmOilCooler
                        frmOilCoolerDialog.ShowDialog()
                    End If
                End If
                gblnFlgRefRef = True
            Case "N"
                gblnFlgRefRef = False
            Case Else
        End Select
        Me.Refresh()
        gdblToil = InitializeToil(gstrSeri, gstrDiam)

        ' For R134a, R404A and R507A the injection-stop menu is unchecked, except for series "i",
        ' which is left as it is. Every other refrigerant checks it. Both Case arms call
        ' StopOilInjection, so it runs whatever the check state.
        If gstrRef = "R134a" Or gstrRef = "R404A" Or gstrRef = "R507A" Then
            If gstrSeri <> "i" Then
                mnuInjStop.Checked = False
                Select Case mnuInjStop.Checked
                    Case False
                        gblnFlgInjStop = StopOilInjection(mnuInjStop)
                    Case blnFlgChange
                        gblnFlgInjStop = StopOilInjection(mnuInjStop)
                End Select
                Me.Refresh()
            End If
        Else
            mnuInjStop.Checked = True
            Select Case mnuInjStop.Checked
                Case False
                    gblnFlgInjStop = StopOilInjection(mnuInjStop)
                Case blnFlgChange
                    gblnFlgInjStop = StopOilInjection(mnuInjStop)
            End Select
            Me.Refresh()
        End If
        ' Both values are reset to -1 before each InitializePropOil call in this file.
        gdblSHoil = -1
        gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)

        '冷媒ごとの入力項目の変更

        'screwE Electromizer
        If gstrRef = "CO2" Then
            ' CO2 turns off and locks the electromizer and the SL option. It sets gdblSL to 0,
            ' clears the OCD and OCA data through NullDeoc and NullLiq, sets gstrFlgOCW to "Y"
            ' when gstrFlgOCT is "N", and then redraws the cycle picture.
            With chkElectromizer
                .CheckState = System.Windows.Forms.CheckState.Unchecked
                .Enabled = False
            End With
            gdblSL = 0
            With mnuSL
                .Enabled = False
                .Checked = False
            End With
            If gstrFlgOCD = "Y" Then
                NullDeoc()
                If gstrFlgLsc = "N" Then gdblShm = 0
            End If
            If gstrFlgOCA = "Y" Then
                NullLiq()
            End If
            If gstrFlgOCT = "N" Then
                gstrFlgOCW = "Y"
            End If
            PictureCycleSingle()
        Else
            chkElectromizer.Enabled = True
            mnuSL.Enabled = True
        End If

        '1997/7/7 CO2の場合 0S
        If gstrRef = "CO2" Then
            txtSc.Text = 0
        Else
            ' The default value in txtSc depends on the unit system. "FI" gives 9 and every other
            ' system gives 5, while CO2 always gives 0.
            If gstrUnitSystem = "FI" Then
                txtSc.Text = 9
            Else
                txtSc.Text = 5
            End If
        End If

        frmSingtxtPHTempKeyPress()
        frmSingMainComputing()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Ends the normal path so that control does not fall into ErrorBranch.
        Exit Sub
ErrorBranch:
        ' Marks the DME check as failed. Resume then clears the error and goes back to
        ' ErrorResume, which reverts the selection.
        dblCheckRefrigerantFiles = 0
        Resume ErrorResume
    End Sub
    Private Sub AddRefpropB()
        ' mblnFlgSLoad stays True while the list is rebuilt. It is cleared just before the final
        ' refresh and recompute.
        mblnFlgSLoad = True
        mnuRefpropB.Checked = True
        If gblnFlgRefRef = True Then gblnFlgRefRef = False
        gstrRef = InitializeRef()
        cboRef.Items.Clear()

        ' ZList_Refprop returns names separated by tabs. Empty pieces, such as the one after a
        ' trailing tab, are skipped. An index is set only if at least one name was added.
        Dim strCboTemp() As String = gobjRefrigerant.ZList_Refprop().Split(ControlChars.Tab)
        For i As Integer = 0 To strCboTemp.Length - 1
            If strCboTemp(i) = String.Empty Then

            Else
                cboRef.Items.Add(strCboTemp(i))
            End If
        Next
        If cboRef.Items.Count > 0 Then cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)

        gdblSHoil = -1
        gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
        mblnFlgSLoad = False
        Me.Refresh()
        frmSingMainComputing()
    End Sub
    Private Sub AddRefprop()
        mblnFlgSLoad = True
        ' The Refprop flag and version are copied from gobjRefrigerant into gobjRas_Per,
        ' gobjRas_Limit and gobjRas_Prop so that all four calculation objects use the same
        ' property source.
        With gobjRefrigerant
            .FlgRefprop = True
            gobjRas_Per.FlgRefprop = .FlgRefprop
            gobjRas_Limit.FlgRefprop = .FlgRefprop
            gobjRas_Prop.FlgRefprop = .FlgRefprop
        End With
        With gobjRefrigerant
            .intRefpropVer = gintRefpropVer
            gobjRas_Per.intRefpropVer = .intRefpropVer
            gobjRas_Limit.intRefpropVer = .intRefpropVer
            gobjRas_Prop.intRefpropVer = .intRefpropVer
        End With
        ' The built-in refrigerant menu is disabled while Refprop is active, and the Refprop-B
        ' option is made available.
        mnuRef.Enabled = False
        mnuRefpropB.Enabled = True
        mnuRefprop.Checked = True
        If gblnFlgRefRef = True Then gblnFlgRefRef = False
        gstrRef = InitializeRef()
        cboRef.Items.Clear()
        With gobjRefrigerant
            Dim strCboTemp() As String = gobjRefrigerant.ZList().Split(ControlChars.Tab)
            For i As Integer = 0 To strCboTemp.Length - 1
                If strCboTemp(i) = String.Empty Then

                Else
                    cboRef.Items.Add(strCboTemp(i))
                End If
            Next
            cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef(), enmRef)
        End With
        ' The cyan back colour marks cboRef as showing the Refprop list.
        cboRef.BackColor = System.Drawing.Color.Cyan
        gdblSHoil = -1
        gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
        mblnFlgSLoad = False
        Me.Refresh()
        frmSingMainComputing()
    End Sub

    Private Sub AddCboRef()
        Dim blnFlgChange As Boolean = True
        mblnFlgSLoad = True
        ' Works as a toggle. When mnuRef is unchecked, the menu is checked, the Refprop menu is
        ' disabled and the list is filled. The current gstrRef stays selected through
        ' GetComboBox_ListIndex. When mnuRef is checked (blnFlgChange is True), Refprop is
        ' re-enabled and NullRefClear resets the menu and combo.
        Select Case mnuRef.Checked
            Case False
                mnuRefprop.Enabled = False
                mnuRef.Checked = True
                cboRef.Items.Clear()
                With gobjRefrigerant
                    Dim strCboTemp() As String = gobjRefrigerant.ZList().Split(ControlChars.Tab)
                    For i As Integer = 0 To strCboTemp.Length - 1
                        If strCboTemp(i) = String.Empty Then

                        Else
                            cboRef.Items.Add(strCboTemp(i))
                        End If
                    Next
                    cboRef.SelectedIndex = .GetComboBox_ListIndex(gstrRef)
                End With

            Case blnFlgChange
                mnuRefprop.Enabled = True
                NullRefClear(mnuRef, cboRef)
        End Select
        mblnFlgSLoad = False
        Me.Refresh()
        frmSingMainComputing()

    End Sub
    ''' <summary>
    ''' When gstrModel_name is empty, nothing is selected. Otherwise the matching node is selected
    ''' and the node-click logic runs directly, without a real click.
    ''' </summary>
    Private Sub ChangeTvwModel()
        'TreeViewの自動Select
        If "".Equals(gstrModel_name) Then
        Else
            tvwModel.SelectedNode = GetSelectNode(tvwModel.Nodes, gstrModel_name)
            tvwModel_NodeClick_Event()
            tvwModel.Focus()
        End If
    End Sub
    Private Sub tvwModel_NodeClick_Event()
        ' mblnFlgSChange is held False for the whole reload and set back to True only after the
        ' recompute.
        mblnFlgSChange = False
        ' The memo copies are taken before GetModelPropertyTreeView receives the globals. The
        ' first two checks below therefore test the earlier series and diameter, and the later
        ' checks test the newly loaded ones.
        mstrDiamMemo = gstrDiam
        mstrSeriMemo = gstrSeri
        Dim nodX As System.Windows.Forms.TreeNode
        nodX = GetSelectNode(tvwModel.Nodes, gstrModel_name)
        GetModelPropertyTreeView(nodX, gstrSeri, gstrModel_name, gstrDiam, gstrLeng, gstrPort, gstrSpeedRegH)
        lblEditionCaption(lblEdition)
        If mstrSeriMemo <> "SCV" And mstrSeriMemo <> "UD/G" And mstrSeriMemo <> "J" Then
            'SCV400 以外の GOシリーズは四六時中ON
            gintFlgPN46 = 2
        End If
        If mstrDiamMemo = "400" Then
            gintFlgPN46 = 2
        End If
        ' A positive flag is first normalised to 2, or to 1 when special spec B is checked. It is
        ' then forced to 0 if the new series is not SCV, UD/G or J, if the diameter is "400", or
        ' if characters 11 to 14 of gstrEdition are neither "Pjpn" nor "Plab". Example: the old
        ' series "i" sets the flag to 2, and with a new series "SCV", diameter "250" and a "Pjpn"
        ' edition it stays 2.
        If gintFlgPN46 > 0 Then
            gintFlgPN46 = 2
            If _mnuSpecialB_Oilsup_0.Checked = True Then gintFlgPN46 = 1 '特殊仕様B(Ver3)
            If gstrSeri <> "SCV" And gstrSeri <> "UD/G" And gstrSeri <> "J" Then
                '冷凍用SB4はOnload Active型 SCV400を除く
                gintFlgPN46 = 0
            End If
            If gstrDiam = "400" Then
                gintFlgPN46 = 0
            End If
            If Mid(gstrEdition, 11, 4) <> "Pjpn" And Mid(gstrEdition, 11, 4) <> "Plab" Then
                '外国統合バージョンは強制オフ
                gintFlgPN46 = 0
            End If
        End If
        gdblSHoil = -1
        gdblDoil = -1
        InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
        frmSingoutCompTrue()

        frmSingMainComputing()
        mblnFlgSChange = True
    End Sub

    Private Sub ChangeChkElectromizer()
        ' Acts only when gstrFlgLsc is already "Y". It then checks the box and calls the
        ' state-change handler directly.
        If gstrFlgLsc = "Y" Then
            chkElectromizer.Checked = True
            chkElectromizer_CheckStateChanged_Event()
        End If
    End Sub
    Private Sub chkElectromizer_CheckStateChanged_Event()
        '追加容量
        gstrFlgLsc = "Y"
        cboShm.Visible = True : cboScm.Visible = True
        txtShm.Visible = True : txtScm.Visible = True
        PictureCycleSingle()
        Me.Refresh()
        frmSingMainComputing()
    End Sub

    Private Sub frmSing_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Writes back the incoming Cancel value, so the close goes ahead as it was requested.
        eventArgs.Cancel = Cancel
    End Sub

#Region "Substance"
    ''' <summary>
    ''' Locks model and option selection. frmSingoutchkcmdCompTrue undoes this.
    ''' </summary>
    Private Sub frmSingoutchkcmdCompFalse()
        tvwModel.Enabled = False        'Model選択
        chkElectromizer.Enabled = False
        cmdAModels.Enabled = False 'ALL
        chkShortcutRotor.Enabled = False 'shortcut
    End Sub
    Private Sub frmSingoutchkcmdCompTrue()
        tvwModel.Enabled = True        'Model選択
        ' The electromizer is enabled unless the refrigerant is CO2 or the port code begins with
        ' "J" or "K". Example: a port "K…" with R134a leaves it disabled.
        If gstrRef = "CO2" Then
            chkElectromizer.Enabled = False
        Else
            chkElectromizer.Enabled = True
        End If
        If Strings.Left(gstrPort, 1) = "J" Or Strings.Left(gstrPort, 1) = "K" Then
            chkElectromizer.Enabled = False
        ElseIf gstrRef <> "CO2" Then
            chkElectromizer.Enabled = True
        End If
        cmdAModels.Enabled = True 'ALL
        chkShortcutRotor.Enabled = True 'shortcut
    End Sub

    ''' <summary>
    ''' Locks the refrigerant and condition combos. frmSingcboPHTrue re-enables the same nine
    ''' controls.
    ''' </summary>
    Private Sub frmSingcboPHFalse()

        cboRef.Enabled = False      '冷媒選択
        cboTc.Enabled = False       '条件選択
        cboTe.Enabled = False
        cboSh.Enabled = False
        cboSc.Enabled = False
        cboShm.Enabled = False
        cboScm.Enabled = False
        cboPs.Enabled = False
        cboPd.Enabled = False
    End Sub
    Private Sub frmSingcboPHTrue()

        cboRef.Enabled = True      '冷媒選択
        cboTc.Enabled = True       '条件選択
        cboTe.Enabled = True
        cboSh.Enabled = True
        cboSc.Enabled = True
        cboShm.Enabled = True
        cboScm.Enabled = True
        cboPs.Enabled = True
        cboPd.Enabled = True
    End Sub

    Private Sub frmSingCoComputing()
        '追加容量計算結果の表示,計算条件を更新
        Dim dblKappa As Double
        Dim dblEad As Double, dblIsothermal As Double 'Adiabatic Compression
        Dim dblPI As Double
        Dim dblVI As Double
        Dim dblQvI As Double

        Dim TempSeri As String, T_model As String

        Dim dblKtrqTemp As Double
        Dim dblGD2Temp As Double
        Dim shtStatus As Short '計算値のStatus
        Dim strStsMess As String = String.Empty '計算値のステータスのメッセージ

        ' frmSingPerformance runs first and sets the pressures, flows and gdblKw used below.
        frmSingPerformance()
        ' The main term is computed from gdblPs to gdblPd at gdblQvs. A second term from gdblPm is
        ' added when the electromizer, OCD or SL is active. When OCA is on, a third term starts at
        ' gdblPs×1.15^kappa, with flow gdblGa times the specific volume there. Example: kappa 1.2
        ' gives a factor of about 1.183, so Ps 0.2 gives about 0.237. The sum is then divided by
        ' gdblKw.
        If gstrFlgEad = "Y" Then
            dblKappa = gobjRefrigerant.Akappa(gstrRef, gstrSeri)
            With gobjThermo
                dblEad = .AdiabaticCompression(dblKappa, gdblPs, gdblPd, gdblQvs)
                If gstrFlgLsc = "Y" Or gstrFlgOCD = "Y" Or gdblSL > 0 Then
                    dblIsothermal = .AdiabaticCompression(dblKappa, gdblPm, gdblPd, gdblQvm)
                Else
                    dblIsothermal = 0
                End If
                If gstrFlgOCA = "Y" Then
                    dblPI = gdblPs * (1.15 ^ dblKappa)
                    dblVI = gobjRefrigerant.Zsvol(gstrRef, gobjRefrigerant.Ztemp(gstrRef, dblPI), dblPI)
                    dblQvI = gdblGa * dblVI
                    dblIsothermal = dblIsothermal + .AdiabaticCompression(dblKappa, dblPI, gdblPd, dblQvI)
                Else
                    dblIsothermal = dblIsothermal + 0
                End If
                gdblEad = (dblEad + dblIsothermal) / gdblKw
            End With
        End If
        ' Uses the same staging as the Ead branch, but with IsothermalCompression. Kappa is
        ' fetched here only to find the OCA intermediate pressure. When both flags are "Y",
        ' gdblEad and gdblEis are each computed.
        If gstrFlgEis = "Y" Then
            With gobjThermo
                dblEad = .IsothermalCompression(gdblPs, gdblPd, gdblQvs)
                If gstrFlgLsc = "Y" Or gstrFlgOCD = "Y" Or gdblSL > 0 Then
                    dblIsothermal = .IsothermalCompression(gdblPm, gdblPd, gdblQvm)
                Else
                    dblIsothermal = 0
                End If

                If gstrFlgOCA = "Y" Then
                    dblKappa = gobjRefrigerant.Akappa(gstrRef, gstrSeri)
                    dblPI = gdblPs * (1.15 ^ dblKappa)
                    dblVI = gobjRefrigerant.Zsvol(gstrRef, gobjRefrigerant.Ztemp(gstrRef, dblPI), dblPI)
                    dblQvI = gdblGa * dblVI
                    dblIsothermal = dblIsothermal + .IsothermalCompression(dblPI, gdblPd, dblQvI)
                Else
                    dblIsothermal = dblIsothermal + 0
                End If
                gdblEis = (dblEad + dblIsothermal) / gdblKw
            End With
        End If

        If gintFlgKtrq > 0 Then
            ' When gblnFlgKtrqPres is False, the earlier gdblKtrqPs and gdblKtrqPd are kept.
            ' Otherwise the current suction and discharge values replace them.
            If gblnFlgKtrqPres = False Then
            Else
                gdblKtrqPs = gdblPs
                gdblKtrqPd = gdblPd
            End If
            gstrModel = gobjProperty.K_G(gstrDiam, gstrLeng, gstrPort)
            Select Case gstrSeri
                ' For series J, the first C_T call with the J model gives gdblGD2. The second
                ' call, made as "SCV" with the substitute model in TempSeri, gives gdblKtrq. That
                ' value is scaled by gdblVth over the RO_2 value. Example: gdblVth 200 against an
                ' RO_2 result of "250" multiplies it by 0.8.
                Case "J"
                    If gstrModel = "170S     V   " Then
                        TempSeri = "160S     L   "
                    ElseIf gstrModel = "170M     V   " Then
                        TempSeri = "160M     L   "
                    ElseIf gstrModel = "170L     V   " Then
                        TempSeri = "160L     L   "
                    ElseIf gstrModel = "220S     V   " Then
                        TempSeri = "200S     L   "
                    ElseIf gstrModel = "220M     V   " Then
                        TempSeri = "200M     L   "
                    ElseIf gstrModel = "220L     V   " Then
                        TempSeri = "250S     L   "
                    ElseIf gstrModel = "280S     V   " Then
                        TempSeri = "250M     L   "
                    ElseIf gstrModel = "280M     V   " Then
                        TempSeri = "250L     L   "
                    ElseIf gstrModel = "280L     V   " Then
                        TempSeri = "320S     L   "
                    End If
                    ' Characters 6 to 9 of gstrEdition are passed as the first argument to every
                    ' C_T call.
                    gobjKtrq.C_T(Mid(gstrEdition, 6, 4), gstrRef, gstrSeri, gstrModel, gdblRpm, gstrSpeedRegH, gdblKtrqPs, gdblKtrqPd, gdblKtrqPm, gdblKw, GetRotorMaterial(gintFlgKtrq), dblGD2Temp, gdblGD2, shtStatus, strStsMess)
                    gobjKtrq.C_T(Mid(gstrEdition, 6, 4), gstrRef, "SCV", TempSeri, gdblRpm, gstrSpeedRegH, gdblKtrqPs, gdblKtrqPd, gdblKtrqPm, gdblKw, GetRotorMaterial(gintFlgKtrq), gdblKtrq, dblKtrqTemp, shtStatus, strStsMess)
                    T_model = gobjProperty.RO_2(TempSeri, "O", gdblRpm, "0")
                    gdblKtrq = gdblKtrq * gdblVth / CDbl(T_model)
                ' Series "i" and every other series make the same single C_T call, which fills
                ' gdblKtrq and gdblGD2 directly.
                Case "i"
                    gobjKtrq.C_T(Mid(gstrEdition, 6, 4), gstrRef, gstrSeri, gstrModel, gdblRpm, gstrSpeedRegH, gdblKtrqPs, gdblKtrqPd, gdblKtrqPm, gdblKw, GetRotorMaterial(gintFlgKtrq), gdblKtrq, gdblGD2, shtStatus, strStsMess)
                Case Else
                    gobjKtrq.C_T(Mid(gstrEdition, 6, 4), gstrRef, gstrSeri, gstrModel, gdblRpm, gstrSpeedRegH, gdblKtrqPs, gdblKtrqPd, gdblKtrqPm, gdblKw, GetRotorMaterial(gintFlgKtrq), gdblKtrq, gdblGD2, shtStatus, strStsMess)
            End Select
        End If
    End Sub
#End Region
End Class
End Namespace
