' Copies the resin form's current state into shared global variables. The state copied is menu
' check marks, values staged in the ...Temp globals, combo and text box contents, parsed operating
' values and the colour names of the result text boxes. ControlToProject reads only controls and
' ...Temp globals, so those staged values must be set before it runs. Each numbered menu group is
' reduced to one integer index. The Click handlers below are attached to controls but have empty
' bodies.
Namespace RecipW
Partial Friend Class frmResin
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------
    'Rem 【サブルーチン名】：退避・復帰処理（Nameスペース時代の引数なし版）
    'Rem 【機能】：退避・復帰処理
    'Rem 【機能説明】：システムごとにフォーム定義ファイルを変換する時使う
    'Rem 【備考】：7040～7050行目:charngメニュー状態,　in,out,kw,dprs単位,油冷却器仕様（軸冷型）変更 08/03/24
    Private Sub ControlToProject()

        'Rem **********  スケールオーバー表示対応 10/06/09 ********** Start 
        gblnFlgMnuDropPress = mnuDropPress.Checked

        gblnFlgMnuRTh = mnuRTh.Checked


        gblnFlgMnuJHRf = mnuJHRf.Checked
        gblnFlgMnuGD2 = mnuGD2.Checked

        ' Each ...Temp global holds a pending value, and these assignments commit it to the
        ' matching flag global without any check or conversion.
        gintFlgOptType = gintFlgOptTypeTemp
        gstrFlgFlyWheel = gstrFlgFlyWheelTemp
        gsngFlgTxtTtlDeg = gsngFlgTxtTtlDegTemp
        gintFlgSclShPc = gintFlgSclShPcTemp
        gblnFlgMnuDetail = gblnFlgMnuDetailTemp

        gblnFlgMnuProtect = mnuProtect.Checked
        gblnFlgMnuEv = mnuEv.Checked
        gblnFlgMnuCoeff = mnuCoeff.Checked
        gstrFlgTxtEvF = gstrFlgTxtEvFTemp
        gstrTxtBKWF = gstrTxtBKWFTemp
        'EUC対応(2006/07/20)
        gblnFlgMnuOldSeries = mnuOldSeries.Checked

        ' The ElseIf chain takes the first checked item, so the lowest index wins if several are
        ' checked. If none is checked, gintFlgMnuValve keeps whatever value it already held.
        If _mnuValve_0.Checked = True Then
            gintFlgMnuValve = 0
        ElseIf _mnuValve_1.Checked = True Then
            gintFlgMnuValve = 1
        ElseIf _mnuValve_2.Checked = True Then
            gintFlgMnuValve = 2
        End If


        ' The checked item's index, 0 to 4, is stored.
        If _mnuPerformance_0.Checked = True Then
            ' With items 2 and 4 both checked, the chain stops at item 2 and stores 2.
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


        gblnFlgMnuEdition = mnuEdition.Checked
        gblnFlgMnuCbtn = mnuCbtn.Checked

        ' The same first-checked rule applies to the oil cooler group, so items 1 and 2 both
        ' checked give 1; no check leaves the old value.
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
        'Rem  **********  IWAC用・中間冷却器設計計算汎用バージョン 01/07/05  ********** End 

        If _mnuUnit_0.Checked = True Then
            gintRMnuUnit = 0
        ElseIf _mnuUnit_1.Checked = True Then
            gintRMnuUnit = 1
        ElseIf _mnuUnit_2.Checked = True Then
            gintRMnuUnit = 2
        End If


        gblnRMnuUSindi = mnuUSIndi.Checked

        'IWAC用・中間冷却器設計計算汎用バージョン 01/07/05
        gblnFlgRMnuRef = mnuRef.Checked
        gblnFlgRMnuRefprop = mnuRefprop.Checked
        gblnFlgRMnuRefpropB = mnuRefpropB.Checked
        gblnfrmGD2 = gblnfrmGD2Temp
        gblnfrmGusCooler = gblnfrmGusCoolerTemp
        gblnfrmOptionFactor = gblnfrmOptionFactorTemp
        gblnfrmRstrq = gblnfrmRstrqTemp
        gblnfrmShSetting = gblnfrmShSettingTemp

        gblnFlgmnuSh = mnuSh.Checked
        'Rem **********  中間冷却器設計計算 GUI版作成 02/11/06  ********** End 


        'Rem **********  中間冷却器機種選定と標準選定を別々に対応 11/04/27 ********** Start 

        gblnFlgMnuSelectModel = mnuSelectModel.Checked

        'Rem **********  中間冷却器機種選定時 11/10/05  ********** Start 
        gstrFlgTxtRequiredRT = Me.txtRequiredRT.Text
        ' Combo contents are stored as their displayed text, not as a list index.
        gstrFlgcboRequiredRT = Me.cboRequiredRT.Text
        gstrFlgCboSelectModel = Me.cboSelectModel.Text
        'Rem **********  中間冷却器機種選定時 11/10/05  ********** End


        'Rem **********  中間冷却器機種選定と標準選定を別々に対応 11/04/27 ********** End

        mstrSeri = Me.cboSeri.Text
        ' CShort and CSng throw InvalidCastException on empty or non-numeric text, and CShort
        ' throws OverflowException outside -32768 to 32767. Either exception leaves every global
        ' above already updated. CShort rounds halves to even, so "2.5" gives 2, and CSng parses
        ' with the current culture.
        mintCyl = CShort(Me.cboCyl.Text)
        msngRpm = CSng(Me.txtRpm.Text)
        mintLoad = CShort(Me.cboLoad.Text)

        '負荷率の文字色 04/03/04
        gstrFlgColorTxtPc = Me.txtPc.ForeColor.Name
        gstrFlgColorTxtSc = Me.txtSc.ForeColor.Name
        gstrFlgColorTxtTc = Me.txtTc.ForeColor.Name
        gstrFlgColorTxtSh = Me.txtSh.ForeColor.Name
        gstrFlgColorTxtTe = Me.txtTe.ForeColor.Name
        gstrFlgColorTxtPe = Me.txtPe.ForeColor.Name


        'Rem **********  中間冷却器設計計算 GUI 作成 03/02/19  ********** End 

    End Sub

    ''' <summary>
    ''' Clicking this label runs no code; the handler exists only as an attachment point.
    ''' </summary>
    Private Sub lblModelIndi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModelIndi.Click

    End Sub

    Private Sub lblOcIndi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOcIndi.Click

    End Sub

    Private Sub mnuOptionB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionB.Click

    End Sub

    Private Sub mnuVSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVSetting.Click

    End Sub

    Private Sub lblSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpecial.Click

    End Sub

    Private Sub lblRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRef.Click

    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so the declaration attaches it to no event, and its body
    ''' is empty.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub _cliticalLine_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cliticalLine_4.Click

    End Sub

    ''' <summary>
    ''' Like the other handlers here, clicking this label has no effect.
    ''' </summary>
    Private Sub lblEdition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEdition.Click

    End Sub

End Class
End Namespace
