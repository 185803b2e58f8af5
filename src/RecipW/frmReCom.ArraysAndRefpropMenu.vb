Option Strict Off
Option Explicit On

Imports CalroLio.Common
Namespace RecipW
Partial Friend Class frmReCom
    Inherits System.Windows.Forms.Form
	
	
	Private Sub txtTe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTe.Leave
		Dim strTeUnit As String
		
		strTeUnit = Trim(cboTe.Text)
		
		' The stored Te is formatted the same way as the text box before comparing. Leaving the
		' field unchanged, or with the same rounded value, therefore triggers no recalculation.
		If Trim(gobjRar3.RoundFormat(IndiUnitCh_Temp(strTeUnit, msngTe), "Off", strTeUnit)) = Trim(txtTe.Text) Then
		Else
			Call frmSelectFalse()
			' The second character of gintInitFile is passed as a Short. CShort throws if that
			' character is not numeric.
			Call modChngTe(txtPe, txtTe, mnuProtect, Trim(cboPe.Text), strTeUnit, msngPe, msngTc, msngTe, msngDrPs, msngSh, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))
			
			' -1 is Boolean True here, so a recalculation runs only when the calculate flag is
			' set.
			If gflgCalc = -1 Then
				Call cmdCalc_Click(cmdCalc, New System.EventArgs()) '計算結果取得ルーチン呼び出し
			End If
		End If
		
	End Sub
	
	''************************************************************************
	'' 概要
	'' frmReComの外で行っていた計算結果代入作業
	''
	'' 詳細
	'' 訂正履歴：
	''************************************************************************
	Private Sub frmResultArraySetting(ByRef Count As Short)
		
		' A True flag (-1) copies the current results into row Count, columns 1 to 51; column 45
		' is never written. Any other value takes the zero-fill branch.
		If mflgNotCalc = -1 Then
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 1) = msngRT
			msngResult(Count, 2) = msngKw
			msngResult(Count, 3) = msngRpm
			msngResult(Count, 4) = mintLoad
			msngResult(Count, 5) = msngTc
			msngResult(Count, 6) = msngTe
			msngResult(Count, 7) = msngTs
			msngResult(Count, 8) = msngPs
			msngResult(Count, 9) = msngPd
			msngResult(Count, 10) = msngVTHH
			msngResult(Count, 11) = msngVTHL
			msngResult(Count, 12) = msngTm
			msngResult(Count, 13) = msngT2S
			msngResult(Count, 14) = msngT2
			msngResult(Count, 15) = msngT2L
			msngResult(Count, 16) = msngPm
			msngResult(Count, 17) = msngGL
			msngResult(Count, 18) = msngGM
			msngResult(Count, 19) = msngGH
			msngResult(Count, 20) = msngOHR
			msngResult(Count, 21) = msngRTM
			msngResult(Count, 22) = msngEvH
			msngResult(Count, 23) = msngEvL
			msngResult(Count, 24) = msngQvs
			msngResult(Count, 25) = msngQvm
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 26) = msngQvd
			msngResult(Count, 27) = msngCOP
			msngResult(Count, 28) = msngRTIC
			msngResult(Count, 29) = msngRTGC
			msngResult(Count, 30) = msngGmIc
			msngResult(Count, 31) = msngGmGc
			msngResult(Count, 32) = msngGmDxOc
			msngResult(Count, 33) = msngGmSL
			msngResult(Count, 34) = msngQvIc
			msngResult(Count, 35) = msngQvGc
			msngResult(Count, 36) = msngQvDxOc
			msngResult(Count, 37) = msngQvSL
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 38) = gsngTo
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 39) = gsngTb
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 40) = gsngToL
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 41) = gsngTbL
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 42) = gsngTu
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 43) = gsngTf
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 44) = msngJHR
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 46) = msngOilconsumption
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 47) = msngGD2
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 48) = msngOilaftersepa
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 49) = msngRTh
			'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
			msngResult(Count, 50) = msngCOPh
			msngResult(Count, 51) = msngCOPt
			
			' The flywheel text goes into a separate message array because msngResult holds only
			' numbers.
			msngResultmsg(Count, 1) = gstrFlyWheel
		Else
			
			Dim i As Short
			
			' Zeroes columns 1 to 51 and clears the message for row Count.
			msngResultmsg(Count, 1) = Nothing
			For i = 1 To 51
				'UPGRADE_WARNING: 配列変数 msngResult の下限が -1 から 0 に変わりました。 詳しくは 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-E1F3-471E-953D-FFBFB3486A0F"' をクリックしてください。
				msngResult(Count, i) = 0
			Next 
			
		End If
		
	End Sub
	
	''************************************************************************
	'' 概要
	'' frmReComの外で行っていたスクリュー表示設定
	''
	'' 詳細
	'' 訂正履歴：
	''************************************************************************
	Private Sub frmScrewIndiSetting()
		
		'edition情報を分割し、B1行目180kW以上のLfacであればメニューバーにスクリューを表示
		
		Dim strEditionSelect As String
		
		' Mid is 1-based, so this takes characters 21 to 24 of gstrEdition. A shorter string gives
		' a shorter or empty result, which matches neither case.
		strEditionSelect = Mid(gstrEdition, 21, 4)
		
		' Only these two codes change the screw menu. Any other value leaves its visibility as it
		' was.
		If strEditionSelect = "Lfac" Then
			mnuScrew.Visible = True
		ElseIf strEditionSelect = "Ltai" Then
			mnuScrew.Visible = False
		Else
		End If
		
		
	End Sub
	
	''************************************************************************
	'' 概要
	'' frmReComの外で行っていた置換値代入作業
	''
	'' 詳細
	'' 訂正履歴：
	''************************************************************************
	Private Sub frmReplaceValue()
		' Reads the exchange array back using the same index layout that frmReplaceArray writes,
		' gaps included. An index that moves in one routine must move in the other, or a value
		' lands in the wrong field.
		mstrRef = Inouts(1)
		mstrSeri = Inouts(3)
		mintCyl = Inouts(5)
		mintLoad = Inouts(7)
		msngRpm = Inouts(9)
		mstrModel = Inouts(11)
		msngEvCoeff = Inouts(13)
		msngKwCoeff = Inouts(14)
		msngTc = Inouts(15)
		msngTe = Inouts(16)
		msngSh = Inouts(17)
		msngShIn = Inouts(18)
		msngShm = Inouts(19)
		msngScm = Inouts(20)
		msngSc = Inouts(21)
		msngTm = Inouts(22)
		msngToil = Inouts(23)
		
		msngPc = Inouts(25)
		msngPe = Inouts(26)
		msngDrPs = Inouts(27)
		msngDrPd = Inouts(28)
		msngCSL = Inouts(29)
		msngT2S = Inouts(30)
		msngT2 = Inouts(31)
		msngTs = Inouts(32)
		msngT2L = Inouts(33)
		msngPs = Inouts(34)
		msngPm = Inouts(35)
		msngPd = Inouts(36)
		msngVTHH = Inouts(37)
		msngVTHL = Inouts(38)
		
		'結果
		msngRT = Inouts(39)
		msngKw = Inouts(40)
		
		msngEvH = Inouts(42)
		msngEvL = Inouts(43)
		' Flags travel through Inouts as Booleans and come back through CBool. True becomes -1
		' when later compared with an integer, as mflgNotCalc is in frmResultArraySetting.
		mflgWithOC = CBool(Inouts(44))
		mflgDXOC = CBool(Inouts(46)) '記号変更(D,I)→(D,X) 08/10/20
		mflgWOC = CBool(Inouts(49)) '追加 08/11/20
		mflgBooster = CBool(Inouts(51))
		mflgNotCalc = CBool(Inouts(52))
		mflgIntCooler = CBool(Inouts(53))
		mflgGusCooler = CBool(Inouts(54))
		msngRTM = Inouts(55)
		msngRTIC = Inouts(56)
		msngRTGC = Inouts(57)
		msngOHR = Inouts(58)
		
		msngGL = Inouts(60)
		msngGM = Inouts(61)
		msngGH = Inouts(62)
		
		msngGmIc = Inouts(63)
		msngGmGc = Inouts(64)
		msngGmDxOc = Inouts(65)
		msngGmSL = Inouts(67)
		msngQvs = Inouts(68)
		msngQvm = Inouts(69)
		msngQvd = Inouts(70)
		msngQvIc = Inouts(71)
		msngQvGc = Inouts(72)
		msngQvDxOc = Inouts(73)
		msngQvSL = Inouts(75)
		msngCOP = Inouts(76)
		gsngTo = Inouts(77)
		gsngTb = Inouts(78)
		gsngToL = Inouts(79)
		gsngTbL = Inouts(80)
		gsngTu = Inouts(81)
		gsngTf = Inouts(82)
		
		mflgTotalErr = CBool(Inouts(84))
		
		'全検討モード対応のため変数を追加 2009/08/03
		mstrLimitMsg = Inouts(85)
		
		'全検討モード判断フラグを追加
		gblnFlgFatalErr = Inouts(86)
		
		'09/01/14
		gintInitFile = Inouts(87)
		
		'UPGRADE_WARNING: オブジェクト Inouts(gintNEC+87) の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		gstrEdition = Inouts(88)
		
		'09/01/30
		msngJHR = Inouts(89) '電動機効率
		msngOilconsumption = Inouts(91)
		
		'フライホイール
		msngGD2 = Inouts(92)
		gflgFlyWheel = Inouts(93)
		gstrFlyWheel = Inouts(94)
		msngOilaftersepa = Inouts(95)
		
		'Double Effect 用追記 2012/02/02
		msngRTh = Inouts(96)
		msngCOPh = Inouts(97)
		msngCOPt = Inouts(98)
		
	End Sub
	
	''************************************************************************
	'' 概要
	'' frmReComの外で行っていた置換値作成作業
	''
	'' 詳細
	'' 訂正履歴：
	''************************************************************************
	Private Sub frmReplaceArray()
		' Every slot is reset to its default first, so the unused indices (2, 4, 6, 8, 10, 12, 24,
		' 41, 45 and others) never carry values from an earlier call. The index layout below must
		' stay identical to the one read back in frmReplaceValue.
		System.Array.Clear(Inouts, 0, Inouts.Length)
		Inouts(1) = mstrRef
		Inouts(3) = mstrSeri
		Inouts(5) = mintCyl
		Inouts(7) = mintLoad
		Inouts(9) = msngRpm
		Inouts(11) = mstrModel
		Inouts(13) = msngEvCoeff
		Inouts(14) = msngKwCoeff
		Inouts(15) = msngTc
		Inouts(16) = msngTe
		Inouts(17) = msngSh
		Inouts(18) = msngShIn
		Inouts(19) = msngShm
		Inouts(20) = msngScm
		Inouts(21) = msngSc
		Inouts(22) = msngTm
		Inouts(23) = msngToil
		
		Inouts(25) = msngPc
		Inouts(26) = msngPe
		Inouts(27) = msngDrPs
		Inouts(28) = msngDrPd
		Inouts(29) = msngCSL
		Inouts(30) = msngT2S
		Inouts(31) = msngT2
		Inouts(32) = msngTs
		Inouts(33) = msngT2L
		Inouts(34) = msngPs
		Inouts(35) = msngPm
		Inouts(36) = msngPd
		Inouts(37) = msngVTHH
		Inouts(38) = msngVTHL
		
		Inouts(39) = msngRT
		Inouts(40) = msngKw
		
		Inouts(42) = msngEvH
		Inouts(43) = msngEvL
		Inouts(44) = mflgWithOC
		Inouts(46) = mflgDXOC '記号変更(D,I)→(D,X) 08/10/20
		Inouts(49) = mflgWOC '追加 08/11/20
		Inouts(51) = mflgBooster
		Inouts(52) = mflgNotCalc
		Inouts(53) = mflgIntCooler
		Inouts(54) = mflgGusCooler
		Inouts(55) = msngRTM
		Inouts(56) = msngRTIC
		Inouts(57) = msngRTGC
		Inouts(58) = msngOHR
		
		Inouts(60) = msngGL
		Inouts(61) = msngGM
		Inouts(62) = msngGH
		
		Inouts(63) = msngGmIc
		Inouts(64) = msngGmGc
		Inouts(65) = msngGmDxOc '記号変更(D,I)→(D,X) 08/10/20
		Inouts(67) = msngGmSL
		Inouts(68) = msngQvs
		Inouts(69) = msngQvm
		Inouts(70) = msngQvd
		Inouts(71) = msngQvIc
		Inouts(72) = msngQvGc
		Inouts(73) = msngQvDxOc '記号変更(D,I)→(D,X) 08/10/20
		Inouts(75) = msngQvSL
		Inouts(76) = msngCOP
		Inouts(77) = gsngTo
		Inouts(78) = gsngTb
		Inouts(79) = gsngToL
		Inouts(80) = gsngTbL
		Inouts(81) = gsngTu
		Inouts(82) = gsngTf
		Inouts(84) = mflgTotalErr
		'全検討モード対応のため変数を追加 2009/08/03
		Inouts(85) = mstrLimitMsg
		
		'全検討モード判断フラグを追加
		Inouts(86) = gblnFlgFatalErr
		
		'09/01/14
		Inouts(87) = gintInitFile
		
		'UPGRADE_WARNING: オブジェクト Inouts(gintNEC+87) の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		Inouts(88) = gstrEdition
		
		'09/01/30
		Inouts(89) = msngJHR '電動機効率
		Inouts(91) = msngOilconsumption
		
		'フライホイール
		Inouts(92) = msngGD2
		Inouts(93) = gflgFlyWheel
		Inouts(94) = gstrFlyWheel
		Inouts(95) = msngOilaftersepa
		
		'Double Effect 用追記 2012/02/02
		Inouts(96) = msngRTh
		Inouts(97) = msngCOPh
		Inouts(98) = msngCOPt
		
	End Sub
	
	
	Public Sub mnuRefprop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRefprop.Click
		'フライホイール　2011/12/21
		Dim intEntry As Short
		Dim flgErr As Short
		Dim strEntry As String = ""
		
		Dim flgRefprop As Boolean = True
		
		'UPGRADE_WARNING: オブジェクト frmRefpropメンバーのロード呼び出しは適切ではないかもしれません。 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88BED9BB-6E88-43B8-AE84-478B1A9FB80B"' をクリックしてください。
		If Not mnuRefprop.Checked Then
			' The dialog is shown only when switching on, and before any state changes. Its result
			' is not checked, so the switch goes ahead whatever the dialog returns.
			frmRefprop.ShowDialog()
		End If
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		If Not mnuRefprop.Checked Then '終物RefpropをFalse->True
			
			' The flag is set on gobjRefrigerant and then copied to gobjRar1 to gobjRar5. All six
			' objects must agree, so a new property object needs the same line in both branches.
			gobjRefrigerant.FlgRefprop = True
			'add
			gobjRar1.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/09
			gobjRar2.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/09
			gobjRar3.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/10
			gobjRar4.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/10
			gobjRar5.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/27
			
			' The version is copied the same way. It is set only when switching on.
			gintRefpropVer = gintRefpVer
			gobjRefrigerant.intRefpropVer = gintRefpropVer
			' "Add "
			gobjRar1.intRefpropVer = gobjRefrigerant.intRefpropVer '09/02/09
			gobjRar2.intRefpropVer = gobjRefrigerant.intRefpropVer '09/02/09
			gobjRar3.intRefpropVer = gobjRefrigerant.intRefpropVer '09/02/10
			gobjRar4.intRefpropVer = gobjRefrigerant.intRefpropVer '09/02/10
			gobjRar5.intRefpropVer = gobjRefrigerant.intRefpropVer '09/02/27
			
			'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
			gflgRefprop = True
			'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
			mnuRef.Enabled = False
			mnuRefpropB.Enabled = True
			mnuRefprop.Checked = True
			
			'cboRef処理
			cboRef.Items.Clear()
			Dim strListTemp As String
			
			'UPGRADE_WARNING: オブジェクト gobjRefrigerant のメソッド ZList の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
			strListTemp = gobjRefrigerant.ZList()
			
			Dim varList() As String
			Dim i As Integer
			' ZList returns a tab-separated list. Empty pieces, for example from a trailing tab,
			' are skipped so the combo holds no blank entries.
			varList = strListTemp.Split(Chr(9))
			For i = 0 To varList.Length - 1
				'選択順変更 2006/10/11
				If varList(i) = String.Empty Then
				Else
					cboRef.Items.Add((varList(i)))
				End If
			Next i
			' Item 0 is selected first, and then the fifth item is removed. Fewer than five
			' entries makes RemoveAt throw, and an empty list already makes SelectedIndex throw.
			cboRef.SelectedIndex = 0
			
			'2009/01/20 Refprop確定
			cboRef.Items.RemoveAt(4)
			' Cyan marks the refrigerant list as coming from the property library. The off branch
			' sets it back to white.
			cboRef.BackColor = System.Drawing.Color.Cyan
			
			'Refprop使用によるFar4での選択生成冷媒がなくなる 2006/08/03
			If gblnFlgRetrieve Then
				'警告メッセージ
				'UPGRADE_WARNING: オブジェクト modWordReading() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				'09/01/14
				MsgBox(modWordReading(gstrMainWordFile, 208), , "RECIPW")
			End If
		Else
			'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
			If mnuRefprop.Checked = flgRefprop Then
				' flgRefprop is always True, so this test holds whenever the menu was checked,
				' which is every time this branch runs.
				gobjRefrigerant.FlgRefprop = False
				'add
				gobjRar1.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/09
				gobjRar2.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/09
				gobjRar3.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/10
				gobjRar4.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/10
				gobjRar5.FlgRefprop = gobjRefrigerant.FlgRefprop '09/02/27
				
				'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				gflgRefprop = False
				'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
				mnuRef.Enabled = True
				mnuRefpropB.Enabled = False
				' Turning the library off also unchecks mnuRefpropB, so it is not left checked
				' while disabled.
				mnuRefpropB.Checked = False
				mnuRefprop.Checked = False
				
				'Refpropオンで使用できなくなった冷媒を含むファイルを読み込んだ場合の警告 2006/08/03
				If gblnFlgRetrieve Then
					'警告メッセージ
					'UPGRADE_WARNING: オブジェクト modWordReading() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
					'09/01/14
					MsgBox(modWordReading(gstrMainWordFile, 209), , "RECIPW")
				End If
				
				'追加 2009/08/24
				'UPGRADE_WARNING: オブジェクト RefCboSetting の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				RefCboSetting(cboRef, mnuRef.Checked)
				cboRef.BackColor = System.Drawing.Color.White
				
			End If
			
		End If
		
		'Refprop使用によるFar4での選択生成冷媒がなくなる 2006/08/03
		'重複中 2006/08/03
		Call frmSelectFalse() '新規作成に伴う動作 2005/08/29
		Call frmResultFalse() '新規作成に伴う動作 2005/08/29
		Call frmTxtInitialize()
		
		' The refrigerant is read after the list is refilled. The saturation pressures below are
		' therefore computed from the newly active property source.
		mstrRef = Trim(cboRef.Text)
		Dim strPcUnitTemp, strPeUnitTemp As String
		strPcUnitTemp = Trim(cboPc.Text)
		strPeUnitTemp = Trim(cboPe.Text)
		'UPGRADE_WARNING: オブジェクト gobjRefrigerant.Zpres() の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
		'UPGRADE_WARNING: オブジェクト gobjRefrigerant.Zpres() の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
		'UPGRADE_WARNING: オブジェクト IndiUnitCh_Pres() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: オブジェクト gobjRar3.RoundFormat() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtPc.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPcUnitTemp, msngPc), "Off", strPcUnitTemp)
		'UPGRADE_WARNING: オブジェクト IndiUnitCh_Pres() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		'UPGRADE_WARNING: オブジェクト gobjRar3.RoundFormat() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		txtPe.Text = gobjRar3.RoundFormat(IndiUnitCh_Pres(strPeUnitTemp, msngPe), "Off", strPeUnitTemp)
		
		'フライホイール　2011/12/21
		If Not mnuSelectModel.Checked Then
			
			If Not mnuProtect.Checked Then
				mnuRefprop_Click_sR_RefModelChk(intEntry, strEntry, flgErr, strPcUnitTemp, strPeUnitTemp)
				' A flgErr of 0 means the chosen model was not found for this refrigerant. The
				' checks and recalculation are skipped, but the refresh and the setting of
				' gintRefpropFlg still run.
				If flgErr = 0 Then GoTo RefpropFlgSet
			End If
			
			' The Pc/Tc pair and then the Pe/Te pair are passed on with the freshly computed
			' pressures. Both use the second character of gintInitFile, as in txtTe_Leave.
			Call modChkPd(txtPc, txtTc, mnuProtect, strPcUnitTemp, Trim(cboTc.Text), msngPc, msngTc, msngDrPd, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))
			Call modChkPs(txtPe, txtTe, mnuProtect, strPeUnitTemp, Trim(cboTe.Text), msngPe, msngTe, msngDrPs, mstrRef, mstrSeri, mintCyl, CShort(Mid(gintInitFile, 2, 1)))
			
			If gflgCalc = -1 Then
				Call cmdCalc_Click(cmdCalc, New System.EventArgs()) '計算結果取得ルーチン呼び出し
			End If
		End If
		
RefpropFlgSet:
		Call Me.Refresh()
		
		'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		If mnuRefprop.Checked Then
			' 2 records that the library is on and 0 that it is off.
			gintRefpropFlg = 2
			'UPGRADE_WARNING: オブジェクト flgRefprop の新しい既定プロパティへの変更がアプリケーションに影響を与えます。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
		ElseIf Not mnuRefprop.Checked Then
			gintRefpropFlg = 0
		End If
		
		' The wait cursor set at the start is cleared here. A failed model check also clears it
		' in mnuRefprop_Click_sR_RefModelChk.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	''********************************************************************************************
	'' 機能      :   指定された機種が存在するかチェック
	''
	'' 返り値    :
	'' 機能詳細  :   旧Slect Recipに同じコードあり
	''
	'' 備考      :
	''
	'' 機能説明  :   InputNameから呼ばれる
	''
	'' 作成      :   2012/10/17 21:16:20
	''
	'' 変更      :   2014.05.16 ビット数増加
	'' 変更履歴  :   2014.06.06 フライホイール追加
	''********************************************************************************************
	Sub mnuRefprop_Click_sR_RefModelChk(ByRef intEntry As Short, ByRef strEntry As String, ByRef flgErr As Short, ByRef strPcUnit As String, ByRef strPeUnit As String)
		
		' RcRefModelChk reports through flgErr by reference. The caller treats 0 as the model not
		' existing for the refrigerant, series and cylinder count given.
		gobjRar4.RcRefModelChk(gintInitFile, Trim(cboRef.Text), mstrSeri, mintCyl, flgErr)
		
		If flgErr = 0 Then
			
			' The message is shown only when the data came from an archive file. Otherwise the
			' check fails silently.
			If gblnFlgRetrieve Then '書庫ファイル読込なのか 10/02/22
				'モデリストにありません
				'UPGRADE_WARNING: オブジェクト modWordReading() の既定プロパティを解決できました。 詳しくは、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
				MsgBox(modWordReading(gstrMainWordFile, 254), , "RECIPW")
			End If
			' The cursor is reset here because the caller exits straight after a failed check and
			' never reaches its own reset.
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
	End Sub
End Class
End Namespace
