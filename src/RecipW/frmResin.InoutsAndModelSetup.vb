' Copies calculation results from the positional Inouts array into the form's fields, then sets up
' the menus, labels and text boxes for the chosen refrigerant and series, and checks the operating
' conditions. frmRefCompErrcheck runs the model check, then the pressure and rpm checks, then
' frmCo2GusCoolerSetting and frmSinCompFormSetting in that order. It reruns the calculation when
' gflgCalc is -1. The gas-cooler outlet box selects its whole text on entry and treats Enter as
' leaving. On leave it applies a new value only when the text differs from the rounded stored
' value.
Option Strict Off
Option Explicit On

Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmResin
	Inherits System.Windows.Forms.Form

	'********************************************************************************
	'Description  :  Inouts から値を取得し変数に設定する
	'
	'Parameter    :  None
	'
	'Return       :  None
	'
	'Update 2010/07
	'********************************************************************************
	Private Sub frmReplaceValue()
		
		' Each field is tied to a fixed Inouts position, and some positions are skipped. Changing
		' an index silently moves a different quantity into the field.
		mstrRef = Inouts(1) 'WordRef 値を変数に移し替える
		mstrSeri = Inouts(3) 'WordSer 値を変数に移し替える
		mintCyl = Inouts(5) '気筒数を変数に移し替える
		mintLoad = Inouts(7) '負荷率を変数に移し替える
		msngRpm = Inouts(9) 'Rpm　値を変数に移し替える
		mstrModel = Inouts(11) 'モデル名を変数に移し替える
		msngEvCoeff = Inouts(13) '体積効率補正係数を変数に移し替える
		msngKwCoeff = Inouts(14) '軸動力補正係数を変数に移し替える
		' The flag tested here still holds its value from before this call, because it is only
		' reloaded from Inouts(101) further down.
		If gflgSuperCritical Then
			' Whatever this branch stores in msngGcOut is later replaced by Inouts(93). So
			' Inouts(15) only lasts when it goes to msngTc.
			msngGcOut = Inouts(15) 'ガスクーラー出口温度
		Else
			msngTc = Inouts(15) '冷媒(高温側)凝縮温度　値を変数に移し替える
		End If
		msngTe = Inouts(16) '冷媒(低温側)蒸発温度　値を変数に移し替える
		msngSh = Inouts(17) '冷媒(低温側)吸入過熱度　値を変数に移し替える
		msngShIn = Inouts(18)
		msngSc = Inouts(21) '冷媒(高温側)再冷却度　値を変数に移し替える
		msngToil = Inouts(23) '冷凍機油温度　値を変数に移し替える
		msngPc = Inouts(25) '冷媒(高温側)圧力　値を変数に移し替える
		msngPe = Inouts(26) '冷媒(低温側)圧力　値を変数に移し替える
		msngDrPs = Inouts(27) '冷媒(低温側)圧力損失　値を変数に移し替える
		msngDrPd = Inouts(28) '冷媒(高温側)圧力損失　値を変数に移し替える
		msngTd = Inouts(31) '冷媒吐出温度(℃)　値を変数に移し替える
		msngTs = Inouts(32) '冷媒吸入温度(℃)　値を変数に移し替える
		msngPs = Inouts(34) '冷媒吸入圧力(MPaA)
		msngPd = Inouts(36) '冷媒吐出圧力 Inouts変数の37個目
		msngVTH = Inouts(37) '理論吐出量　値を変数に移し替える
		msngRT = Inouts(39) '冷凍能力　値を変数に移し替える
		msngKw = Inouts(40) '軸動力　値を変数に移し替える
		msngEv = Inouts(42) '実体積効率　値を変数に移し替える
		' With Option Strict Off these flags are converted implicitly from whatever Inouts holds,
		' and a value that cannot be converted throws.
		mflgWithOC = Inouts(44) 'オイルクーラーの有無
		mflgDXOC = Inouts(46) 'DrOC器具の有無
		mflgWOC = Inouts(49) '全系統水冷媒熱交換の場合のオイルクーラーの有無
		mflgBooster = Inouts(51) '低段冷却ブースターの有無
		msngOHR = Inouts(58) '油冷却量 Inouts変数の59個目
		msngGL = Inouts(60) 'Inouts変数の61個目
		msngQvs = Inouts(68) '冷媒シリンダー内吸入容積流量　値を変数に移し替える
		msngQvd = Inouts(70) '冷媒シリンダー内吐出容積流量　値を変数に移し替える
		msngCOP = Inouts(76) 'COP　値を変数に移し替える
		gsngTo = Inouts(77) '機器移動管の冷却量 Inouts変数の78個目
		gsngTb = Inouts(78) '機器移動管の冷却量 Inouts変数の79個目
		gsngToL = Inouts(79) '低段側機器移動管の冷却量 Inouts変数の80個目
		gsngTbL = Inouts(80) '低段側機器移動管の冷却量 Inouts変数の81個目
		gsngTu = Inouts(81) '液配管冷却量 Inouts変数の82個目
		gsngTf = Inouts(82) '吸入配管冷却量 Inouts変数の83個目
		mflgTotalErr = Inouts(84) 'エラーの種類
		mstrLimitMsg = Inouts(85) 'エラーメッセージ
		gblnFlgFatalErr = Inouts(86) 'エラーフラグ
		gintInitFile = Inouts(87)
		gstrEdition = Inouts(88)
		msngQmd = Inouts(89) '冷媒流量
		msngJHR = Inouts(90)
		msngOilconsumption = Inouts(91) '油消費量
		msngGD2 = Inouts(92)
		gflgFlyWheel = Inouts(103)
		gstrFlyWheel = Inouts(104)
		msngGcOut = Inouts(93)
		msngdTPinch = Inouts(94)
		msngTwIn = Inouts(95)
		msngTwOut = Inouts(96)
		msngdTapro = Inouts(97)
		msngRTh = Inouts(98) '華氏冷凍能力
		msngCOPh = Inouts(99)
		msngCOPt = Inouts(100)
		' The value is converted to a number first, so any nonzero value gives True; "1" becomes
		' 1.0 and then True, and "0" gives False.
		gflgSuperCritical = CBool(CSng(Inouts(101)))
		gflgGCPinchTempInput = CBool(CSng(Inouts(102)))
		msngOilaftersepa = Inouts(105) '凝縮器後油量
	End Sub
	
	
	
	'********************************************************************************
	'Description  : Single型コンプレッサー機種初期設定処理
	'
	'Parameter    : なし
	'
	'Returns      : なし
	'       
	'Update 2010/07
	'********************************************************************************
	Private Sub frmSinCompFormSetting()
		'2004.02.02 Add
		Dim CalcUnitstr As String
		Dim IndiUnitstr As Object
		Dim Selectstr As String
		Dim txtTemp As System.Windows.Forms.TextBox
		Dim sngLwMn As Single
		Dim intMsgNo As Short
		
		'機種毎の変数設定
		If mstrRef = "CO2" Then
			'2010/08
			If mstrSeri <> "HT" Then
				' For CO2, every series except HT has its subcooling forced to zero before it is
				' shown.
				msngSc = 0
			End If
		End If
		
		'----------------------------------------------------------
		' 再冷却度の初期設定（Sc）
		'----------------------------------------------------------
		' 単位換算してテキストボックスへ表示
		CalcUnitstr = Trim(cboSc.Text)
		' msngSc is converted into the unit selected in cboSc and rounded for display. modChkShSc
		' then checks the box through a local reference, which is written back to txtSc.
		txtSc.Text = Trim(gobjRar3.RoundFormat(IndiUnitCh_dTemp(CalcUnitstr, msngSc), "Off", CalcUnitstr))
		txtTemp = txtSc
		Call modChkShSc(txtTemp, CalcUnitstr, msngSc, 5)
		txtSc = txtTemp
		' Clearing all three valve items before checking item 0 leaves exactly one selected.
		If mstrSeri = "HK" Then
			mnuVSetting.Enabled = False
			_mnuValve_0.Checked = False
			_mnuValve_1.Checked = False
			_mnuValve_2.Checked = False
			_mnuValve_0.Checked = True
		Else
			mnuVSetting.Enabled = True
		End If
		' For series M, the branch above first enables the menu because M is not HK, and this
		' block then disables it again.
		If mstrSeri = "M" Then
			mnuVSetting.Enabled = False
			_mnuValve_0.Checked = False
			_mnuValve_1.Checked = False
			_mnuValve_2.Checked = False
			_mnuValve_0.Checked = True
		End If
		' The GD2 dialog opens only when type option 1 and the GD2 menu are both checked, the
		' series is neither HK nor HT, and gblnFlgRetrieve is set.
		If frmGD2._optType_1.Checked And mnuGD2.Checked Then
			If mstrSeri <> "HK" And mstrSeri <> "HT" Then
				gstrSeri = mstrSeri
				If gblnFlgRetrieve Then frmGD2.ShowDialog()
			End If
		End If
		'2010/08
		If mstrSeri = "HT" Then
			' Hidden or disabled menus are also unchecked, so no option stays in force for HT
			' after its menu is removed.
			mnuVSetting.Visible = False
			mnuVSetting.Checked = False
			mnuOilCooler.Visible = False
			mnuOilCooler.Checked = False
			mnuCalc.Visible = False
			mnuCalc.Checked = False
			mnuRSTrq.Enabled = False
			mnuRSTrq.Checked = False
			mnuGD2.Enabled = False
			mnuGD2.Checked = False
			mnuJHRf.Enabled = False
			mnuJHRf.Checked = False
		Else
			mnuVSetting.Visible = True
			mnuOilCooler.Visible = True
			mnuCalc.Visible = True
			mnuRSTrq.Enabled = True
			mnuGD2.Enabled = True
			mnuJHRf.Enabled = True
		End If
		'2010/08 for comp type '10
		If mstrSeri = "HT" Then
			lblKW.Text = modWordReading(gstrMainWordFile, 417) '-- 2005.08.09
			' For HT, the speed is fixed at 1450 in both the text box and msngRpm, so any rpm
			' entered earlier is overwritten.
			txtRpm.Text = CStr(1450#)
			msngRpm = 1450
		Else
			lblKW.Text = modWordReading(gstrMainWordFile, 71) '-- 2005.08.09
		End If
	End Sub
	
	
	
	'********************************************************************************
	'Description  :  超臨界初期設定処理
	'
	'Parameter    :  なし
	'
	'Return       :  なし
	'
	'Update 2010/07
	'********************************************************************************
	Public Sub frmCo2GusCoolerSetting()
		Dim CalcUnitstr As String
		Dim IndiUnitstr As Object
		Dim Selectstr As String
		
		'超臨界以上の場合 2005/01
		If Me.mstrSeri = "HT" And Me.mstrRef = "CO2" Then
			Call modSuperCriticalSetting(mstrRef, msngTc, msngPc)
			' The flag is tested after modSuperCriticalSetting returns, so any value that call
			' leaves selects the branch.
			If gflgSuperCritical Then
				' Every operating condition is reread from its text box and converted from the
				' displayed unit into the calculation unit. CSng throws if a box holds non-numeric
				' text.
				msngPc = CalcUnitCh_Pres(Trim(cboPc.Text), CSng(txtPc.Text))
				msngPe = CalcUnitCh_Pres(Trim(cboPe.Text), CSng(txtPe.Text))
				'           Tc(℃)の設定
				msngTc = CalcUnitCh_Temp(Trim(cboTc.Text), CSng(txtTc.Text))
				msngTe = CalcUnitCh_Temp(Trim(cboTe.Text), CSng(txtTe.Text))
				msngSc = CalcUnitCh_dTemp(Trim(cboSc.Text), CSng(txtSc.Text))
				msngSh = CalcUnitCh_dTemp(Trim(cboSh.Text), CSng(txtSh.Text))
				'2010/08
				Call modCo2GusCoolerSetting(Me, mstrSeri, mstrRef, msngGcOut, msngdTPinch, msngTwIn, msngTwOut, msngdTapro, Trim(cboTc.Text))
				msngRpm = CSng(txtRpm.Text)
				' The outlet box shows the global gsngGcOut converted to the cboGCout unit, not
				' the form field msngGcOut.
				Me.txtGCOut.Text = gobjRar3.RoundFormat(IndiUnitCh_Temp(Trim(cboGCout.Text), gsngGcOut), "Off", Trim(cboGCout.Text))
				Call PictureCyclecritical(Me)
			Else
				mnuGCSet.Visible = False
				Call PictureCyclecritical(Me)
				
			End If
		Else
			gflgSuperCritical = False
			mnuGCSet.Visible = False
			Call PictureCyclecritical(Me)
		End If
	End Sub
	
	
	'********************************************************************************
	'Description  : Single型コンプレッサー機種入力チェック
	'
	'Parameter    : なし
	'
	'Returns      : なし
	'       
	'Update 2010/07
	'********************************************************************************
	Public Sub frmRefCompErrcheck()
		Dim intRefChk As Short
		Dim sngBPressUp As Single
		Dim sngBTempUp As Single
		
		' Nothing is checked while the model-selection menu is checked.
		If mnuSelectModel.Checked = False Then
			If mnuProtect.Checked = False Then
				'機種設定チェック
				'サブルーチンに変更 1999年6月15日
				Call gobjRar4.RcRefModelChk(gintInitFile, mstrRef, mstrSeri, mintCyl, intRefChk)
				' An intRefChk of 0 means the model combination was rejected. The message appears
				' only when gblnFlgRetrieve is set, and the later checks are skipped either way.
				If intRefChk = 0 Then
					If gblnFlgRetrieve Then MsgBox(modWordReading(gstrMainWordFile, 254), , "RECIPW") '-- 2005.08.09
					Exit Sub
				End If
			End If
			'            Pc(MPa(abs))のチェック
			sngBPressUp = msngPc
			sngBTempUp = msngTc
			' The last argument is the second digit of gintInitFile; for example, 1234 gives "2",
			' which becomes 2. A one-digit value gives an empty string, and CShort throws.
			Call modChkPd(txtPc, txtTc, mnuProtect, Trim(cboPc.Text), Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
			'           Pe(℃)のチェック
			Call modChkPs(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(CStr(gintInitFile), 2, 1)))
			'            Rpm　の入力チェック
			Call modChkRpm(txtRpm, mnuProtect, mstrRef, mstrSeri, mintCyl, msngRpm, CShort(Mid(CStr(gintInitFile), 2, 1)), msngPe)
			' These run after the pressure and rpm checks, so they reread and display the values
			' those checks left behind.
			Call frmCo2GusCoolerSetting() '超臨界状態の設定
			Call frmSinCompFormSetting() 'コンプレッサー機種単一型の場合の設定
			'計算ボタンがクリックされたフラグが立っている場合，計算を実行
			If gflgCalc = -1 Then cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub
	
	
	
	'********************************************************************************
	'Description  : 冷媒温度を反転表示にする
	'
	'Parameter    : なし
	'
	'Returns      : なし
	'       
	'Update 2010/07
	'********************************************************************************
	Private Sub txtGCOut_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGCOut.Enter
		With txtGCOut
			' InStr of a text in itself is 1, and 0 for empty text, so the selection always
			' starts at 0 and covers the whole box.
			.SelectionStart = Math.Max(0, InStr(.Text, .Text) - 1)
			.SelectionLength = Len(.Text)
		End With
	End Sub
	
	Private Sub txtGCOut_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGCOut.KeyPress
		' Enter (13) is cleared and handled as leaving the box, and the key is marked handled so
		' it is not processed further. Other keys pass through unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			Call txtGCOut_Leave(txtGCOut, New System.EventArgs())
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	'********************************************************************************
	'Description  : 冷媒温度がフォーカスを失ったとき
	'
	'Parameter    : なし
	'
	'Returns      : なし
	'
	'       
	'Update 2010/07
	'********************************************************************************
	Private Sub txtGCOut_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGCOut.Leave
		Dim CalcUnitstr As String
		Dim Selectstr As String

		CalcUnitstr = Trim(cboGCout.Text)
		' The stored value is reformatted exactly as it would be displayed. If that equals the
		' current text, the user has changed nothing, and no recalculation is triggered.
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(CalcUnitstr, msngGcOut), "Off", CalcUnitstr)) = Trim(txtGCOut.Text) Then
		Else '2004.02.02 指摘No5の修正 1行 追加
			' The unselected condition boxes are locked before modChngGcout applies the new outlet
			' temperature with the current unit and evaporating temperature.
			Call fraSelectFalse() '非選択状態の運転条件テキストボックスを入力禁止にする 1999年5月16日 ADD
			Call modChngGcout(Me.txtGCOut, CalcUnitstr, msngGcOut, msngTe)
			'計算ボタンがクリックされたフラグが立っている場合，計算を実行
			If gflgCalc = -1 Then Call cmdCalc_Click(cmdCalc, New System.EventArgs())
		End If
	End Sub


End Class
End Namespace
