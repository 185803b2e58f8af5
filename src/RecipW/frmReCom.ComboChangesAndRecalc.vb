' Handles the refrigerant, series, cylinder and load combo boxes of this form and reruns the
' compressor calculation after each change. Each Change* routine finds the combo item equal to a
' stored field, selects it and runs the matching *_SelectedIndexChanged_Event body itself. It
' saves the module-level fields before that call and restores them afterwards, which undoes the
' event's writes to them. The event bodies reset the selection and result display, refill
' dependent combos, and check the refrigerant, series and cylinder combination with
' gobjRar4.RcRefModelChk unless mnuProtect is checked. They then validate pressures or speed and
' call cmdCalc_Change when gflgCalc is -1. The Add* routines rebuild cboRef from tab-separated
' refrigerant lists, and AddRefprop also sets FlgRefprop and intRefpropVer on gobjRefrigerant and
' gobjRar1 to gobjRar5.
Option Strict Off
Option Explicit On

Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basRECIPW
Imports CalroLio.Common.basUnit
Imports ATLRefcat913
Imports ATLRar1071

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

#Region "（イベント処理）"
    ''' <summary>
    ''' Reselects the refrigerant held in mstrRef, runs its event, then puts back the pressures,
    ''' cylinder count, load and speed saved here. The event resets msngPc and msngPe to saturation
    ''' pressures, so the final restore makes the earlier pressures win: a hand-entered Pc is shown
    ''' again in the cboPc unit instead of the saturated value. When no item equals mstrRef, nothing
    ''' is selected and only the restore and redisplay run.
    ''' </summary>
    Private Sub ChangeCboRef()

        Dim StrTemp As String
        Dim sngPc, sngPe As Single
        Dim intCyl, intLoad As Short
        Dim sngRpm As Single

        StrTemp = mstrRef
        sngPc = msngPc
        sngPe = msngPe
        intCyl = mintCyl
        intLoad = mintLoad
        sngRpm = msngRpm

        Dim i As Integer

        'デフォルトの冷媒の選択
        For i = 0 To cboRef.Items.Count - 1
            If cboRef.Items(i).Equals(mstrRef) Then
                mstrRef = Trim(cboRef.Text)
                ' The event body is called directly after selecting, so the refresh also runs when
                ' index i was already selected and setting SelectedIndex raises no change
                ' notification.
                cboRef.SelectedIndex = i
                mstrRef = StrTemp
                cboRef_SelectedIndexChanged_Event()
                Exit For
            End If
        Next

        ' Restoring here undoes the saturated pressures the event wrote to msngPc and msngPe and
        ' its overwrite of mstrRef.
        mstrRef = StrTemp
        msngPc = sngPc
        msngPe = sngPe
        mintCyl = intCyl
        mintLoad = intLoad
        msngRpm = sngRpm

        ' Relies on the implicit Single-to-String conversion allowed by Option Strict Off.
        txtRpm.Text = msngRpm

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(Trim(cboPc.Text), msngPc), "Off", Trim(cboPc.Text))
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(Trim(cboPe.Text), msngPe), "Off", Trim(cboPe.Text))

    End Sub

    ''' <summary>
    ''' Applies the refrigerant now shown in cboRef. It clears the selection, results and text
    ''' boxes, then sets both pressures to the new refrigerant's saturation pressures at the stored
    ''' msngTc and msngTe. A temperature entered under the old refrigerant is therefore kept, and
    ''' its pressure follows.
    ''' </summary>
    Private Sub cboRef_SelectedIndexChanged_Event()

        Dim intModuleCheck As Short
        Dim strPc, strTc, strPe, strTe As String

        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)
        strPc = Trim(cboPc.Text)
        strPe = Trim(cboPe.Text)

        'ADD 2008/10/21
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) '→飽和圧力に戻す
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe) '→飽和圧力に戻す

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPc, msngPc), "Off", strPc)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPe, msngPe), "Off", strPe)

        ' With mnuSelectModel checked the routine stops after the pressure redisplay. With
        ' mnuProtect unchecked, a zero intModuleCheck from RcRefModelChk ends it before the
        ' pressure checks and recalculation; with mnuProtect checked the combination check is
        ' skipped.
        If mnuSelectModel.Checked = False Then
            If mnuProtect.Checked = False Then
                gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, intModuleCheck)
                If intModuleCheck = 0 Then Exit Sub
            End If

            ' The last argument is the second character of gintInitFile's text form, as in each
            ' check call of this form; a value reading "312" passes "1".
            modChkPd(txtPc, txtTc, mnuProtect, strPc, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
            modChkPs(txtPe, txtTe, mnuProtect, strPe, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))

            ' The calculation reruns here only when gflgCalc holds -1, the Boolean True value.
            If gflgCalc = -1 Then cmdCalc_Change()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds cboRef from the tab-separated string returned by ZList_Refprop and selects the
    ''' first entry. It then repeats the refrigerant refresh of cboRef_SelectedIndexChanged_Event
    ''' inline. Empty pieces are skipped: "A" tab "B" tab splits into A, B and an empty piece,
    ''' giving two items.
    ''' </summary>
    Private Sub AddRefpropB()

        Dim StrTemp As String
        Dim strPcUnit, strPeUnit As String
        Dim intModuleCheck As Short
        Dim RefpropList() As String

        StrTemp = String.Empty
        Cursor.Current = Cursors.WaitCursor

        '--------------------------------------------------------------------
        mnuRefpropB.Checked = True

        '選択ボタンの比較
        cboRef.Items.Clear()
        RefpropList = gobjRefrigerant.ZList_Refprop().Split(Chr(9))

        'cboRefへの追加
        Dim i As Integer
        For i = 0 To RefpropList.Length - 1
            If RefpropList(i) = String.Empty Then
            Else
                cboRef.Items.Add(RefpropList(i))
            End If
        Next

        '圧力は全てのケースにおいて「Default」でスタートする
        If cboRef.Items.Count > 0 Then cboRef.SelectedIndex = 0
        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)
        strPcUnit = Trim(cboPc.Text)
        strPeUnit = Trim(cboPe.Text)

        'ADD 2008/10/21
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) '→飽和圧力に戻す
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe) '→飽和圧力に戻す

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)

        If mnuSelectModel.Checked = False Then
            If mnuProtect.Checked = False Then
                gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, intModuleCheck)
                If intModuleCheck = 0 Then Exit Sub
            End If
            modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
            modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))

            If gflgCalc = -1 Then cmdCalc_Change()
        End If

        '------------------------------------------------------------------

        Me.Refresh()

        'カーソルをもとに戻す
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Toggles the standard refrigerant list. If mnuRef is already checked, it is unchecked,
    ''' RefCboSetting resets cboRef for that state and mnuRefprop is enabled again. Otherwise cboRef
    ''' is filled from gobjRefrigerant.ZList, the first entry is selected and mnuRefprop is
    ''' disabled, so mnuRefprop cannot be chosen while mnuRef is checked.
    ''' </summary>
    Private Sub AddCboRef()

        '選択ボタンの比較
        'リテール、OEMの選択していない側がクリックされた場合には、選択された側をクリアする
        'cboRefにListをAdd,ArrangeはTrue

        Dim RefList() As String
        Dim strBuff As String

        frmSelectFalse()
        frmResultFalse()

        If mnuRef.Checked = True Then
            mnuRef.Checked = False
            RefCboSetting(cboRef, mnuRef.Checked)
            mnuRefprop.Enabled = True
            Exit Sub
        End If

        mnuRef.Checked = True

        cboRef.Items.Clear()
        ' ZList returns names separated by tab characters; empty pieces are dropped when adding.
        strBuff = gobjRefrigerant.ZList()

        RefList = strBuff.Split(Chr(9))

        'cboRefへの追加
        Dim i As Integer
        For i = 0 To RefList.Length - 1
            If RefList(i) = String.Empty Then
            Else
                cboRef.Items.Add(RefList(i))
            End If
        Next

        'デフォルト設定（R407C）
        cboRef.SelectedIndex = 0
        mnuRefprop.Enabled = False

    End Sub

    ''' <summary>
    ''' Switches the calculation objects to Refprop mode and rebuilds the refrigerant list. It sets
    ''' FlgRefprop on gobjRefrigerant, copies the version from gintRefpVer through gintRefpropVer,
    ''' sets gflgRefprop and swaps the menu states. It then refills cboRef from ZList, drops one
    ''' entry, colours the combo cyan and repeats the refrigerant refresh.
    ''' </summary>
    Private Sub AddRefprop()

        Dim RefpropList() As String
        Dim StrTemp, strPcUnit, strPeUnit As String
        Dim intModuleCheck As Short
        Dim strList As String

        StrTemp = String.Empty

        'UL,CEの値はバックアップをとる必要なし
        mnuRefprop.Checked = False

        'カーソルを砂時計にする
        Cursor.Current = Cursors.WaitCursor

        '-----------------------------------------------------------
        '↓Gobjectに確実に書き込んでいる
        'RefpropのFlagの設定
        With gobjRefrigerant
            ' Each of gobjRar1 to gobjRar5 receives the value read back from gobjRefrigerant, so
            ' all six objects hold the same flag; the version block below follows the same
            ' pattern.
            .FlgRefprop = True
            gobjRar1.FlgRefprop = .FlgRefprop
            gobjRar2.FlgRefprop = .FlgRefprop
            gobjRar3.FlgRefprop = .FlgRefprop
            gobjRar4.FlgRefprop = .FlgRefprop
            gobjRar5.FlgRefprop = .FlgRefprop
        End With

        'RefpropVerの設定
        With gobjRefrigerant
            gintRefpropVer = gintRefpVer
            .intRefpropVer = gintRefpropVer
            gobjRar1.intRefpropVer = .intRefpropVer
            gobjRar2.intRefpropVer = .intRefpropVer
            gobjRar3.intRefpropVer = .intRefpropVer
            gobjRar4.intRefpropVer = .intRefpropVer
            gobjRar5.intRefpropVer = .intRefpropVer
        End With

        gflgRefprop = True

        ' After this, mnuRef cannot be chosen and mnuRefpropB can.
        mnuRef.Enabled = False
        mnuRefpropB.Enabled = True

        mnuRefprop.Checked = True

        '選択ボタンの比較
        cboRef.Items.Clear()

        'gobjRefrigerantはif文中で宣言すると冷媒が表示されない
        'With文では上部で宣言してもOK !!
        With gobjRefrigerant
            strList = gobjRefrigerant.ZList()
            RefpropList = strList.Split(Chr(9))

            'cboRefへの追加
            Dim i As Integer
            For i = 0 To RefpropList.Length - 1
                If RefpropList(i) = String.Empty Then
                Else
                    cboRef.Items.Add(RefpropList(i))
                End If
            Next

            'デフォルトの冷媒にする
            cboRef.SelectedIndex = 0
        End With

        ' Removes the fifth entry after the first has been selected, so the list must hold at
        ' least five items. The selection stays on the first entry because it lies before the
        ' removed one.
        cboRef.Items.RemoveAt(4)

        '色の設定
        cboRef.BackColor = Color.Cyan

        ' When gblnFlgRetrieve is set, entry 208 of gstrMainWordFile is shown in a message box
        ' captioned RECIPW.
        If gblnFlgRetrieve = True Then
            MsgBox(modWordReading(gstrMainWordFile, 208), , "RECIPW")
        End If

        frmSelectFalse()
        frmResultFalse()
        frmTxtInitialize()

        mstrRef = Trim(cboRef.Text)
        strPcUnit = Trim(cboPc.Text)
        strPeUnit = Trim(cboPe.Text)

        'ADD 2008/10/21
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc) '→飽和圧力に戻す
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe) '→飽和圧力に戻す

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)

        If mnuSelectModel.Checked = False Then
            If mnuProtect.Checked = False Then
                gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, intModuleCheck)
                If intModuleCheck = 0 Then Exit Sub
            End If
            modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
            modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))

            If gflgCalc = -1 Then cmdCalc_Change()
        End If

        Me.Refresh()

        'カーソルをもとに戻す
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses the same reselect-and-restore pattern as ChangeCboRef for the series in mstrSeri.
    ''' Speed, cylinder count and load are saved and put back; pressures are not saved here.
    ''' </summary>
    Private Sub ChangeCboSeri()

        Dim StrTemp As String
        Dim intCyl, intLoad As Short
        Dim sngRpm As Single

        sngRpm = msngRpm
        intCyl = mintCyl
        intLoad = mintLoad

        StrTemp = mstrSeri

        Dim i As Integer

        'デフォルトのシリーズの選択
        For i = 0 To cboSeri.Items.Count - 1
            If cboSeri.Items(i).Equals(mstrSeri) Then
                mstrSeri = Trim(cboSeri.Text)
                cboSeri.SelectedIndex = i
                mstrSeri = StrTemp
                cboSeri_SelectedIndexChanged_Event()
                Exit For
            End If
        Next

        mstrSeri = StrTemp
        mintCyl = intCyl
        mintLoad = intLoad
        msngRpm = sngRpm

    End Sub

    ''' <summary>
    ''' Applies the series in cboSeri: it resets results and text boxes, then refills the cylinder
    ''' combo, taking mnuOldSeries into account, and the load combo. The model check uses the
    ''' cylinder count that ResinCylEntry returns as text when called with 1, not mintCyl. Val turns
    ''' that text into a number, so "4" gives 4 and a non-numeric reply gives 0. Unlike the
    ''' refrigerant event, only modChkPd and the speed check run here, not modChkPs.
    ''' </summary>
    Private Sub cboSeri_SelectedIndexChanged_Event()

        Dim Cyl, intModuleCheck, DxOc, intTempCyl As Short
        Dim StrTemp, TempSeri As String

        StrTemp = String.Empty
        TempSeri = Trim(cboSeri.Text)

        frmResultFalse()
        frmTxtInitialize()

        mstrSeri = TempSeri

        RecomCylCboSetting(cboCyl, mstrSeri, mnuOldSeries.Checked, mintCyl)
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)

        If mnuProtect.Checked = False Then
            gobjRar4.ResinCylEntry(TempSeri, 1, StrTemp)
            intTempCyl = CShort(Val(StrTemp))

            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, TempSeri, intTempCyl, intModuleCheck)
            If intModuleCheck = 0 Then Exit Sub

        End If

        modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1))
        modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, Mid(gintInitFile, 2, 1), 0)

        If gflgCalc = -1 Then cmdCalc_Change()

        ' When mnuGD2 is checked and frmGD2's _optType_1 option is on, the series is copied to the
        ' shared gstrSeri, except for HK, HT, SF and SFW.
        If frmGD2._optType_1.Checked And mnuGD2.Checked Then

            If mstrSeri <> "HK" And mstrSeri <> "HT" And mstrSeri <> "SF" And mstrSeri <> "SFW" Then
                gstrSeri = mstrSeri
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reselects the item whose text equals mintCyl as text, so 4 matches "4". It then runs the
    ''' cylinder event and restores cylinder count, load and speed.
    ''' </summary>
    Private Sub ChangeCboCyl()

        Dim intCyl, intLoad As Short
        Dim sngRpm As Single

        intCyl = mintCyl
        intLoad = mintLoad
        sngRpm = msngRpm

        Dim i As Integer

        For i = 0 To cboCyl.Items.Count - 1
            If cboCyl.Items(i).Equals(CStr(mintCyl)) Then
                ' This is an implicit String-to-Short conversion under Option Strict Off; the
                ' value is put back before the event call.
                mintCyl = cboCyl.Text
                cboCyl.SelectedIndex = i
                mintCyl = intCyl
                cboCyl_SelectedIndexChanged_Event()
                Exit For
            End If
        Next

        mintCyl = intCyl
        mintLoad = intLoad
        msngRpm = sngRpm

    End Sub

    ''' <summary>
    ''' The new count is tested before it is stored: if RcRefModelChk rejects it, mintCyl keeps its
    ''' old value and the load combo is not refilled. txtRpm is set back to black first, even when
    ''' the check fails.
    ''' </summary>
    Private Sub cboCyl_SelectedIndexChanged_Event()

        Dim Cyl, intModuleCheck As Short

        Cyl = CShort(cboCyl.Text)

        'UPDATE 02.05.22
        'VALID CHECK
        frmResultFalse()

        txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(vbBlack)


        If mnuProtect.Checked = False Then
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, Cyl, intModuleCheck)
            If intModuleCheck = 0 Then Exit Sub
        End If

        mintCyl = Cyl
        RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        ' mintLoad takes the load shown after RcLoadCboSetting refilled the combo, converted
        ' implicitly from its text.
        mintLoad = cboLoad.Text

        modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, Mid(gintInitFile, 2, 1), 0)

        If gflgCalc = -1 Then cmdCalc_Change()


    End Sub

    ''' <summary>
    ''' Reselects the load held in mintLoad, keeping it in a Single while matching. Only msngRpm is
    ''' restored afterwards, because the event sets mintLoad from the selected item, which equals
    ''' the saved value: 75 matches "75" and comes back as 75.
    ''' </summary>
    Private Sub ChangeCboLoad()

        Dim sngRpm As Single
        Dim sngLoad As Single

        sngRpm = msngRpm
        sngLoad = mintLoad

        Dim i As Integer

        For i = 0 To cboLoad.Items.Count - 1
            If cboLoad.Items(i).Equals(CStr(mintLoad)) Then
                mintLoad = CShort(CSng(cboLoad.Text))
                cboLoad.SelectedIndex = i
                mintLoad = sngLoad
                cboLoad_SelectedIndexChanged_Event()
                Exit For
            End If
        Next

        msngRpm = sngRpm

    End Sub

    Private Sub cboLoad_SelectedIndexChanged_Event()

        frmResultFalse()
        ' Val reads the leading number of the text, so "50" gives 50 and a non-numeric text gives
        ' 0.
        mintLoad = CShort(Val(cboLoad.Text))

        If gflgCalc = -1 Then cmdCalc_Change()

    End Sub

    ''' <summary>
    ''' Runs one compressor calculation for the current refrigerant, series and cylinder count,
    ''' writes the results to file and, unless the run ends early, shows them in the result labels.
    ''' </summary>
    Private Sub cmdCalc_Change()

        Dim intCalcTemp As Integer
        Dim intModuleCheck As Short
        Dim sngBuff, sngTm As Single
        Dim StrRT, StrKW, StrTm, StrPm, StrBuff As String

        StrBuff = String.Empty
        StrRT = String.Empty
        StrKW = String.Empty
        StrTm = String.Empty
        StrPm = String.Empty
        intModuleCheck = 0

        'カーソルを砂時計にする
        Cursor.Current = Cursors.WaitCursor

        '計算ルーチン
        frmResultFalse()

        'Reset module
        If mnuProtect.Checked = False Then
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intModuleCheck)
            If intModuleCheck = 0 Then Exit Sub
        End If

        If _mnuValve_1.Checked Then
            mflgBooster = 0
        Else
            mflgBooster = -1
        End If

        'ADD 2008/07/01 For Trial
        frmOilCoolerSetting()

        ' Order matters: frmReplaceArray prepares Inouts before gobjRar1.CompNidan computes from
        ' it, and frmReplaceValue runs afterwards on its outputs.
        frmReplaceArray()
        gobjRar1.CompNidan(Inouts)

        'Replace Output Values from Test
        frmReplaceValue()

        ' A fatal error flagged in gblnFlgFatalErr stops the run here, with the cursor restored
        ' and the result arrays untouched.
        If gblnFlgFatalErr = True Then
            'カーソルをもとに戻す
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        '計算条件の設定
        mintCalcCount = 1

        'Result Array Setting
        ReDim msngResult(1, 51)
        ' ReDim without Preserve discards earlier results; msngResult now has indices 0 to 1 by 0
        ' to 51, which is 104 elements, and msngResultmsg 2 by 2.
        ReDim msngResultmsg(1, 1)

        frmResultArraySetting(mintCalcCount)
        frmResultFileOut()

        ' When mflgTotalErr is 0 and mnuProtect is unchecked, the routine ends after the file
        ' output, so the result labels are not refilled and frmResultTrue is not called.
        If mflgTotalErr = 0 And Not mnuProtect.Checked Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        lblModelIndi.Text = mstrModel

        '冷却の場合
        lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)

        ' Each value is converted to the unit chosen in its unit combo, then formatted by
        ' RoundFormat in that unit.
        StrBuff = Trim(cboRT.Text) : StrKW = Trim(cboKW.Text) : StrTm = Trim(cboTm.Text) : StrPm = Trim(cboPm.Text)
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(StrBuff, msngRT), "Off", StrBuff)
        lblKwIndi.Text = gobjRar3.RoundFormat(modUnitChngPower_Indi(StrKW, msngKw), "Off", StrKW)
        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(StrTm, msngTm), "Off", StrTm)

        lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(StrPm, msngPm), "Off", StrPm)

        'ADD 09.01.13 Start
        Dim flgCheck As Short : Dim sngPm As Single
        ' A copy of msngPm is passed, so any change RcCompLimitChk makes to its argument does not
        ' reach msngPm.
        sngPm = msngPm
        gobjRar2.RcCompLimitChk("Pm", flgCheck, sngPm, mstrRef, mstrSeri, mintCyl, Mid(gintInitFile, 2, 1), 10000!)

        ' A flgCheck of 0 after the limit check turns lblPmIndi red; the other result labels keep
        ' their colour.
        If flgCheck = 0 Then
            lblPmIndi.ForeColor = System.Drawing.ColorTranslator.FromOle(vbRed)
        End If
        'ADD 09.01.13 End

        frmResultTrue()

        'マウスを通常の形に戻す
        Cursor.Current = Cursors.Default

    End Sub
#End Region

End Class
End Namespace
