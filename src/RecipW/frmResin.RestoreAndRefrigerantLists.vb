' Part of the resin compressor form that restores saved menu and input state from global flags,
' refreshes the displayed values from the form's numeric fields, and rebuilds the refrigerant and
' series combo boxes. IntRetrieve replays menu clicks from the globals, while ProjectToControl
' copies the same globals straight onto menu check marks and snapshots several of them into their
' *Temp copies. Each refrigerant-list builder refills cboRef, reselects the first entry,
' recomputes msngPc and msngPe through gobjRefrigerant.Zpres, and refills cboLoad. Series and
' refrigerant changes then go through frmRefCompErrcheck_Change, which checks limits and may
' recalculate when gflgCalc is set.
Option Strict Off
Option Explicit On

Imports Newtone.ProtectKit.Win.Password

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replays the saved menu state by calling the click handlers directly, so each handler's own
    ''' side effects run as if the user clicked. A stored value outside 0 to 2 fires no handler and
    ''' leaves the current selection as it is.
    ''' </summary>
    Private Sub IntRetrieve()

        '単位系の保存
        If gintRMnuUnit = 0 Then
            mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
        ElseIf gintRMnuUnit = 1 Then
            mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
        ElseIf gintRMnuUnit = 2 Then
            mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
        End If

        '新規データに対する[Help]→[計算データ詳細]の状態替えの保存
        If gblnFlgmnuSh = True Then
            mnuSh.Enabled = True
        End If

        '[Help]→[プロテクト状態]の保存
        If gblnFlgMnuProtect = True Then
            ' The item is unchecked before its handler runs, so the handler starts from the same
            ' state on every restore.
            mnuProtect.Checked = False
            mnuProtect_Click(mnuProtect, New System.EventArgs())
        End If

        'オイルクーラー
        If gintFlgMnuOilCoolerType = 0 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_0, New System.EventArgs())
        ElseIf gintFlgMnuOilCoolerType = 1 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_1, New System.EventArgs())
        ElseIf gintFlgMnuOilCoolerType = 2 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_2, New System.EventArgs())
        End If

        '[Help]→[計算データ詳細]の状態の保存
        If gblnFlgMnuDetail = False Then
            gstrdetail = "off"
        Else
            gstrdetail = "on"
        End If

        ' msngSh of exactly 0 shows txtSh in OLE color &HFF00, which is green; any other value
        ' shows it in black (&H0).
        If msngSh = 0 Then txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00) Else txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
        '選定モード
        Dim Seri As String = mstrSeri
        ' The current series, cylinder count, rpm and load are saved here because the select-model
        ' replay below runs several handlers. These fields are written back afterwards, whatever
        ' those handlers did to them.
        Dim Cyl As Short = mintCyl
        Dim rpm As Single = msngRpm
        Dim intLoad As Short = mintLoad
        If gblnFlgMnuSelectModel = True Then
            mnuSelectModel.Checked = False
            mnuSelectModel_Click(mnuSelectModel, New System.EventArgs())
            cboRequiredRT.Text = gstrFlgcboRequiredRT ' required capacity
            txtRequiredRT.Text = gstrFlgTxtRequiredRT
            ' The required capacity text is put in place before the selection is confirmed, so
            ' btnSelect_Click reads the restored value rather than the old one.
            btnSelect_Click(_btnSelect_0, New System.EventArgs()) 'Confirm Selection
            cboSelectModel.Text = gstrFlgCboSelectModel
            cboSelectModel.Enabled = True
            mstrSeri = Seri
            mintCyl = Cyl
            msngRpm = rpm
            mintLoad = intLoad
        End If
        Call frmSinCompFormSetting()

    End Sub

    ''' <summary>
    ''' Copies global flags onto menu check marks without firing any click handlers, unlike
    ''' IntRetrieve. It also copies the live globals into their *Temp twins, so later edits can be
    ''' compared against or rolled back to this snapshot.
    ''' </summary>
    Private Sub ProjectToControl()
        'Menu
        mnuDropPress.Checked = gblnFlgMnuDropPress
        mnuRTh.Checked = gblnFlgMnuRTh
        mnuJHRf.Checked = gblnFlgMnuJHRf
        mnuGD2.Checked = gblnFlgMnuGD2

        '***************

        gintFlgOptTypeTemp = gintFlgOptType
        gstrFlgFlyWheelTemp = gstrFlgFlyWheel
        gsngFlgTxtTtlDegTemp = gsngFlgTxtTtlDeg
        gintFlgSclShPcTemp = gintFlgSclShPc
        gblnFlgMnuDetailTemp = gblnFlgMnuDetail

        mnuProtect.Checked = gblnFlgMnuProtect
        mnuEv.Checked = gblnFlgMnuEv
        mnuCoeff.Checked = gblnFlgMnuCoeff

        gstrFlgTxtEvFTemp = gstrFlgTxtEvF
        gstrTxtBKWFTemp = gstrTxtBKWF
        mnuOldSeries.Checked = gblnFlgMnuOldSeries

        ' Each option group is cleared before one item is checked, so at most one item in a group
        ' ends up checked. A stored value outside the listed range leaves the whole group
        ' unchecked.
        _mnuValve_0.Checked = False
        _mnuValve_1.Checked = False
        _mnuValve_2.Checked = False
        If gintFlgMnuValve = 0 Then
            _mnuValve_0.Checked = True
        ElseIf gintFlgMnuValve = 1 Then
            _mnuValve_1.Checked = True
        ElseIf gintFlgMnuValve = 2 Then
            _mnuValve_2.Checked = True
        End If

        _mnuPerformance_0.Checked = False
        _mnuPerformance_1.Checked = False
        _mnuPerformance_2.Checked = False
        _mnuPerformance_3.Checked = False
        _mnuPerformance_4.Checked = False
        ' Values 0 to 4 check the matching performance item.
        If gintFlgMnuPerformance = 0 Then
            _mnuPerformance_0.Checked = True
        ElseIf gintFlgMnuPerformance = 1 Then
            _mnuPerformance_1.Checked = True
        ElseIf gintFlgMnuPerformance = 2 Then
            _mnuPerformance_2.Checked = True
        ElseIf gintFlgMnuPerformance = 3 Then
            _mnuPerformance_3.Checked = True
        ElseIf gintFlgMnuPerformance = 4 Then
            _mnuPerformance_4.Checked = True
        End If

        mnuEdition.Checked = gblnFlgMnuEdition
        mnuCbtn.Checked = gblnFlgMnuCbtn

        'oil cooler
        _mnuOilCoolerType_0.Checked = False
        _mnuOilCoolerType_1.Checked = False
        _mnuOilCoolerType_2.Checked = False
        If gintFlgMnuOilCoolerType = 0 Then
            _mnuOilCoolerType_0.Checked = True
        ElseIf gintFlgMnuOilCoolerType = 1 Then
            _mnuOilCoolerType_1.Checked = True
        ElseIf gintFlgMnuOilCoolerType = 2 Then
            _mnuOilCoolerType_2.Checked = True
        End If

        'フォーム：[要求事項]
        gblnFlgOptiPdTemp = gblnFlgOptiPd
        gstrTxtTpinchTemp = gstrTxtTpinch
        gstrTxtTaproTemp = gstrTxtTapro
        gstrTxtTWaterInTemp = gstrTxtTWaterIn
        gstrTWaterOutTemp = gstrTWaterOut

        '単位系の保存
        _mnuUnit_0.Checked = False
        _mnuUnit_1.Checked = False
        _mnuUnit_2.Checked = False
        If gintRMnuUnit = 0 Then
            _mnuUnit_0.Checked = True
        ElseIf gintRMnuUnit = 1 Then
            _mnuUnit_1.Checked = True
        ElseIf gintRMnuUnit = 2 Then
            _mnuUnit_2.Checked = True
        End If

        'USオプションの保存
        mnuUSIndi.Checked = gblnRMnuUSindi

        '[環境影響物質]→[HFCからHCへ]の状態の保存
        mnuRef.Checked = gblnFlgRMnuRef

        'HFCからHCへのプロパティー
        mnuRefprop.Checked = gblnFlgRMnuRefprop

        'HFCからHCへのプロパティーBの転送
        mnuRefpropB.Checked = gblnFlgRMnuRefpropB

        '2012/12/13 追加
        gblnfrmGD2Temp = gblnfrmGD2
        gblnfrmGusCoolerTemp = gblnfrmGusCooler
        gblnfrmOptionFactorTemp = gblnfrmOptionFactor
        gblnfrmRstrqTemp = gblnfrmRstrq
        gblnfrmShSettingTemp = gblnfrmShSetting

        '[Help]→[計算データ詳細]
        mnuSh.Checked = gblnFlgmnuSh

        'Select Model Mode
        If gblnFlgMnuSelectModel = True Then
            mnuSelectModel.Checked = True
        Else
            mnuSelectModel.Checked = False
        End If

        'frmSinCompForm Setview input val
        cboRequiredRT.Text = gstrFlgcboRequiredRT ' required capacity
        txtRequiredRT.Text = gstrFlgTxtRequiredRT

    End Sub


    Private Sub cmdCalcInitClick()

        cmdCalc_Change()

    End Sub




    ''' <summary>
    ''' Rewrites the input boxes and result labels from the stored numeric fields, converting each
    ''' one to the unit currently selected in the globals. The fields are left in their stored form
    ''' and only the text changes. Both lblRTIndi and txtRequiredRT are filled from msngRT.
    ''' </summary>
    Private Sub sTxtValChng()

        txtTc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTc), "Off", gstrTempUnit)
        '超臨界状態でない場合
        If gflgSuperCritical = False Then
            ' Outside the supercritical state the pressure is derived from the temperature through
            ' Zpres. In the supercritical state the stored msngPc (and msngPe below) is shown as
            ' it is.
            msngPc = CSng(gobjRefrigerant.Zpres(mstrRef, msngTc))
        End If
        txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPc), "Off", gstrPresUnit)

        txtTe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTe), "Off", gstrTempUnit)
        '超臨界状態でない場合
        If gflgSuperCritical = False Then
            msngPe = CSng(gobjRefrigerant.Zpres(mstrRef, msngTe))
        End If
        txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPe), "Off", gstrPresUnit)

        txtSh.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)
        txtSc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)

        lblRTIndi.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngRT), "Off", gstrCapaUnit)
        lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(gstrPowerUnit, msngKw), "Off", gstrPowerUnit)

        txtRequiredRT.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngRT), "Off", gstrCapaUnit)
        txtGCOut.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Temp(gstrTempUnit, msngGcOut), "Off", gstrTempUnit)

        ' The Single is turned into text by implicit conversion, which Option Strict Off allows;
        ' it gets no rounding or unit formatting.
        txtRpm.Text = msngRpm

    End Sub

    ''' <summary>
    ''' Reselects the current refrigerant in cboRef and runs the selection logic, then writes back
    ''' the refrigerant, both pressures, cylinder count and load that were saved before. The combo
    ''' and dependent lists are refreshed without losing the values already chosen. If no item
    ''' equals mstrRef, no selection logic runs and only the restore and redisplay happen.
    ''' </summary>
    Private Sub ChangeCboRef()
        '-------------------------------------------------------------
        '   PURPOSE:    'New cbo setting
        '-------------------------------------------------------------
        '080908  Cbo操作時に冷媒名と圧力が対応しない動きを修正

        Dim Ref As String = mstrRef
        Dim Pc As Single = msngPc
        Dim Pe As Single = msngPe
        Dim Cyl As Short = mintCyl
        Dim intLoad As Short = mintLoad

        Dim i As Integer
        For i = 0 To cboRef.Items.Count - 1
            ' Equals compares the item with mstrRef as an exact string match, with no trimming.
            If cboRef.Items.Item(i).Equals(mstrRef) Then
                mstrRef = cboRef.Text
                cboRef.SelectedIndex = i
                ' mstrRef is put back before the shared handler runs. Any event raised by setting
                ' SelectedIndex therefore leaves mstrRef holding the saved name once the loop
                ' resumes.
                mstrRef = Ref

                Call cboRef_SelectedIndexChanged_Event()

                Exit For
            End If
        Next i

        mstrRef = Ref
        msngPc = Pc
        msngPe = Pe
        mintCyl = Cyl
        mintLoad = intLoad

        ' The pressures are redisplayed in the units read from the cboPc and cboPe text, not from
        ' gstrPresUnit as in sTxtValChng.
        txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(Trim(cboPc.Text), msngPc), "Off", Trim(cboPc.Text))
        txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(Trim(cboPe.Text), msngPe), "Off", Trim(cboPe.Text))

    End Sub

    ''' <summary>
    ''' Clears selection and result displays, takes the refrigerant from the combo text, and
    ''' recomputes both pressures from msngTc and msngTe in SI units before formatting them in the
    ''' combo units.
    ''' </summary>
    Private Sub cboRef_SelectedIndexChanged_Event()

        'Selected Model Display Clear
        Call fraSelectFalse()
        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)

        Dim strPcUnit As String = Trim(cboPc.Text)
        Dim strPeUnit As String = Trim(cboPe.Text)

        msngPc = CSng(gobjRefrigerant.Zpres(mstrRef, msngTc))
        msngPe = CSng(gobjRefrigerant.Zpres(mstrRef, msngTe))

        txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
        ' CShort on cboCyl.Text needs numeric text. Likewise cboLoad must hold a numeric selection
        ' after RcLoadCboSetting refills it, before mintLoad is read from it.
        mintCyl = CShort(cboCyl.Text)

        'ResinLoad Cbo Setting
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)

        mintLoad = CShort(cboLoad.Text)
        Call frmRefCompErrcheck_Change()
    End Sub

    ''' <summary>
    ''' Builds the refrigerant list from ZList_Refprop, then repeats the same recompute sequence as
    ''' the selection handler. The init-file and limit checks are written out inline instead of
    ''' calling frmRefCompErrcheck_Change.
    ''' </summary>
    Private Sub AddRefpropB()

        mnuRefpropB.Checked = True

        cboRef.Items.Clear()
        Dim strRefs As String = gobjRefrigerant.ZList_Refprop()
        Dim strRef As String = strRefs
        ' The list arrives as one tab-separated string. Empty pieces, such as those left by a
        ' trailing tab, are skipped, so SelectedIndex = 0 requires at least one non-empty name.
        Dim ss() As String = strRef.Split(Chr(9))

        Dim i As Integer
        For i = 0 To ss.Length - 1
            If ss(i) = String.Empty Then
            Else
                cboRef.Items.Add(ss(i))
            End If
        Next
        cboRef.SelectedIndex = 0


        '選択モデル用表示
        Call fraSelectFalse()
        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)

        Dim strPcUnit As String = Trim(cboPc.Text)
        Dim strPeUnit As String = Trim(cboPe.Text)

        msngPc = CSng(gobjRefrigerant.Zpres(mstrRef, msngTc))
        msngPe = CSng(gobjRefrigerant.Zpres(mstrRef, msngTe))

        txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
        mintCyl = CShort(cboCyl.Text)


        '_Ref(ref_result)のN5-SP-012B
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        mintLoad = CShort(cboLoad.Text)

        'InitFile Check
        Dim intInitFile As Short
        If mnuSelectModel.Checked = False Then
            If mnuProtect.Checked = False Then
                gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, intInitFile)
                ' An intInitFile result of 0 returns at once, so the Refresh at the end is skipped
                ' as well.
                If intInitFile = 0 Then Exit Sub
            End If
            ' The last argument is the second digit of gintInitFile's decimal text. For example,
            ' 13 gives "3", which becomes 3.
            Call modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))

            Call modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))

            If gflgCalc = True Then Call cmdCalc_Change()
        End If

        Refresh()

    End Sub


    ''' <summary>
    ''' Switches every calculation object into the same flag state and version before the list is
    ''' rebuilt, so all of them agree. The rest follows the same recompute sequence as the selection
    ''' handler.
    ''' </summary>
    Private Sub AddRefprop()

        ' The load is saved as text before the combos are rebuilt. It is written back at the end,
        ' replacing the value just read from cboLoad.
        Dim strLoad As String = CStr(mintLoad)

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        gobjRefrigerant.FlgRefprop = True
        gobjRar1.FlgRefprop = gobjRefrigerant.FlgRefprop
        gobjRar2.FlgRefprop = gobjRefrigerant.FlgRefprop
        gobjRar3.FlgRefprop = gobjRefrigerant.FlgRefprop
        gobjRar4.FlgRefprop = gobjRefrigerant.FlgRefprop
        gobjRar5.FlgRefprop = gobjRefrigerant.FlgRefprop

        gintRefpropVer = gintRefpVer
        gobjRefrigerant.intRefpropVer = gintRefpropVer
        gobjRar1.intRefpropVer = gobjRefrigerant.intRefpropVer
        gobjRar2.intRefpropVer = gobjRefrigerant.intRefpropVer
        gobjRar3.intRefpropVer = gobjRefrigerant.intRefpropVer
        gobjRar4.intRefpropVer = gobjRefrigerant.intRefpropVer
        gobjRar5.intRefpropVer = gobjRefrigerant.intRefpropVer

        gflgRefprop = True

        '冷媒名はREFPROPにて表す
        '環境影響物質→HFCからHCへ は解除
        mnuRef.Enabled = False
        mnuRefpropB.Enabled = True
        mnuRefprop.Checked = True

        cboRef.Items.Clear()
        Dim strRefs As String = gobjRefrigerant.ZList()
        Dim strRef As String = strRefs
        Dim ss() As String = strRef.Split(Chr(9))
        Dim i As Integer

        For i = 0 To ss.Length - 1
            If ss(i) = String.Empty Then
            Else
                cboRef.Items.Add(ss(i))
            End If
        Next
        cboRef.SelectedIndex = 0
        '指定した項目(SP-012B)の削除
        cboRef.Items.RemoveAt(4)
        cboRef.BackColor = System.Drawing.Color.Cyan

        '選択モデル用表示
        Call fraSelectFalse()
        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)

        Dim strPcUnit As String = Trim(cboPc.Text)
        Dim strPeUnit As String = Trim(cboPe.Text)

        msngPc = CSng(gobjRefrigerant.Zpres(mstrRef, msngTc))
        msngPe = CSng(gobjRefrigerant.Zpres(mstrRef, msngTe))

        txtPc.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
        mintCyl = CShort(cboCyl.Text)

        '_Ref(後部にref_name.ref)のN5-SP-012B
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)

        mintLoad = CShort(cboLoad.Text)
        Call frmRefCompErrcheck_Change()

        Refresh()
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        mintLoad = CShort(strLoad)


    End Sub


    ''' <summary>
    ''' Toggles mnuRef and rebuilds cboRef to match. Turning it off refills the combo through
    ''' RefCboSetting and re-enables mnuRefprop. Turning it on fills the combo from ZList and
    ''' disables mnuRefprop.
    ''' </summary>
    Private Sub AddCboRef()

        Dim i As Integer

        If mnuRef.Checked = True Then
            mnuRef.Checked = False
            ' The check mark has just been cleared, so CShort(False) passes 0.
            RefCboSetting(cboRef, CShort(mnuRef.Checked))
            mnuRefprop.Enabled = True
        Else
            mnuRef.Checked = True
            cboRef.Items.Clear()
            Dim strRefs As String = gobjRefrigerant.ZList()
            Dim strRef As String = strRefs
            Dim ss() As String = strRef.Split(Chr(9))

            For i = 0 To ss.Length - 1
                If ss(i) = String.Empty Then
                Else
                    cboRef.Items.Add(ss(i))
                End If
            Next
            cboRef.SelectedIndex = 0
            mnuRefprop.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reselects the current series and runs the series logic, then restores only mintCyl. mstrSeri
    ''' ends up holding whatever the series handler read from the combo text.
    ''' </summary>
    Private Sub ChangeCboSeri()
        Dim Ser As String = mstrSeri
        Dim Cyl As Short = mintCyl

        Dim i As Integer
        For i = 0 To cboSeri.Items.Count - 1
            If cboSeri.Items.Item(i).Equals(mstrSeri) Then
                mstrSeri = Trim(cboSeri.Text)
                cboSeri.SelectedIndex = i

                ' mstrSeri is set back to the saved name before the shared handler runs. The
                ' handler then overwrites it with the trimmed combo text.
                mstrSeri = Ser
                Call cboSeri_SelectedIndexChanged_Event()

                Exit For
            End If
        Next i
        mintCyl = Cyl
    End Sub


    ''' <summary>
    ''' Takes the series from the combo text, refills the cylinder combo, then refills the load
    ''' combo for the new series and mintCyl. The combos are refilled before the limit check, so the
    ''' check sees the updated lists.
    ''' </summary>
    Private Sub cboSeri_SelectedIndexChanged_Event()

        Dim strSeri As String = Trim(cboSeri.Text)

        'Selected Model Display Clear
        Call frmResultFalse()
        Call frmTxtInitialize()

        mstrSeri = strSeri

        'Cyl Cbo Setting
        ResinCylCboSetting(cboCyl, mstrSeri, mintCyl)
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)

        Call frmRefCompErrcheck_Change()
    End Sub

    ''' <summary>
    ''' Runs only when select-model mode is off. Unless protect mode is on, RcRefModelChk must first
    ''' report a nonzero intInitFile for the current refrigerant, series and cylinder count;
    ''' otherwise the method stops. After that the condensing and evaporating limits and the rpm are
    ''' checked, the related form settings are rebuilt, and the calculation reruns if gflgCalc is
    ''' set.
    ''' </summary>
    Public Sub frmRefCompErrcheck_Change()
        Dim intInitFile As Short
        If mnuSelectModel.Checked = False Then
            If mnuProtect.Checked = False Then
                gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intInitFile)
                If intInitFile = 0 Then Exit Sub
            End If
            modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            ' Both checks receive their pressure and temperature fields by position along with
            ' msngDrPd or msngDrPs, and use the same digit of gintInitFile as the refrigerant
            ' builders.
            modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            'modChkRpm は - 回転数(rpm)が収録データに入っているかをチェック。入っていなければ収録最後の数値を収録.
            modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(CStr(gintInitFile), 2, 1)), msngPe)
            '2012/12/12 追加ここから

            frmCo2GusCoolerSetting()
            frmSinCompFormSetting()

            ' The recalculation comes last, so it uses the values the checks above may have
            ' adjusted.
            If gflgCalc = True Then Call cmdCalc_Change()
            '2012/12/12 追加ここまで

        End If
    End Sub
End Class
End Namespace
