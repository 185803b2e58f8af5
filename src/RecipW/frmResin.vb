' Drives the resin compressor form's model selection and its unit and selection combo boxes. The
' first select button walks every series and cylinder count reported by gobjRar4. For each, it
' solves for the speed at which gobjRar1.tandan's capacity meets the required capacity, checks the
' result against the gobjRar2 limits and lists passing models in cboSelectModel. Picking a listed
' entry parses it back into series, cylinders and speed and runs cmdCalc. Unit combos only
' reformat stored base-unit fields such as msngPc, msngRT or msngKw for display. mstrSeri and
' mintCyl are shared module state and are reset to "Select" and 0 after each sweep or pick.
Imports CalroLio.Common.basUnit
Imports CalroLio.Common.basGlobal

Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    Public WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _fraLine_0 As System.Windows.Forms.GroupBox
    Public WithEvents _mnuPerformance_4 As System.Windows.Forms.ToolStripMenuItem

#Region "COMMAND切換"
    ''' <summary>
    ''' Index 0 runs the model search and fills the candidate list; index 1 switches from the
    ''' selection frame to the compressor frame using the series, cylinder and speed already in the
    ''' combos.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnSelect_0.Click, _btnSelect_1.Click
        Dim Index As Short = 0
        If eventSender Is _btnSelect_0 Then
            Index = 0
        ElseIf eventSender Is _btnSelect_1 Then
            Index = 1
        End If

        Dim intCylCnt As Short
        Dim intCylNum, intSelFlg, intSeriCnt, intStart As Short
        Dim sngRpm, sngGapRT, sngGapRT2, sngGapRT3, sngGapRpm1, sngGapRpm2 As Single
        Dim strGuide As String = String.Empty
        ' Any runtime error in the search jumps to the shared exit block, so the cursor is
        ' restored and whatever count has been reached so far is shown.
        On Error GoTo Exit_Renamed
        Dim strSelModelData, strRequiredRT, strAns As String
        Dim bytRet As Short
        Dim aryStr() As String
        Dim sngTdmin As Single
        Dim intCycle As Short
        Dim tlngRet As Short '樹脂コンプチェック結果

        intStart = Index

        Select Case intStart
            Case 0
                '運転条件チェック
                If cboRequiredRT.Text = "" Then cboRequiredRT.Text = "0"

                strRequiredRT = Trim(cboRequiredRT.Text)
                sngGapRT = CalcUnitCh_Heat(strRequiredRT, CSng(txtRequiredRT.Text))
                ' The required capacity is converted from its display unit to the base unit first,
                ' so the zero-or-negative test is unit independent.
                If sngGapRT <= 0 Then 'RT所要能力
                    ' In retrieve mode a message is shown and the shared exit block runs;
                    ' otherwise the field is reset to "0" and the handler returns before the wait
                    ' cursor is set.
                    If gblnFlgRetrieve Then
                        strAns = RECIPW.modWordReading(gstrMainWordFile, 258)
                        MsgBox(strAns, , "RECIPW")
                        GoTo Exit_Renamed
                    Else
                        '2014/01/22  OBDELOR-S 一覧機能追加
                        '抽出処理以外(新規作成、レシプCONTROLSに取り込み処理)では0を入力し処理中止する
                        txtRequiredRT.Focus()
                        txtRequiredRT.Text = "0"
                        Exit Sub
                    End If
                End If

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' The old-series menu switches the series table that ResinSeriesEntry reads: -1
                ' when checked, 0 otherwise.
                If mnuOldSeries.Checked = True Then
                    intSelFlg = -1
                Else
                    intSelFlg = 0
                End If

                ' Every candidate is evaluated at a load of 100, which is also shown in cboLoad.
                mintLoad = 100
                cboLoad.Text = Str$(mintLoad) 'RC200

                'Rar4.cls項目No.001（機種選定）
                Call gobjRar4.ResinSeriesEntry(intSelFlg, 0, strGuide, gstrEdition)
                ' Calling ResinSeriesEntry with index 0 returns the series count in strGuide;
                ' indexes 1 to that count then return each series name in turn. ResinCylEntry
                ' follows the same pattern for cylinder counts.
                intSeriCnt = CShort(Val(strGuide))
                mintCalcCount = 0

                cboSelectModel.Items.Clear()

                For i As Short = 1 To intSeriCnt
                    'シリーズセット

                    Call gobjRar4.ResinSeriesEntry(intSelFlg, i, strGuide, gstrEdition)
                    mstrSeri = strGuide
                    '2014/02/27 リソース対応
                    Call frmflgBoosterSetting()
                    Call frmflgOilCoolerSetting()

                    'Rar4.cls項目No.002（使用台数）
                    Call gobjRar4.ResinCylEntry(mstrSeri, 0, strGuide)
                    intCylCnt = CShort(Val(strGuide))

                    For intCylNum = 1 To intCylCnt
                        'Rar4.cls項目No.002（使用台数）
                        Call gobjRar4.ResinCylEntry(mstrSeri, intCylNum, strGuide)
                        mintCyl = CShort(Val(strGuide))
                        ' With the protect menu unchecked, a refrigerant and series combination
                        ' rejected by RcRefModelChk, or series HK with 12 cylinders, jumps to
                        ' skip. That leaves the inner loop, so the remaining cylinder counts of
                        ' that series are not tried either.
                        If Not mnuProtect.Checked Then
                            'レシプシリーズリミットチェック

                            Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, bytRet)

                            If bytRet = 0 Then
                                GoTo skip
                            End If
                            If mstrSeri = "HK" And mintCyl = 12 Then
                                GoTo skip
                            End If
                        End If


                        'Ver.01.05 1000ｒｐｍ仮置きからスタート
                        sngGapRpm1 = 1000
                        sngGapRpm2 = 1500
                        msngRpm = sngGapRpm2
                        Call frmReplaceArray()
                        Call gobjRar1.tandan(Inouts)
                        Call frmReplaceValue()

                        ' sngGapRT3 is the capacity surplus at the 1500 speed; sngGapRT2 below is
                        ' the surplus at the latest estimate.
                        sngGapRT3 = msngRT - sngGapRT

                        intCycle = 1

                        Do '2014/04/02 レシプ計算追加
                            'MYCOMﾃﾞﾚｸﾄ 2010/07/09
                            '2回目計算
                            msngRpm = sngGapRpm1
                            Call frmReplaceArray()
                            Call gobjRar1.tandan(Inouts)
                            Call frmReplaceValue()
                            sngGapRT2 = msngRT - sngGapRT

                            'アイテレーション計算（2回目結果をもとに1回目のフロー部供与
                            sngRpm = sngGapRpm1
                            ' Secant step toward zero surplus. Example: a surplus of -10 at 1000
                            ' and +10 at 1500 gives (1500*-10 - 1000*10)/(-10-10) = 1250.
                            sngGapRpm1 = (sngGapRpm2 * sngGapRT2 - sngGapRpm1 * sngGapRT3) / (sngGapRT2 - sngGapRT3)

                            ' Equal surpluses at both speeds end the whole search at the exit
                            ' block, not just this model.
                            If sngGapRT2 - sngGapRT3 = 0 Then GoTo Exit_Renamed

                            ' Stops when the new estimate moves by no more than 0.01 percent of
                            ' itself. msngRpm then still holds the last evaluated speed, which
                            ' lies within that tolerance of the estimate.
                            If Math.Abs(sngGapRpm1 - sngRpm) <= Math.Abs(0.0001 * sngGapRpm1) Then Exit Do

                            ' The latest pair becomes the older pair for the next secant step.
                            sngGapRpm2 = sngRpm
                            sngGapRT3 = sngGapRT2

                            intCycle = intCycle + 1
                        Loop While intCycle <= 50
                        'Rpm結果

                        '樹脂コンプ用
                        tlngRet = (-1) 'チェック用フラグ
                        ' Each limit check leaves tlngRet at -1 on pass; the first one that sets
                        ' it to 0 jumps to end_check, and the remaining checks are skipped. The
                        ' limit type passes the second digit of gintInitFile as a number. With the
                        ' protect menu checked, no check runs and tlngRet stays -1.
                        If Not mnuProtect.Checked Then
                            Call gobjRar2.RcCompLimitChk("Rpm", tlngRet, msngRpm, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!) 'ﾘﾐｯﾄ判定追加
                            'Rpm上限下限チェック追加
                            If tlngRet = 0 Then GoTo end_check

                            'S_RANK_OEM
                            Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, tlngRet)
                            If tlngRet = 0 Then GoTo end_check

                            'Ps ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("Ps", tlngRet, msngPs, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!)
                            If tlngRet = 0 Then GoTo end_check

                            'Pd ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("Pd", tlngRet, msngPd, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!)
                            If tlngRet = 0 Then GoTo end_check

                            'Pd-Ps ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("Pd-Ps", tlngRet, (msngPd - msngPs), mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!)
                            If tlngRet = 0 Then GoTo end_check

                            'Pd/Ps ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("Pd/Ps", tlngRet, (msngPd / msngPs), mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!)
                            If tlngRet = 0 Then GoTo end_check

                            'TD ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("Td", tlngRet, msngTd, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!)
                            If tlngRet = 0 Then GoTo end_check

                            'TC下限
                            sngTdmin = gobjRefrigerant.Ztemp(mstrRef, msngPd)
                            ' For the minimum discharge temperature, the limit argument is the
                            ' refrigerant temperature derived from Ztemp at msngPd, not the fixed
                            ' 10000 used by the other checks.
                            Call gobjRar2.RcCompLimitChk("Tdmin", tlngRet, msngTd, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), sngTdmin)
                            If tlngRet = 0 Then GoTo end_check

                            'kW ﾘﾐｯﾄチェック
                            Call gobjRar2.RcCompLimitChk("KwBelt", tlngRet, msngKw, mstrRef, mstrSeri, mintCyl, CShort(Mid$(CStr(gintInitFile), 2, 1)), 10000.0!) 'kW_belt
                            If tlngRet = 0 Then GoTo end_check
                        End If

' A model is listed only if it passed every check and the loop exited before its 50th pass; a
' search that converges on pass 50 or never converges leaves intCycle at 50 or 51.
end_check:
                        'リミットoK,Rpmoverの場合候補へ表示

                        If intCycle < 50 And tlngRet = -1 Then
                            mintCalcCount = mintCalcCount + 1
                            '機種資料を候補として表示

                            aryStr = New String() {Trim(Str(mintCyl)), " ", Trim(mstrSeri), " x ", Trim(Str((Int(msngRpm / 10.0# + 0.9)) * 10)), " min-1"}
                            strSelModelData = String.Concat(aryStr)
                            cboSelectModel.Items.Add((strSelModelData))
                        End If

                    Next intCylNum
skip:
                Next i

                GoTo Exit_Renamed

' Reached after a normal sweep, from On Error, from the equal-surplus case and from the
' retrieve-mode message. mintCalcCount decides whether the "no match" text or the count text is
' shown.
Exit_Renamed:

                If mintCalcCount = 0 Then
                    '該当なし

                    cboSelectModel.Text = RECIPW.modWordReading(gstrMainWordFile, 91)
                    lblSelectModel.Enabled = True
                    txtRequiredRT.Focus()
                Else
                    lblSelectModel.Enabled = True
                    cboSelectModel.Text = Str(mintCalcCount) &
                        RECIPW.modWordReading(gstrMainWordFile, 92) '機種候補

                End If
                cboSelectModel.Enabled = True
                ' "Select" and 0 are the sentinels that cboSelectModel_SelectedIndexChanged tests
                ' before using mstrSeri and mintCyl.
                mstrSeri = "Select"
                mintCyl = 0

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            Case 1
                '機種選定から計算
                fraSelect.Visible = False
                fraComp.Visible = True

                mstrSeri = Trim(cboSeri.Text)
                mintCyl = CShort(CSng(cboCyl.Text))
                msngRpm = txtRpm.Text

                ' Boolean True converts to -1, which is the value cboLoad_SelectedIndexChanged
                ' compares gflgCalc against to decide on automatic recalculation.
                gflgCalc = CShort(mnuCbtn.Checked)
                mnuCbtn.Enabled = True
                mnuCalc.Enabled = True
                mnuSelectModel.Checked = False

            Case Else
        End Select

    End Sub
#End Region
#Region "COMBO切換"

    ''' <summary>
    ''' Changing the cylinder count clears the results, reloads the load choices valid for the
    ''' refrigerant, series and cylinder count, and takes the load from whatever RcLoadCboSetting
    ''' leaves in cboLoad.
    ''' </summary>
    Private Sub cboCyl_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCyl.SelectedIndexChanged

        'シリンダ数変更時 2014/01/27


        Dim CboNumber As Short
        CboNumber = CShort(cboCyl.Text)

        ' Returns early when the combo text matches mintCyl, so programmatic writes of the same
        ' value trigger no reload.
        If mintCyl = CboNumber Then Exit Sub 'Cylとフォームに格納されている変数が同じ時、以下の処理を実行しない
        Call frmResultFalse()
        ' OLE color 0 is black, restoring the speed text to its normal color after a result is
        ' cleared.
        txtRpm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0S)

        mintCyl = CboNumber

        Call RECIPW.RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)

        mintLoad = CShort(cboLoad.Text)
        Call frmRefCompErrcheck()
    End Sub

    Private Sub cboCyl_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCyl.KeyPress

        ' modClickErr may set KeyAscii to 0; the character is then suppressed by marking the event
        ' handled. The other KeyPress handlers below use the same filter.
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboGCout_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGCout.SelectedIndexChanged

        Dim strUnit As String = Trim(cboGCout.Text)

        ' gsngGcOut stays in the base unit; only the displayed text is converted to the selected
        ' unit and rounded.
        txtGCOut.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strUnit, gsngGcOut), "Off", strUnit)

    End Sub

    Private Sub cboKW_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKW.SelectedIndexChanged

        Dim strUnit As String = Trim(cboKW.Text)
        ' Display-only conversion of msngKw; the stored power is not changed.
        lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strUnit, msngKw), "Off", strUnit)

    End Sub

    Private Sub cboKW_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboKW.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboLoad_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoad.SelectedIndexChanged

        '負荷率変

        If mintLoad = CSng(cboLoad.Text) Then Exit Sub
        Call frmResultFalse()
        'cboLoadcomboの値とint変数が違うとき
        mintLoad = CShort(cboLoad.Text)
        'フラグがTrueなら計算
        If gflgCalc = -1 Then Call cmdCalc_Click(cmdCalc, New System.EventArgs())

    End Sub

    Private Sub cboLoad_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboLoad.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub

    Private Sub cboPc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPc.SelectedIndexChanged

        'Pc_cobo温度単位

        Dim strUnit As String = Trim(cboPc.Text)
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strUnit, msngPc), "Off", strUnit)

    End Sub

    Private Sub cboPc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPc.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Leaving the combo re-renders txtPc from msngPc in the combo's unit, replacing any hand-typed
    ''' text.
    ''' </summary>
    Private Sub cboPc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPc.Leave

        '管理用 2014/01/22
        cboPc_SelectedIndexChanged(cboPc, New System.EventArgs())

    End Sub

    Private Sub cboPe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPe.SelectedIndexChanged

        'Pe_cobo温度単位

        Dim strUnit As String = Trim(cboPe.Text)
        ' Display-only conversion of msngPe into the selected pressure unit.
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strUnit, msngPe), "Off", strUnit)

    End Sub

    Private Sub cboPe_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboPe.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub

    Private Sub cboRef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRef.SelectedIndexChanged

        'Ref_chenge

        Dim strPc_Unit As String
        Dim strPe_Unit As String

        '追加 2014/02/19
        If gblnFlgRetrieve = False Then Exit Sub

        If mstrRef = Trim(cboRef.Text) Then Exit Sub

        ' The selection frame, results and text fields are cleared before mstrRef changes, because
        ' the old results belong to the previous refrigerant.
        Call fraSelectFalse()
        Call frmResultFalse()
        '前チェックinit初期化
        Call frmTxtInitialize()
        mstrRef = Trim(cboRef.Text)
        strPc_Unit = Trim(cboPc.Text)
        strPe_Unit = Trim(cboPe.Text)

        ' Pressures are recomputed from the stored temperatures msngTc and msngTe for the new
        ' refrigerant, then shown in the units already selected.
        msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
        msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)

        'コンボとテキストボックスの単位変更=----------------------------------

        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPc_Unit, msngPc), "Off", strPc_Unit)
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPe_Unit, msngPe), "Off", strPe_Unit)

        ' Load choices depend on the refrigerant, so they are reloaded for the current series and
        ' cylinder count.
        mintCyl = CShort(cboCyl.Text)
        Call RECIPW.RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
        mintLoad = CShort(cboLoad.Text)
        Call frmRefCompErrcheck()

    End Sub

    Private Sub cboRef_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRef.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboRequiredRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRequiredRT.SelectedIndexChanged

        ' cboRT still holds the unit the required capacity is displayed in, so it must be read
        ' before cboRT.Text is overwritten at the end. The value is converted from that unit to
        ' base and then into the newly chosen one.
        Dim sngRequiredRT As Single
        Dim strRequiredUnit As String = Trim(cboRequiredRT.Text)
        Dim strUnit As String = Trim(cboRT.Text)
        'コンボとテキストボックスの単位変更=----------------------------------

        sngRequiredRT = CalcUnitCh_Heat(strUnit, CSng(txtRequiredRT.Text))
        txtRequiredRT.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRequiredUnit, sngRequiredRT), "Off", strRequiredUnit)
        cboRT.Text = strRequiredUnit

        ' The computed capacity msngRT is redisplayed in the same unit so both figures stay
        ' comparable.
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRequiredUnit, msngRT), "Off", strRequiredUnit)

    End Sub

    Private Sub cboRequiredRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRequiredRT.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRT.SelectedIndexChanged

        Dim sngRT As Single
        Dim strUnit As String = Trim(cboRT.Text)
        Dim strRequiredUnit As String

        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strUnit, msngRT), "Off", strUnit)

        '===================================================================
        '2006/07/12
        '機能追加
        '修正箇所：計算結果t表示
        '===================================================================

        '所要能力を追加 2014/02/27
        If txtRequiredRT.Text = "" Then txtRequiredRT.Text = "0"
        strRequiredUnit = Trim(cboRequiredRT.Text)
        ' Mirror of cboRequiredRT_SelectedIndexChanged: the value is read in cboRequiredRT's unit
        ' and rewritten in cboRT's unit, after which the two unit combos are synchronized.
        sngRT = CalcUnitCh_Heat(strRequiredUnit, CSng(txtRequiredRT.Text))
        txtRequiredRT.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strUnit, sngRT), "Off", strUnit)


        'コンボボックス 2014/02/19
        cboRequiredRT.Text = strUnit
    End Sub

    Private Sub cboRT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRT.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cboSc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSc.SelectedIndexChanged

        'sc_cobo温度単位

        Dim strUnit As String = Trim(cboSc.Text)
        ' msngSc is a temperature difference, so the difference conversion is used rather than the
        ' absolute temperature one.
        txtSc.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(strUnit, msngSc), "Off", strUnit)

    End Sub
    Private Sub cboSc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSc.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub
    Private Sub cboSelectModel_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged

        Dim intCylCnt As Short
        Dim strSelect As String = ""

        ' The list is parsed only when the last search found candidates; with none, the combo
        ' holds the "no match" text instead.
        If mintCalcCount > 0 Then
            '2014/01/22 OBDELOR-S 一覧部
            strSelect = cboSelectModel.Text
            'モデル選択のStringをSeri,Cylに代入
            Call RECIPW.modSelModelString(strSelect, mstrSeri, mintCyl, msngRpm)
            If mstrSeri = "Select" Or mintCyl = 0 Then Exit Sub

            cboSeri.Text = mstrSeri
            ' The cylinder and load combos are rebuilt for the picked series before their text is
            ' set, so the values come from valid choices; load is forced to 100 to match the
            ' search conditions.
            Call RECIPW.ResinCylCboSetting(cboCyl, mstrSeri, intCylCnt)
            cboCyl.Text = Str(mintCyl)
            Call RECIPW.RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
            cboLoad.Text = "100"

            txtRpm.Text = Str$(msngRpm)

            ' Runs the full calculation for the picked model, then restores the sentinels so later
            ' events see no pending selection.
            Call cmdCalc_Click(cmdCalc, New System.EventArgs())
            mstrSeri = "Select"
            mintCyl = 0

        End If

    End Sub

    Private Sub cboSelectModel_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSelectModel.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        Call RECIPW.modClickErr(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If


    End Sub

#End Region

End Class
End Namespace
