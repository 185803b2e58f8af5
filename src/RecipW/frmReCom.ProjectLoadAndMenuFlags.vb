' Loads the current project's data into the form when the global area equals the literal compared
' here, shows its result indicators, and writes the form's state back out to shared globals and
' module fields. frmReComMsngLoad resets the global project identity unless that area is set, then
' fetches the stored record for gstrProjectId and fills the combo boxes. frmReComCalc shows
' results only under that same condition. ControlToProject runs the other way, copying menu
' checks, pending dialog values held in the *Temp globals, input texts and text-box colours into
' the globals and module fields.
Option Strict Off
Option Explicit On

Imports CalroLio.RecipW.basRECIPW
Imports CalroLio.Common.basGlobal
Imports CalroLio.Common.basCalcMsgProc

Imports CalroLio.Project

Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form

	
	
    Private Sub frmReComMsngLoad()

        Dim strArray() As String = Nothing
        Dim bln As Boolean

        '咲き同じ機能で使用している変数をクリア
        If Not gstrArea Is Nothing Then
            ' When gstrArea is Nothing this block is skipped, so whatever project id, user,
            ' company and project names were set earlier stay in place.
            bln = Not gstrArea.Equals("レシプロ単機二段")
            If bln Then
                gstrProjectId = vbNullString
                gstrUserName = "Default User"
                gstrCompanyName = "Default Company"
                gstrProjectName = "Default Project"
                gstrArea = vbNullString
            End If
        End If

        'レシプロ計算の２次計算データが更新されていた場合
        bln = (Not gstrProjectId Is vbNullString) And gstrArea = "レシプロ単機二段"
        If bln Then
            '全検索（１件のプロジェクトIDに関する）
            strArray = basProjectFile.GetProject(gstrProjectId)

            ' If GetProject finds nothing, a message is shown and the combo boxes keep their
            ' current contents.
            bln = (strArray Is Nothing)
            If bln Then
                Call CalroLio.Common.basWord.MsgDRAVIDOR(15)
            Else

                ' The combo boxes below are filled from mstrRef, mstrSeri, mintCyl and mintLoad
                ' after this call, so this call has to run first for them to show the loaded
                ' project.
                Call ProjectToRecipw(strArray)

                'テキスト、コンボボックスに反映
                cboRef.Text = mstrRef

                cboSeri.Text = mstrSeri

                cboCyl.Text = CStr(mintCyl)
                cboLoad.Text = CStr(mintLoad)


            End If
        End If
    End Sub
	
	
	
	Private Sub frmReComCalc()
		
        Dim strTCHr As String = String.Empty
        Dim strTCKw As String

        strTCKw = String.Empty

        If Not gstrProjectId Is vbNullString And gstrArea = "レシプロ単機二段" Then
            ' Results are shown only when a model name exists and both msngRT and msngKw are
            ' nonzero; otherwise the indicator labels are left untouched.
            If Not mstrModel Is vbNullString And Not msngRT = 0 And Not msngKw = 0 Then

                Call frmResultTrue()

                lblModelIndi.Text = mstrModel

                lblOcIndi.Text = modOcTyp(mflgDXOC, mflgWOC)

                ' The trimmed unit text is used twice: once to convert the value into that unit
                ' and once as the third argument to RoundFormat.
                strTCHr = Trim(cboRT.Text)
                strTCKw = Trim(cboKW.Text)

                lblRTIndi.Text = gobjRar3.RoundFormat(CalroLio.Common.basUnit.IndiUnitCh_Heat(strTCHr, msngRT), "Off", strTCHr)
                lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(strTCKw, msngKw), "Off", strTCKw)


            End If
        End If

	End Sub
	
	
    Private Sub ControlToProject()

        '--合わせる--

        ''ドロップダウンメニュー用
        gblnFlgMnuDropPress = mnuDropPress.Checked      'ダイアログ （前回起動時の状態）
        gblnFlgMnuGasCooler = mnuGasCooler.Checked      'ダイアログ （前回起動時の状態）
        gblnFlgMnuRTh = mnuRTh.Checked                  'ダイアログ （前回起動時の状態）
        gblnFlgMnuJHRf = mnuJHRf.Checked                'ダイアログ （前回起動時の状態）
        gblnFlgMnuGD2 = mnuGD2.Checked                  'ダイアログ （前回起動時の状態）

        ' Each *Temp global holds a value set elsewhere and is committed to its persistent global
        ' here.
        gintFlgOptType = gintFlgOptTypeTemp
        gstrFlgFlyWheel = gstrFlgFlyWheelTemp
        gsngFlgTxtTtlDeg = gsngFlgTxtTtlDegTemp
        gintFlgSclShPc = gintFlgSclShPcTemp

        gblnFlgMnuDetail = gblnFlgMnuDetailTemp

        '計算メニュー用
        gblnFlgMnuProtect = mnuProtect.Checked
        gblnFlgMnuEv = mnuEv.Checked
        gblnFlgMnuCoeff = mnuCoeff.Checked
        gstrFlgTxtEvF = gstrFlgTxtEvFTemp
        gstrTxtBKWF = gstrTxtBKWFTemp

        gblnFlgMnuOldSeries = mnuOldSeries.Checked


        ''バルブメニュー用
        If _mnuValve_0.Checked = True Then
            gintFlgMnuValve = 0
        ElseIf _mnuValve_1.Checked = True Then
            gintFlgMnuValve = 1
        End If


        ' The checked item's index, 0 to 4, is stored.
        If _mnuPerformance_0.Checked = True Then
            gintFlgMnuPerformance = 0
        ElseIf _mnuPerformance_1.Checked = True Then
            gintFlgMnuPerformance = 1
        ElseIf _mnuPerformance_2.Checked = True Then
            gintFlgMnuPerformance = 2
        ElseIf _mnuPerformance_3.Checked = True Then
            gintFlgMnuPerformance = 3
        ElseIf _mnuPerformance_4.Checked = True Then
            gintFlgMnuPerformance = 4
        End If


        '編集メニュー用
        gblnFlgMnuEdition = mnuEdition.Checked

        'Control With Button Check用
        gblnFlgMnuCbtn = mnuCbtn.Checked


        '油クーラタイプ
        If _mnuOilCoolerType_0.Checked = True Then
            gintFlgMnuOilCoolerType = 0
        ElseIf _mnuOilCoolerType_1.Checked = True Then
            gintFlgMnuOilCoolerType = 1
        ElseIf _mnuOilCoolerType_2.Checked = True Then
            gintFlgMnuOilCoolerType = 2
        End If


        gblnFlgOptiPd = gblnFlgOptiPdTemp

        gstrTxtTpinch = gstrTxtTpinchTemp
        gstrTxtTapro = gstrTxtTaproTemp
        gstrTxtTWaterIn = gstrTxtTWaterInTemp
        gstrTWaterOut = gstrTWaterOutTemp


        '単位系メニュー用
        If _mnuUnit_0.Checked = True Then
            gintRMnuUnit = 0
        ElseIf _mnuUnit_1.Checked = True Then
            gintRMnuUnit = 1
        ElseIf _mnuUnit_2.Checked = True Then
            gintRMnuUnit = 2
        End If


        gblnRMnuUSindi = mnuUSIndi.Checked


        gblnFlgRMnuSL = mnuSideLoad.Checked

        gblnFlgRMnuIntCooler = mnuIntCooler.Checked
        gblnFlgRMnuRef = mnuRef.Checked
        gblnFlgRMnuRefprop = mnuRefprop.Checked
        gblnFlgRMnuRefpropB = mnuRefpropB.Checked


        gblnfrmGD2 = gblnfrmGD2Temp
        gblnfrmGusCooler = gblnfrmGusCoolerTemp
        gblnfrmOptionFactor = gblnfrmOptionFactorTemp
        gblnfrmRstrq = gblnfrmRstrqTemp
        gblnfrmShSetting = gblnfrmShSettingTemp

        gblnFlgmnuSh = mnuSh.Checked

        gblnFlgMnuSelectModel = mnuSelectModel.Checked


        gstrFlgTxtRequiredRT = txtRequiredRT.Text
        gstrFlgcboRequiredRT = cboRequiredRT.Text


        gstrFlgCboSelectModel = cboSelectModel.Text


        mstrSeri = cboSeri.Text

        ' CShort and CSng throw if the text is not numeric, for example an empty cboCyl.Text, and
        ' every assignment above has already happened by then. CShort rounds half to even, so
        ' "2.5" becomes 2 and "3.5" becomes 4.
        mintCyl = CShort(cboCyl.Text)
        msngRpm = CSng(txtRpm.Text)
        mintLoad = CShort(cboLoad.Text)


        ' Color.Name returns a known colour name such as "Red", or a hex ARGB string when the
        ' colour has no name.
        gstrFlgColorTxtPc = txtPc.ForeColor.Name
        gstrFlgColorTxtSc = txtSc.ForeColor.Name

        gstrFlgColorTxtTc = txtTc.ForeColor.Name

        gstrFlgColorTxtShm = txtShm.ForeColor.Name

        gstrFlgColorTxtSh = txtSh.ForeColor.Name
        gstrFlgColorTxtTe = txtTe.ForeColor.Name

        gstrFlgColorTxtPe = txtPe.ForeColor.Name
        gstrFlgColorTxtScm = txtScm.ForeColor.Name


    End Sub



    Private Sub lblTmIndi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTmIndi.Click

    End Sub
End Class
End Namespace
