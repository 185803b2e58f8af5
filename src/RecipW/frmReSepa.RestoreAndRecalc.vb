' Restores saved menu and flag state into this two-stage form, reapplies configured text colors,
' runs the separation calculation and refreshes the displayed values in the selected units.
' ProjectToControl copies globals into menu check marks and into their *Temp counterparts, while
' IntRetrieve replays menu click handlers so each saved selection takes effect. cmdCalcInitClick
' hands over to cmdCalc_Change, which checks both models, sets the booster flag, calls SepaNidan
' on gobjRar1 with Inouts, stores the results and fills the result labels. sTxtValChng redisplays
' the stored temperatures and derives pressures from them. ChangeCboRef reselects the refrigerant
' while keeping pressures, cylinders and loads as they were.
Imports ATLRar1071.Rar4
Imports ATLRar1071.Rar3
Imports CalroLio.Common.basUnit

Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCommon
Imports ATLRar1071.Rar1
Imports ATLRar1071.Rar2
Imports CalroLio.Common.basRECIPW
Imports CalroLio.Common.basBTS
Namespace RecipW
Partial Friend Class frmReSepa
    Inherits System.Windows.Forms.Form

#Region "changeColor"
    ''' <summary>
    ''' Each global color string is lowercased and compared with four names, so "Blue" and "BLUE"
    ''' both match; the globals must not be Nothing, because ToLower would then throw. Unmatched
    ''' values leave txtPc, txtTc, txtTe and txtPe unchanged, but txtSc, txtShm, txtSh and txtScm
    ''' fall back to green.
    ''' </summary>
    Private Sub changeColor()
        'テキストボックスの文字色セット
        If "blue".Equals(gstrFlgColorTxtPc.ToLower) = True Then
            txtPc.ForeColor = ColorTranslator.FromOle(vbBlue)  '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtPc.ToLower) = True Then
            txtPc.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtPc.ToLower) = True Then
            txtPc.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtPc.ToLower) = True Then
            txtPc.ForeColor = ColorTranslator.FromOle(vbRed)   '文字色:赤 
        End If

        ' Unlike txtPc, an unrecognized value here falls back to green instead of keeping the
        ' current color.
        If "blue".Equals(gstrFlgColorTxtSc.ToLower) = True Then
            txtSc.ForeColor = ColorTranslator.FromOle(vbBlue)  '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtSc.ToLower) = True Then
            txtSc.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtSc.ToLower) = True Then
            txtSc.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtSc.ToLower) = True Then
            txtSc.ForeColor = ColorTranslator.FromOle(vbRed)   '文字色:赤 
        Else
            txtSc.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        End If

        If "blue".Equals(gstrFlgColorTxtTc.ToLower) = True Then
            txtTc.ForeColor = ColorTranslator.FromOle(vbBlue)  '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtTc.ToLower) = True Then
            txtTc.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtTc.ToLower) = True Then
            txtTc.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtTc.ToLower) = True Then
            txtTc.ForeColor = ColorTranslator.FromOle(vbRed)   '文字色:赤 
        End If

        If "blue".Equals(gstrFlgColorTxtShm.ToLower) = True Then
            txtShm.ForeColor = ColorTranslator.FromOle(vbBlue) '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtShm.ToLower) = True Then
            txtShm.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtShm.ToLower) = True Then
            txtShm.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtShm.ToLower) = True Then
            txtShm.ForeColor = ColorTranslator.FromOle(vbRed)  '文字色:赤 
        Else
            txtShm.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        End If

        ' mnuSh is enabled only when the value is one of the four names; the green fallback leaves
        ' mnuSh as it is rather than disabling it.
        If "blue".Equals(gstrFlgColorTxtSh.ToLower) = True Then
            txtSh.ForeColor = ColorTranslator.FromOle(vbBlue)   '文字色:青 
            mnuSh.Enabled = True
        ElseIf "black".Equals(gstrFlgColorTxtSh.ToLower) = True Then
            txtSh.ForeColor = ColorTranslator.FromOle(vbBlack)  '文字色:黒
            mnuSh.Enabled = True
        ElseIf "green".Equals(gstrFlgColorTxtSh.ToLower) = True Then
            txtSh.ForeColor = ColorTranslator.FromOle(vbGreen)  '文字色:緑
            mnuSh.Enabled = True
        ElseIf "red".Equals(gstrFlgColorTxtSh.ToLower) = True Then
            txtSh.ForeColor = ColorTranslator.FromOle(vbRed)    '文字色:赤
            mnuSh.Enabled = True
        Else
            txtSh.ForeColor = ColorTranslator.FromOle(vbGreen)  '文字色:緑
        End If

        If "blue".Equals(gstrFlgColorTxtTe.ToLower) = True Then
            txtTe.ForeColor = ColorTranslator.FromOle(vbBlue)   '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtTe.ToLower) = True Then
            txtTe.ForeColor = ColorTranslator.FromOle(vbBlack)  '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtTe.ToLower) = True Then
            txtTe.ForeColor = ColorTranslator.FromOle(vbGreen)  '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtTe.ToLower) = True Then
            txtTe.ForeColor = ColorTranslator.FromOle(vbRed)    '文字色:赤 
        End If

        If "blue".Equals(gstrFlgColorTxtPe.ToLower) = True Then
            txtPe.ForeColor = ColorTranslator.FromOle(vbBlue)  '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtPe.ToLower) = True Then
            txtPe.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtPe.ToLower) = True Then
            txtPe.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtPe.ToLower) = True Then
            txtPe.ForeColor = ColorTranslator.FromOle(vbRed)   '文字色:赤 
        End If

        ' Same fallback rule as txtSc: any other string gives green.
        If "blue".Equals(gstrFlgColorTxtScm.ToLower) = True Then
            txtScm.ForeColor = ColorTranslator.FromOle(vbBlue) '文字色:青 
        ElseIf "black".Equals(gstrFlgColorTxtScm.ToLower) = True Then
            txtScm.ForeColor = ColorTranslator.FromOle(vbBlack) '文字色:黒 
        ElseIf "green".Equals(gstrFlgColorTxtScm.ToLower) = True Then
            txtScm.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        ElseIf "red".Equals(gstrFlgColorTxtScm.ToLower) = True Then
            txtScm.ForeColor = ColorTranslator.FromOle(vbRed)  '文字色:赤 
        Else
            txtScm.ForeColor = ColorTranslator.FromOle(vbGreen) '文字色:緑 
        End If
    End Sub
#End Region

#Region "IntRetrieve"
    ''' <summary>
    ''' Replays the saved selections through the real click handlers, so whatever each handler does
    ''' runs as if the user had clicked. A unit or oil cooler value outside 0 to 2 calls no handler.
    ''' </summary>
    Private Sub IntRetrieve()

        If gintRMnuUnit = 0 Then
            mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
        ElseIf gintRMnuUnit = 1 Then
            mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
        ElseIf gintRMnuUnit = 2 Then
            mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
        End If

        If gblnFlgmnuSh = True Then
            mnuSh.Enabled = True
        End If

        ' The item is cleared first and then its handler runs, so the handler always starts from
        ' the unchecked state, whatever the form showed before.
        If gblnFlgMnuProtect Then
            mnuProtect.Checked = False
            mnuProtect_Click(mnuProtect, New System.EventArgs())
        End If

        ' Reverse sense of the protect case: when the saved flag is False, the item is checked and
        ' then its handler runs.
        If gblnFlgRMnuIntCooler = False Then
            mnuIntCooler.Checked = True
            mnuIntCooler_Click(mnuIntCooler, New System.EventArgs())
        End If

        If gintFlgMnuOilCoolerType = 0 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_0, New System.EventArgs())
        ElseIf gintFlgMnuOilCoolerType = 1 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_1, New System.EventArgs())
        ElseIf gintFlgMnuOilCoolerType = 2 Then
            mnuOilCoolerType_Click(_mnuOilCoolerType_2, New System.EventArgs())
        End If

        ' gstrdetail carries the detail flag as the string "on" or "off" for code that reads it as
        ' text.
        If (gblnFlgMnuDetail = False) Then
            gstrdetail = "off"
        Else
            gstrdetail = "on"
        End If

    End Sub

#End Region


#Region "ProjectToControl"
    ''' <summary>
    ''' Pushes global flags into menu check marks and copies several globals into their *Temp
    ''' counterparts. Each grouped menu (valve, performance, oil cooler, unit) is cleared first and
    ''' then one item is checked, so a value outside the group's range leaves every item in it
    ''' unchecked.
    ''' </summary>
    Private Sub ProjectToControl()

        'メニュー関連
        mnuDropPress.Checked = gblnFlgMnuDropPress 'メニューチェック
        mnuGasCooler.Checked = gblnFlgMnuGasCooler 'メニューチェック
        mnuRTh.Checked = gblnFlgMnuRTh      'メニュー(弁効率)チェック
        mnuJHRf.Checked = gblnFlgMnuJHRf    'メニューチェック

        ' After these copies each *Temp global equals its counterpart, so the pair starts out in
        ' step.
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

        'バルブシート位置
        _mnuValve_0.Checked = False
        _mnuValve_1.Checked = False
        ' A value of 2, or any other value, leaves both valve items unchecked.
        If gintFlgMnuValve = 0 Then
            _mnuValve_0.Checked = True
        ElseIf gintFlgMnuValve = 1 Then
            _mnuValve_1.Checked = True
        ElseIf gintFlgMnuValve = 2 Then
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

        mnuEdition.Checked = gblnFlgMnuEdition 'メニューチェック
        mnuCbtn.Checked = gblnFlgMnuCbtn 'メニューチェック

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

        gblnFlgOptiPdTemp = gblnFlgOptiPd
        gstrTxtTpinchTemp = gstrTxtTpinch
        gstrTxtTaproTemp = gstrTxtTapro
        gstrTxtTWaterInTemp = gstrTxtTWaterIn
        gstrTWaterOutTemp = gstrTWaterOut

        '単位メニュー
        _mnuUnit_0.Checked = False
        _mnuUnit_1.Checked = False
        _mnuUnit_2.Checked = False
        ' Same clear-then-check pattern as the groups above; only 0, 1 and 2 select a unit item.
        If gintRMnuUnit = 0 Then
            _mnuUnit_0.Checked = True
        ElseIf gintRMnuUnit = 1 Then
            _mnuUnit_1.Checked = True
        ElseIf gintRMnuUnit = 2 Then
            _mnuUnit_2.Checked = True
        End If
        mnuUSIndi.Checked = gblnRMnuUSindi   '表示 米ｶﾞﾛ表示の取得
        mnuSideLoad.Checked = gblnFlgRMnuSL '片効き 

        mnuIntCooler.Checked = gblnFlgRMnuIntCooler
        mnuRef.Checked = gblnFlgRMnuRef 'メニュー冷凍機油-冷媒の推奨組み合わせ
        mnuRefprop.Checked = gblnFlgRMnuRefprop     'PROPREFを使う
        mnuRefpropB.Checked = gblnFlgRMnuRefpropB

        gblnfrmGD2Temp = gblnfrmGD2
        gblnfrmGusCoolerTemp = gblnfrmGusCooler
        gblnfrmOptionFactorTemp = gblnfrmOptionFactor
        gblnfrmRstrqTemp = gblnfrmRstrq
        gblnfrmShSettingTemp = gblnfrmShSetting

        mnuSh.Checked = gblnFlgmnuSh
    End Sub

#End Region

#Region "cmdCalcInitClick"
    ''' <summary>
    ''' Calculation entry point; all of the work is in cmdCalc_Change.
    ''' </summary>
    Private Sub cmdCalcInitClick()

        '計算ボタン押下時
        '計算実行
        cmdCalc_Change()

    End Sub
#End Region
#Region "-   コマンド関連   -"
    '*********************************************************
    '関数名  ：cmdCalc_Change()
    '機能    ：計算実行
    '作成日  ：06/02/13
    '*********************************************************

    Private Sub cmdCalc_Change()

        Dim msngGoraku As Single
        Dim iObj As ATLRar1071.Rar1

        Dim rc As Short
        Dim rcLimit As Short
        Dim strRT As String
        Dim strkW As String
        Dim strTm As String
        Dim strPm As String
        Dim strModelNameX As String
        Dim mflgKTM As Short

        strRT = ""
        strkW = ""
        strTm = ""
        strPm = ""
        strModelNameX = ""
        ' mflgKTM is fixed at 1 here, so the non-"Umyk" branch below always checks _mnuValve_1.
        mflgKTM = 1

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor    'ｶｰｿﾙを砂時計にする

        frmResultFalse()    'ここでResultのreadonly を解除
        '機種のチェック
        If mnuProtect.Checked = False Then
            ' The model check runs only while mnuProtect is unchecked: first the low-stage series
            ' and cylinders, then the high-stage ones. An rc of 0 from either call ends the
            ' calculation there.
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriL, mintCylL, rc)
            If rc = 0 Then Exit Sub
            gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeriH, mintCylH, rc)
            If rc = 0 Then Exit Sub
        End If
        _mnuValve_0.Enabled = True
        _mnuValve_1.Enabled = True
        ' Mid is 1-based, so this compares characters 16 to 19 of gstrEdition. On "Umyk" the
        ' edition flag becomes -1 and the valve checks are left as they are. Otherwise the flag is
        ' 0 and, because mflgKTM is 1, _mnuValve_1 is checked.
        If (Mid(gstrEdition, 16, 4) = "Umyk") Then
            gflgEditionIndi = -1
        Else
            gflgEditionIndi = 0
            If mflgKTM = 0 Then
                _mnuValve_0.Checked = True
            ElseIf mflgKTM = 1 Then
                _mnuValve_1.Checked = True
            End If
        End If

        'HS-HK用にbooster構造のフラグ
        mflgBooster = -1
        ' mflgBooster becomes 0 for high-stage series HS or HK. For other series it follows
        ' _mnuValve_1: checked gives 0, unchecked gives -1. For example, series "HX" with a
        ' non-"Umyk" edition has _mnuValve_1 checked, so the flag is 0.
        If (mstrSeriH = "HS" Or mstrSeriH = "HK") Then
            mflgBooster = 0
        Else

            If _mnuValve_1.Checked = True Then
                mflgBooster = 0 'Standardの場合
            ElseIf _mnuValve_1.Checked = False Then
                mflgBooster = -1
            End If

        End If

        ' The calculation works on Inouts. frmOilCoolerSetting and frmReplaceArray run before
        ' SepaNidan and frmReplaceValue runs after it, so changes to this sequence move data
        ' across the call boundary.
        frmOilCoolerSetting() '改造基数出力用
        frmReplaceArray()

        iObj = gobjRar1
        iObj.SepaNidan(Inouts)

        frmReplaceValue()

        ' A fatal error flag raised during the calculation stops here with the cursor restored; no
        ' results are stored and no labels change.
        If gblnFlgFatalErr = True Then
            System.Windows.Forms.Cursor.Current = Cursors.Default 'ｶｰｿﾙを元に戻す
            Exit Sub
        End If ':メモリ確保
        ' ReDim without Preserve discards earlier results. The bounds (1, 52) give indices 0 to 1
        ' by 0 to 52, which is 2 by 53 elements.
        mintCalcCount = 1
        ReDim msngResult(1, 52)
        ReDim msngResultmsg(1, 1)
        frmResultArraySetting(mintCalcCount) ':計算の為に、設定値のアレイへに格納

        frmResultFileOut() '値セットのためのファイル

        'その他処理
        '2012.01.30---------------------------------------
        If mflgTotalErr = 0 And mnuProtect.Checked = False Then
            System.Windows.Forms.Cursor.Current = Cursors.Default 'ｶｰｿﾙを元に戻す
            Exit Sub
        End If
        '----------------------------------------------------
        lblModelIndiL.Text = mstrModelL     'メインラベルに機種名

        lblModelIndiH.Text = mstrModelH

        lblOcIndiH.Text = modOcTyp(mflgDXOCH, mflgWOCH)     '油冷凍機用　OCタイプ表示
        lblOcIndiL.Text = modOcTyp(mflgDXOCL, mflgWOCL)     '油冷凍機用　OCタイプ表示

        ' The trimmed combo texts serve both as the conversion unit and as the format unit for the
        ' labels below.
        strRT = Trim(cboRT.Text)
        strkW = Trim(cboKW.Text)
        strTm = Trim(cboTm.Text)
        strPm = Trim(cboPm.Text)

        lblKwIndiL.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strkW, msngKwL), "Off", strkW)
        lblKwIndiH.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strkW, msngKwH), "Off", strkW)
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(strRT, msngRT), "Off", strRT)
        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(strTm, msngTm), "Off", strTm)
        lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPm, msngPm), "Off", strPm)

        'Pm Upper Limit Check
        msngGoraku = msngPm
        ' A copy of msngPm is passed to the limit check, together with the high-stage series and
        ' cylinder count. The Short argument is the second digit of gintInitFile: for example, 12
        ' becomes "12", then "2", then 2. rcLimit 0 marks the intermediate pressure label red.
        gobjRar2.RcCompLimitChk("Ps", rcLimit, msngGoraku, mstrRef, mstrSeriH, mintCylH, CShort(Mid(CStr(gintInitFile), 2, 1)), 10000)
        If rcLimit = 0 Then
            lblPmIndi.ForeColor = ColorTranslator.FromOle(vbRed)
        End If

        ' Results are marked as set only after every label has been filled; the early exits above
        ' skip this call.
        frmResultTrue() '値済

        System.Windows.Forms.Cursor.Current = Cursors.Default 'ｶｰｿﾙを元に戻す

    End Sub
#End Region

#Region "sTxtValChng"
    ''' <summary>
    ''' Redisplays the stored values in the global units. The condensing, evaporating and
    ''' intermediate pressures are recomputed from their temperatures with Zpres for the current
    ''' refrigerant, so msngPc, msngPe and msngPm are overwritten with those values.
    ''' </summary>
    Private Sub sTxtValChng()
        txtTc.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTc), "Off", gstrTempUnit)    '冷媒凝縮温度
        msngPc = gobjRefrigerant.Zpres(mstrRef, CSng(msngTc))
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPc), "Off", gstrPresUnit)    '凝縮圧力
        '
        txtTe.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTe), "Off", gstrTempUnit)    '冷媒蒸発温度
        msngPe = gobjRefrigerant.Zpres(mstrRef, CSng(msngTe))
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPe), "Off", gstrPresUnit)

        lblTmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(gstrTempUnit, msngTm), "Off", gstrTempUnit)    '中間温度
        msngPm = gobjRefrigerant.Zpres(mstrRef, CSng(msngTm))
        lblPmIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(gstrPresUnit, msngPm), "Off", gstrPresUnit)    '圧力のラベルにも

        ' Superheat and subcooling go through IndiUnitCh_dTemp, whereas the absolute temperatures
        ' above use IndiUnitCh_Temp.
        txtSh.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSh), "Off", gstrTempUnit)      '過熱度(sh)
        txtShm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngShm), "Off", gstrTempUnit)    '過熱度(sh)モーター
        txtSc.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngSc), "Off", gstrTempUnit)      '過冷却度(sc)
        txtScm.Text = gobjRar3.RoundFormat(IndiUnitCh_dTemp(gstrTempUnit, msngScm), "Off", gstrTempUnit)    '過冷却度(sc)モーター
        lblRTIndi.Text = gobjRar3.RoundFormat(IndiUnitCh_Heat(gstrCapaUnit, msngRT), "Off", gstrCapaUnit)
        lblKwIndiH.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(gstrPowerUnit, msngKwH), "Off", gstrPowerUnit)
        lblKwIndiL.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(gstrPowerUnit, msngKwL), "Off", gstrPowerUnit)

        ' Speeds are assigned without unit conversion or RoundFormat, so the text is the plain
        ' Single-to-String conversion.
        txtRpmH.Text = msngRpmH
        txtRpmL.Text = msngRpmL
    End Sub
#End Region


#Region "-   画面初期化   -"

#Region "cboRef 再設定"
    '*********************************************************
    '関数名  ：ChangeCboRef()
    '機能    ：冷媒情報変更
    '作成日  ：08/04/08
    '*********************************************************

    Private Sub ChangeCboRef()
        ' Saves the refrigerant, pressures, cylinders and loads, because the refrigerant change
        ' routine below may alter them. All of these are put back afterwards.
        Dim oldRef As String
        Dim oldPc As Single
        Dim oldPe As Single
        Dim oldCylH As Short
        Dim oldCylL As Short
        Dim oldLoadH As Short
        Dim oldLoadL As Short
        Dim i As Integer

        oldRef = mstrRef
        ' oldPc and oldPe keep the saved pressures exactly for the restore below.
        oldPc = msngPc
        oldPe = msngPe
        oldCylH = mintCylH
        oldLoadH = mintLoadH
        oldCylL = mintCylL
        oldLoadL = mintLoadL

        '現在のコンテンツと認定冷媒を合わせる　ex-R507,EXP R134a dmandで生じる不具合に対応
        For i = 0 To cboRef.Items.Count - 1
            ' Only an item equal to mstrRef is selected. If none matches, no selection or change
            ' routine runs, but the saved values are still restored and the pressures redisplayed.
            If cboRef.Items(i).Equals(mstrRef) = True Then
                ' Setting SelectedIndex can raise the combo's SelectedIndexChanged event while
                ' mstrRef holds the combo text. mstrRef is reset to the saved refrigerant before
                ' the change routine is called explicitly.
                mstrRef = Trim(cboRef.Text)
                cboRef.SelectedIndex = i
                mstrRef = oldRef
                cboRef_SelectedIndexChanged_Event()
                Exit For
            End If
        Next i

        ' Restoring after the change routine undoes whatever it did to these seven fields.
        ' Temperatures are not saved, so changes to them remain.
        mstrRef = oldRef
        msngPc = oldPc
        msngPe = oldPe
        mintCylH = oldCylH
        mintLoadH = oldLoadH
        mintCylL = oldCylL
        mintLoadL = oldLoadL

        ' The pressures are formatted in the units shown in cboPc and cboPe, not in gstrPresUnit
        ' as sTxtValChng uses.
        txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(Trim(cboPc.Text), msngPc), "Off", Trim(cboPc.Text)) '凝縮圧力
        txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(Trim(cboPe.Text), msngPe), "Off", Trim(cboPe.Text)) '蒸発圧力
    End Sub

#End Region

#End Region
End Class
End Namespace
