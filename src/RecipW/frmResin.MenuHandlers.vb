' Menu click handlers for the resin form. Most of them flip or pick a menu check mark, hide the
' selection and result panels with fraSelectFalse and frmResultFalse, apply the new setting, and
' then rerun cmdCalc_Click when gflgCalc is -1 (VB's True value). Several handlers branch on
' mnuSelectModel.Checked. In that mode mstrSeri and mintCyl hold the placeholders "Select" and 0,
' and the handlers fill them only for the length of a result output. The handlers that move to
' another form first close every window held in frmDResultInstance and reset the shared counters.
' They then hide this form, open the other one and close this one.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common
Namespace RecipW
Partial Class frmResin
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Treats the three oil cooler items as a radio group: the one clicked is the only one left
	''' checked. It then applies the setting, redraws the cycle picture and recalculates when a
	''' result is showing.
	''' </summary>
	Public Sub mnuOilCoolerType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuOilCoolerType_0.Click, _mnuOilCoolerType_1.Click, _mnuOilCoolerType_2.Click
		Dim Index As Short
		' Handles lists only these three items, so Index always matches the item that raised the
		' event.
		If eventSender Is _mnuOilCoolerType_0 Then
			Index = 0
		ElseIf eventSender Is _mnuOilCoolerType_1 Then
			Index = 1
		ElseIf eventSender Is _mnuOilCoolerType_2 Then
			Index = 2
		End If
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		fraSelectFalse()
		frmResultFalse()
		' Clearing all three marks before setting one keeps exactly one checked.
		_mnuOilCoolerType_0.Checked = False
		_mnuOilCoolerType_1.Checked = False
		_mnuOilCoolerType_2.Checked = False
        If Index = 0 Then
            _mnuOilCoolerType_0.Checked = True
        Else
            If Index = 1 Then
                _mnuOilCoolerType_1.Checked = True
            Else
                If Index = 2 Then
                    _mnuOilCoolerType_2.Checked = True
                End If
            End If
        End If
        ' Runs after the marks are updated, then PictureCycleCompound redraws from msngSh, msngSc
        ' and mflgDXOC. Refresh repaints before any recalculation starts.
        frmflgOilCoolerSetting()
		basRECIPW.PictureCycleCompound(msngSh, msngSc, mflgDXOC)
		Refresh()
        ' gflgCalc is -1 only while a calculation is in force; mnuSelectModel_Click sets it to 0,
        ' so no recalculation runs in select-model mode.
        If gflgCalc = -1 Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Toggles the old-series option, resets the text fields and calls frmCompSetting. Outside
	''' select-model mode it rechecks the pressure and speed limits, then recalculates.
	''' </summary>
	Public Sub mnuOldSeries_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOldSeries.Click
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        If mnuOldSeries.Checked Then
            mnuOldSeries.Checked = False
        Else
            mnuOldSeries.Checked = True
        End If
        fraSelectFalse()
        frmResultFalse()
        frmTxtInitialize()
        frmCompSetting()
        '変更点②

        If Not mnuSelectModel.Checked Then

            ' The last argument is the second digit of gintInitFile's decimal text, for example
            ' 1234 gives "2" and so 2. With a one-digit value, Mid returns an empty string and
            ' CShort raises an exception.
            Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(CStr(gintInitFile), 2, 1)), msngPe)
            ' Unlike mnuProtect_Click, this handler also runs the refrigerant and compressor check
            ' after the limit checks.
            Call frmRefCompErrcheck()
            If gflgCalc = -1 Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Toggles the output option and writes the results at once. In select-model mode, the model is
	''' first taken from the combo text.
	''' </summary>
	Public Sub mnuOutFormProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOutFormProtect.Click
		Dim strModelName As String
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
	    If mnuOutFormProtect.Checked Then
            mnuOutFormProtect.Checked = False
        Else
            mnuOutFormProtect.Checked = True
        End If
        If mnuSelectModel.Checked Then
            strModelName = cboSelectModel.Text
            Call modSelModelString(strModelName, mstrSeri, mintCyl, msngRpm)
            ' The checks read mstrSeri and mintCyl after the parse; with no usable model, no
            ' output is written and the cursor is restored before leaving.
            If mstrSeri = "Select" Or mintCyl = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            frmResultFileOut()
            ' Puts back the select-model placeholders, so later handlers still see no model
            ' picked.
            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Public Sub mnuPerformance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuPerformance_0.Click, _mnuPerformance_1.Click, _mnuPerformance_2.Click, _mnuPerformance_3.Click, _mnuPerformance_4.Click
		
		' **************************************************
		' 説明:[Edition]メニューを選択した場合の処理です。
		' 機能:該当編集版CFのメニュー配列のタグを搾取し、
		'      クラスの編集版CFをセットします。
		' 備考:
		' **************************************************
		
		Dim Index As Short
		' Maps the clicked item to 0 to 4. modEditionPerformChng gets all five items, the label
		' and this index, so it can set the marks and gstrEdition together.
		If eventSender Is _mnuPerformance_0 Then
			Index = 0
		ElseIf eventSender Is _mnuPerformance_1 Then
			Index = 1
		ElseIf eventSender Is _mnuPerformance_2 Then
			Index = 2
		ElseIf eventSender Is _mnuPerformance_3 Then
			Index = 3
		ElseIf eventSender Is _mnuPerformance_4 Then
			Index = 4
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        fraSelectFalse()
        frmResultFalse()
		' 編集版バージョンチェック
        basRECIPW.modEditionPerformChng(_mnuPerformance_0, _mnuPerformance_1, _mnuPerformance_2, _
                        _mnuPerformance_3, _mnuPerformance_4, lblEdition, Index, gstrEdition)
		
        ' 再計算
		If gflgCalc = -1 Then
            cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Toggles mnuProtect. modChkPd, modChkPs and modChkRpm all receive that menu item, so the
	''' limit checks that follow run under the new check state.
	''' </summary>
	Public Sub mnuProtect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProtect.Click
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		If mnuProtect.Checked Then
			mnuProtect.Checked = False
		Else
			mnuProtect.Checked = True
		End If
		fraSelectFalse()
		frmResultFalse()
		frmTxtInitialize()
		'変更点②
        If Not mnuSelectModel.Checked Then
            ' Same argument list as in mnuOldSeries_Click, including the digit taken from
            ' gintInitFile.
            Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
            Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(CStr(gintInitFile), 2, 1)), msngPe)
            If gflgCalc = -1 Then
                cmdCalc_Click(cmdCalc, New System.EventArgs())
            End If
        End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Moves to frmReCom. It clears the refprop flag and the result-window count, and closes each
	''' open result window before the switch.
	''' </summary>
	Public Sub mnuReCom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReCom.Click
		Dim i As Integer
		
		' ------ グローバル フラグを初期化 ------
		gintRefpropFlg = 0
		
		' ------ フォームの参照個数をゼロ初期化 ------
		MFrmDResultCount = 0
		
		' ------ メモリ内のインスタンスをすべて解放 ------
		If Not frmDResultInstance Is Nothing Then
			' Entries may be Nothing, for example in the one-slot array left by an earlier reset,
			' so each one is tested before Close.
			For i = 0 To UBound(frmDResultInstance)
				If Not frmDResultInstance(i) Is Nothing Then
					frmDResultInstance(i).Close()
				End If
			Next 
		End If
		
		' ------ フォームの参照個数分の配列を作る ------
		ReDim frmDResultInstance(MFrmDResultCount)
		
		' The ReDim above, with a count of 0, leaves one empty slot. This form is hidden, the new
		' form is created and shown, and only then is this form closed.
		Me.Hide()
        frmReCom_1 = New CalroLio.RecipW.frmReCom()
		frmReCom_1.Show()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Switches cboRef between the default list and the list from gobjRefrigerant.ZList. mnuRefprop
	''' is enabled only while this option is off, and gintRefpropFlg is set to 1 or 0 to match.
	''' </summary>
	Public Sub mnuRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRef.Click
		
		Dim strRefrigerant As String
		Dim strCboList() As String
		Dim i As Integer
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If mnuRef.Checked Then
			mnuRef.Checked = False
			' Checked was just set to False, so CDbl gives 0 and RefCboSetting receives 0.
			Call RefCboSetting(cboRef, (CShort(CDbl(mnuRef.Checked))))
			mnuRefprop.Enabled = True
		Else
			mnuRef.Checked = True
			cboRef.Items.Clear()
			' ZList returns tab-separated names. Split keeps empty pieces, such as after a
			' trailing tab, and the loop skips them.
			strRefrigerant = gobjRefrigerant.ZList
			strCboList = strRefrigerant.Split(vbTab)
			For i = 0 To UBound(strCboList) Step 1
				If strCboList(i) = vbNullString Then
				Else
					cboRef.Items.Add((strCboList(i)))
				End If
			Next 
			cboRef.SelectedIndex = 0
			mnuRefprop.Enabled = False
		End If
		' Called directly, so dependent fields update even when SelectedIndex does not change and
		' no event is raised.
		Call cboRef_SelectedIndexChanged(cboRef, New System.EventArgs())
		If mnuRef.Checked Then
			gintRefpropFlg = 1
		ElseIf Not mnuRef.Checked Then 
			gintRefpropFlg = 0
		End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Switches cboRef between the refprop list and the default list. It then recomputes the
	''' pressures for the first refrigerant, reloads the load choices and rechecks limits outside
	''' select-model mode. gintRefpropFlg ends at 3 when checked and 2 when not.
	''' </summary>
	Public Sub mnuRefpropB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefpropB.Click
		Dim strPcUnit As String
		
		Dim strPeUnit As String
		
		Dim intS As Short
		
		Dim strRefrigerant As String
		Dim strRefprpList() As String
		Dim i As Integer
		
		Dim oRefrigerant As ATLRefcat913.ATLRefcat
		Dim strCboList() As String
		
		' **************************************************
		' 説明:[Refprop(B)]メニューを選択した場合の処理です。
		' 機能:Refpropフラグを変更し、条件を既定値にもどします。
		' 備考:
		' **************************************************
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Both branches guard SelectedIndex with a count check, so an empty list leaves no
		' selection.
		If Not mnuRefpropB.Checked Then
			mnuRefpropB.Checked = True
			cboRef.Items.Clear()
			strRefrigerant = gobjRefrigerant.ZList_Refprop
			strRefprpList = strRefrigerant.Split(vbTab)
			For i = 0 To UBound(strRefprpList) Step 1
				If strRefprpList(i) = vbNullString Then
				Else
					cboRef.Items.Add((strRefprpList(i)))
				End If
			Next 
			If cboRef.Items.Count > 0 Then
				cboRef.SelectedIndex = 0
			End If
			' Messages here are shown only when gblnFlgRetrieve is True; the switch happens either
			' way.
			If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 210), MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, "RECIPW")
			End If
		ElseIf mnuRefpropB.Checked = True Then 
			mnuRefpropB.Checked = False
			If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 214), MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, "RECIPW")
			End If
			cboRef.Items.Clear()
			oRefrigerant = gobjRefrigerant
			strRefrigerant = gobjRefrigerant.ZList()
			strCboList = strRefrigerant.Split(vbTab)
			For i = 0 To UBound(strCboList) Step 1
				If strCboList(i) = vbNullString Then
				Else
					cboRef.Items.Add((strCboList(i)))
				End If
			Next 
			If cboRef.Items.Count > 0 Then
				cboRef.SelectedIndex = 0
			End If
			oRefrigerant = Nothing
			cboRef.Items.RemoveAt(4)
		End If
		
		fraSelectFalse()
		frmResultFalse()
		frmTxtInitialize()
		mstrRef = Trim(cboRef.Text)
		strPcUnit = Trim(cboPc.Text)
		strPeUnit = Trim(cboPe.Text)
		' With a new refrigerant, msngPc and msngPe come from Zpres for the current msngTc and
		' msngTe. They are then shown in each combo's unit through IndiUnitCh_Pres and
		' RoundFormat.
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
		txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnit, msngPc), "Off", strPcUnit)
		txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnit, msngPe), "Off", strPeUnit)
		
		' The cylinder count is read before RcLoadCboSetting, because the load list depends on the
		' refrigerant, the series and mintCyl.
		mintCyl = CShort(cboCyl.Text)
		
		' Add 2004/09/30
		Call RcLoadCboSetting(cboLoad, mstrRef, mstrSeri, mintCyl)
		
		' Read after the combo is refilled, so mintLoad reflects the first valid entry for the new
		' refrigerant.
		mintLoad = CShort(cboLoad.Text)
		
		If Not mnuSelectModel.Checked Then
			If Not mnuProtect.Checked Then
				' If intS comes back 0, the handler leaves here. The check mark is already
				' toggled, so gintRefpropFlg follows it first; the cursor is not reset.
				Call mnuRefpropB_Click_sR_RefModelChk(intS)
				If intS = 0 Then
					If mnuRefpropB.Checked = True Then gintRefpropFlg = 3 Else gintRefpropFlg = 2
					Exit Sub
				End If
			End If
			Call modChkPd(txtPc, txtTc, mnuProtect, strPcUnit, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
			Call modChkPs(txtPe, txtTe, mnuProtect, strPeUnit, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
			If gflgCalc = -1 Then
				cmdCalc_Click(cmdCalc, New System.EventArgs())
			End If
		End If
		Me.Refresh()
		' Set after the refresh on the normal path; the early exit above sets the same values.
		If mnuRefpropB.Checked Then
			gintRefpropFlg = 3
		ElseIf Not mnuRefpropB.Checked Then 
			gintRefpropFlg = 2
		End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Same switch as mnuReCom_Click, but it opens frmReSepa.
	''' </summary>
	Public Sub mnuReSepa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReSepa.Click
		Dim i As Integer

		' ------ グローバル フラグを初期化 ------
		gintRefpropFlg = 0
		
		' ------ フォームの参照個数をゼロ初期化 ------
		MFrmDResultCount = 0
		
		' ------ メモリ内のインスタンスをすべて解放 ------
		If Not frmDResultInstance Is Nothing Then
			For i = 0 To UBound(frmDResultInstance)
				If Not frmDResultInstance(i) Is Nothing Then
					frmDResultInstance(i).Close()
				End If
			Next 
		End If
		
		' ------ フォームの参照個数分の配列を作る ------
		ReDim frmDResultInstance(MFrmDResultCount)
		
		Me.Hide()
        frmReSepa_1 = New CalroLio.RecipW.frmReSepa()
		frmReSepa_1.Show()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Builds the global inputs and opens frmRstrq as a modal dialog. Series HK, K, A and B are
	''' turned away, with a message only when gblnFlgRetrieve is True.
	''' </summary>
	Public Sub mnuRSTrq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRSTrq.Click
		'Rh400モデル以下の機種はメッセージを表示
		If mstrSeri = "HK" Or mstrSeri = "K" Or mstrSeri = "A" Or mstrSeri = "B" Then
			If gblnFlgRetrieve = True Then
                MsgBox(modWordReading(gstrMainWordFile, 206), MsgBoxStyle.OkOnly + MsgBoxStyle.ApplicationModal, "RECIPW")
			End If
			Exit Sub
		End If
		' The three tests run in order, so if more than one unit item were checked, the last match
		' would win (FI over GI over SI).
		If _mnuUnit_0.Checked = True Then
			gstrUnitSystem = "SI"
		End If
		If _mnuUnit_1.Checked = True Then
			gstrUnitSystem = "GI"
        End If
        If _mnuUnit_2.Checked = True Then
            gstrUnitSystem = "FI"
        End If
        gstrTcUnit = Trim(cboTc.Text)
        Call frmResultFalse()

        Call frmTxtInitialize()
        ' Under Option Strict Off, Str turns the number back into text and the assignment converts
        ' it again. For example, "1200" gives " 1200" and then 1200.
        msngRpm = Str(CDbl(txtRpm.Text))

        Call frmflgBoosterSetting()

        Call frmReplaceArray()
        gobjRar1.tandan(Inouts)
        'Add 2006/06/20
        Call frmReplaceValue()
        'PV 機種名　フォーマット処理
        gstrModelName = mstrModel

        ' Copies the form's current values into the g-prefixed globals just before frmRstrq opens.
        gstrRef = mstrRef
        gstrSeri = mstrSeri
        gintCyl = mintCyl
        gsngTc = msngTc
        gsngTe = msngTe
        gsngRpm = msngRpm
        gsngKw = msngKw
        gsngGD2 = msngGD2

        frmRstrq.ShowDialog()
    End Sub
	
	''' <summary>
	''' Follows the same path as mnuOutFormProtect_Click for its own option: toggle, then output
	''' results, with the same select-model handling.
	''' </summary>
	Public Sub mnuRTh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRTh.Click
		Dim strModelName As String
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
	    If mnuRTh.Checked Then
            mnuRTh.Checked = False
        Else
            mnuRTh.Checked = True
        End If
        If mnuSelectModel.Checked Then
            strModelName = cboSelectModel.Text
            Call modSelModelString(strModelName, mstrSeri, mintCyl, msngRpm)
            If (mstrSeri = "Select") Or mintCyl = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            frmResultFileOut()
            mstrSeri = "Select"
            mintCyl = 0
        Else
            frmResultFileOut()
        End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Moves to the screw program through basRECIPW.CallScrew, after the same result-window
	''' teardown as mnuReCom_Click.
	''' </summary>
	Public Sub mnuScrew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScrew.Click
		Dim i As Integer
		
		' ------ グローバル フラグを初期化 ------
		gintRefpropFlg = 0
		
		' ------ フォームの参照個数をゼロ初期化 ------
		MFrmDResultCount = 0
		
		' ------ メモリ内のインスタンスをすべて解放 ------
		If Not frmDResultInstance Is Nothing Then
			For i = 0 To UBound(frmDResultInstance)
				If Not frmDResultInstance(i) Is Nothing Then
					frmDResultInstance(i).Close()
				End If
			Next 
		End If
		
		' ------ フォームの参照個数分の配列を作る ------
		ReDim frmDResultInstance(MFrmDResultCount)
		
        ' gblnEdition carries the mnuUSIndi state into CallScrew, which runs while this form is
        ' hidden and before it closes.
        If mnuUSIndi.Checked Then
            gblnEdition = True
        Else
            gblnEdition = False
        End If
        Me.Hide()
        Call basRECIPW.CallScrew()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Unlike mnuScrew_Click, this form is neither hidden nor closed, and the result windows are
    ''' left open.
    ''' </summary>
    Public Sub mnuScroll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuScroll.Click
        Call basRECIPW.CallScroll()
    End Sub
	
	''' <summary>
	''' Toggles select-model mode. Entering the mode clears inputs, turns off recalculation and
	''' calculation menus, swaps fraComp for fraSelect and sets placeholders. Leaving it goes
	''' through btnSelect_Click with the second button.
	''' </summary>
	Public Sub mnuSelectModel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectModel.Click
		
		' **************************************************
		' 説明:[Select a model :]を押した時の処理です。
		' 機能:条件を既定値にもどす
		' 備考:
		' **************************************************
		
		'========================================
		' 変更内容:select model選択時、以下項目にテキストボックスをクリア処理追加
		' 変更理由:select model選択時にデータを
		' 　　　　　クリアしないと、クリアボタン、
		' 　　　　　クリアメニューを使用しない場合、
		' 　　　　　分かりにくいため
		'========================================
		fraSelectFalse()
		frmResultFalse()
		frmTxtInitialize()
		If mnuSelectModel.Checked = False Then

			' With gflgCalc at 0, the other menu handlers skip their automatic cmdCalc_Click call
			' while a model is being picked.
			gflgCalc = 0
			mnuCbtn.Enabled = False
			mnuCalc.Enabled = False
			fraSelect.Visible = True
			fraComp.Visible = False
			txtRequiredRT.Text = "0"
			cboRequiredRT.Text = cboRT.Text
			' These are the same placeholders the output handlers test for and restore.
			mstrSeri = "Select"
			mintCyl = 0
			lblSelectModel.Enabled = False
			cboSelectModel.Enabled = False
			mnuSelectModel.Checked = True
		Else
			' This branch does not clear the check mark itself; leaving the mode is left to
			' btnSelect_Click.
			Call btnSelect_Click(_btnSelect_1, New System.EventArgs())
		End If
		' If focus sits on a compressor input, it moves to the required RT text; otherwise it goes
		' to the refrigerant combo. In both cases the text is selected.
		If cboSeri.Focused Or cboCyl.Focused Or txtRpm.Focused Or cboLoad.Focused Or cmdCalc.Focused Then
			txtRequiredRT.Focus()
			' 期待RT値テキスト内容
			txtRequiredRT.SelectAll()
		Else
			cboRef.Focus()
			' 冷媒コンボ内容
			cboRef.SelectAll()
		End If
	End Sub
	
	''' <summary>
	''' modShInSetting receives the menu item, the text, the combo and both variables, so it can
	''' switch the input mode in one call; a calculation then follows when a result is showing.
	''' </summary>
	Public Sub mnuSh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSh.Click
		
		Call fraSelectFalse()
		Call frmResultFalse()
		
		Call modShInSetting(mnuSh, txtSh, cboSh, msngSh, msngShIn)
		If gflgCalc = -1 Then
			cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub
	
	''' <summary>
	''' Sets the unit system from the clicked item. It updates the speed and capacity unit labels,
	''' refills the combos, converts the shown values and writes results again.
	''' </summary>
	Public Sub mnuUnit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuUnit_0.Click, _mnuUnit_1.Click, _mnuUnit_2.Click
		Dim strModelName As String
		
		' **************************************************
		' 説明:単位メニュー配列がクリックされた時の処理です。
		' 機能:クリックされた単位メニューをチェックし、
		'      他の単位メニューのチェックをはずす。
		'      チェックされていない単位系から、されている
		'      単位系にスケールして出力する。
		' 備考:
		' **************************************************
		
		Dim Index As Short
		If eventSender Is _mnuUnit_0 Then
			Index = 0
		ElseIf eventSender Is _mnuUnit_1 Then
			Index = 1
		ElseIf eventSender Is _mnuUnit_2 Then
			Index = 2
		End If
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' gstrUnitSystem is passed in and read just after, so this call sets both the marks and
		' the system code.
		Call modChngMnUniMark(_mnuUnit_0, _mnuUnit_1, _mnuUnit_2, Index, gstrUnitSystem)

		Call UNIT.modUnitSystemEntry()
		' SI and GI both show min-1 and FI shows rpm. Any other code leaves the label as it was.
		Select Case gstrUnitSystem
			Case "SI"
                lblURpm.Text = "min-1"
			Case "GI"
                lblURpm.Text = "min-1"
			Case "FI"
                lblURpm.Text = "rpm"
		End Select
        ' Capacity unit follows the same three codes: kW, Mcal/h and kBTU/H.
        Select Case gstrUnitSystem
            Case "SI"
                gstrCapaUnit = "kW"
            Case "GI"
                gstrCapaUnit = "Mcal/h"
            Case "FI"
                gstrCapaUnit = "kBTU/H"
        End Select

		'Add 2006.09.29.Change                the sequnce of the sub
		Call mnuUnit_Click_sCmbTxtSetting()

		' Values are converted after the combos are refilled, so the conversion works on the newly
		' selected units.
		Call mnuUnit_Click_sTxtValChng()

		' The output step matches mnuOutFormProtect_Click. In select mode an unparsed model skips
		' the output, and the placeholders are restored after writing.
		If mnuSelectModel.Checked Then
			strModelName = cboSelectModel.Text
			Call modSelModelString(strModelName, mstrSeri, mintCyl, msngRpm)
            If (mstrSeri = "Select") Or mintCyl = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            Call frmResultFileOut()
			mstrSeri = "Select"
			mintCyl = 0
		Else
			Call frmResultFileOut()
		End If
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
End Class
End Namespace
