' Keeps a single-stage calculation form in step with user input. Unit combo boxes re-express a
' stored global value in the newly chosen unit and rewrite only the matching text box. The
' refrigerant combo and the economizer check box update shared global flags and options, then call
' frmSingMainComputing. F1 on a control opens a numbered help topic. mblnFlgSLoad makes handlers
' return early while the form loads, and mblnFlgSChange is cleared while code writes text boxes so
' that handlers which test it do not treat those writes as user edits.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
Partial Friend Class frmSing
	Inherits System.Windows.Forms.Form
	
#Region "Windows フォーム デザイナで生成されたコード "
	Public WithEvents tvwModel As System.Windows.Forms.TreeView
#End Region
	
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboKW_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboKW.SelectedIndexChanged
		
		'mblnFlgSLoad:
		'起動時にフォームがロードされる時、フォーム上の全てのコントロールが初期化される。
		'コントロールの初期化時（ユーザーが設定する前）にChangeイベントが発生し、その処理中で
		'各計算項目の値が変更されるのを防止するためのフラグである
		
		If mblnFlgSLoad Then Exit Sub
		
		'mblnFlgSChange:
		'cboRef_Change(), txtXx_GotFocus(), cbophould210SelectedIndexChanged 処理中に、
		'TRUE: ユーザーによる仕様変更 としてこのイベントのコードを実行
		'FALSE: コード上の処理 として計算項目の値を変更しない
		
		mblnFlgSChange = False
		
		Dim dblTmp As Double
		Dim strKW As String : strKW = cboKW.Text
		' The conversion always starts from the stored gdblKw rather than from the text box, so
		' switching units back and forth does not build up rounding error; only the displayed text
		' changes.
		dblTmp = IndiUnitCh_Power(strKW, gdblKw)
		txtBkw.Text = RoundFormat(dblTmp, strKW)
		
		' Setting the flag back to True lets handlers such as cboRpm_SelectedIndexChanged,
		' cboRpm_KeyPress and cboShortcutRotor_TextChanged act on user input again; they return
		' early while it is False.
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboKW_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboKW.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		' Keys modifier flags sit above the low 16 bits, so integer division by &H10000 leaves
		' just the modifiers: Shift+F1 is KeyData &H10070, which gives Shift = 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				' Shares help topic 22 with the refrigeration capacity combo cboRT.
				Call MsgHelp(22)
		End Select
	End Sub
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboPd_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPd.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'吐出圧力
		Dim dblTmp As Double
		Dim strPd As String : strPd = cboPd.Text
		' Discharge and suction pressure both go through IndiUnitCh_Pres, each from its own global
		' (gdblPd here, gdblPs in cboPs).
		dblTmp = IndiUnitCh_Pres(strPd, gdblPd)
		txtPd.Text = RoundFormat(dblTmp, strPd)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboPd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPd.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(5)
		End Select
	End Sub
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboPs_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPs.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'吸込圧力
		Dim dblTmp As Double
		Dim strPs As String : strPs = cboPs.Text
		dblTmp = IndiUnitCh_Pres(strPs, gdblPs)
		txtPs.Text = RoundFormat(dblTmp, strPs)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboPs_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboPs.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(5)
		End Select
	End Sub
	
	'************************************************************************************************
	'　機能： 冷媒コンボボックスにて冷媒が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboRef_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRef.SelectedIndexChanged
		
		'2002.12.09
		Dim intIdx As Integer
		Dim bytFileNum As Byte
		Dim strRefpropPath As String
		Dim strBuf As String
		
		' When gblnFlgRetrieve is False the handler returns before gstrRef is touched, so the
		' selection changes nothing else.
		If gblnFlgRetrieve = False Then Exit Sub
		
		'mblnFlgSLoad:
		'起動時にフォームがロードされる時、フォーム上の全てのコントロールが初期化される。
		'コントロールの初期化時（ユーザーが設定する前）にChangeイベントが発生し、その処理中で
		'各計算項目の値が変更されるのを防止するためのフラグである
		
		If mblnFlgSLoad Then Exit Sub
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' The previous refrigerant is saved in mstrRefMemo before gstrRef takes the new combo
		' text; every check below reads gstrRef.
		mstrRefMemo = gstrRef
		gstrRef = cboRef.Text
		Dim strProtect As String
		Dim objOilCooler As frmOilCooler
		' intIdx marks whether the DME file check passed: it stays 0 for other refrigerants,
		' becomes 100 once the DME branch starts, and is set back to 0 by ErrHandler.
		intIdx = 0
		
		'==================
		'DME対応 2003.12.19
		'******  2002.12.09現在、FORTRAN側で対応が難しいため、暫定対応 *************
		If gstrRef = "DME" Then
			' From here any failure to find, open or read the DME fluid file jumps to ErrHandler
			' instead of raising.
			On Error GoTo ErrHandler
			intIdx = 100
			strRefpropPath = GetRefpropPath(gintRefpropVer) & "\fluids\DME.FLD"
			bytFileNum = FreeFile()
			
			' Only one line is read before the loop exits, so this block just confirms that the
			' file under the Refprop path can be opened and read.
			FileOpen(bytFileNum, strRefpropPath, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
			Do Until EOF(bytFileNum)
				strBuf = LineInput(bytFileNum)
				Exit Do
			Loop 
			FileClose(bytFileNum)
		Else
			' Refrigerants other than DME skip the file check and its warning.
			GoTo MySkip
		End If
		
' Reached either by falling through after a successful DME read (intIdx 100, no warning) or by
' Resume from ErrHandler (intIdx 0).
NoRefProp: 
		' Turns the handler off so errors in the rest of the method are raised normally.
		On Error GoTo 0
		If intIdx <= 0 Then
			Call MsgWarning(91)
			Refresh()
			' Changing SelectedIndex raises this event again, so a nested run handles the default
			' refrigerant and resets gstrRef to it; this call then continues at MySkip with that
			' value.
			cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef, enmRef)
		End If
MySkip: 
		' The code returned by ProtectRefrigerant decides authorization. "Y" reverts the selection
		' and clears gblnFlgRefRef, "R" and "RI" set it, and "N" clears it.
		strProtect = ProtectRefrigerant(gstrRef)
		
		Select Case strProtect
			Case "Y" 'Not Authorizd
				Call MsgWarning(23)
				' The revert re-enters this handler through SelectedIndexChanged, in the same way
				' as the DME fallback.
				cboRef.SelectedIndex = GetComboBoxListIndex(InitializeRef, enmRef)
				gblnFlgRefRef = False
				
				'R125 Add 2017.8.27
			Case "R", "RI"
				If strProtect = "RI" Then
					Call MsgWarning(36)
					'SELv-JW油冷却の条件設定画面で「R125仕様検討可能」を表示するため
					If gstrFlgOCA = "Y" Then
						' "YR" is set before the dialog opens so frmOilCooler can read it while it
						' is shown modally.
						gstrFlgOCW = "YR"
						objOilCooler = New frmOilCooler
						Call objOilCooler.ShowDialog()
					End If
				End If
				gblnFlgRefRef = True 'JWリバイバルキャンペーン依頼書判定に影響あり！
			Case "N"
				gblnFlgRefRef = False
			' Any other code leaves gblnFlgRefRef as it was.
			Case Else
		End Select
		
		If gstrRef = "R134a" Then
			Call MsgNote(18)
		End If
		
		'冷媒 Added 2013/11/06 Start
		If Mid(gstrEdition, 16, 4) = "Umyk" Then
			If gstrRef = "R134a" Then
				Call MsgNote(42)
			End If
		End If
		'冷媒 Added 2013/11/06 End
		
		'20120730
		Select Case gstrSeri
			' Series "J" never shows the ammonia note. For every other series it depends on
			' characters 11 to 14 of the edition string.
			Case "J"
			Case Else
				If gstrRef = "AMMONIA" Then
					If Mid(gstrEdition, 11, 4) = "Pjpn" Or Mid(gstrEdition, 11, 4) = "Plab" Then
						Call MsgNote(19)
					End If
				End If
		End Select
		
		Refresh()
		
		' The oil temperature is set again from series and diameter on every refrigerant change,
		' whatever the refrigerant is.
		gdblToil = InitializeToil(gstrSeri, gstrDiam)
		
		'===============================================Add 2010.08.11 Start 高圧対応　油挿入OPをデフォルトｵﾝに
		If gstrRef = "R134a" Or gstrRef = "R404A" Or gstrRef = "R507A" Then
			' For these three refrigerants the menu is forced unchecked, so the False branch
			' always runs: note 8 is shown and then StopOilInjection is applied. With series "i"
			' the menu is left as it was and StopOilInjection is not called.
			If gstrSeri <> "i" Then 'Add 2010.11.02
				mnuInjStop.Checked = False
				Select Case mnuInjStop.Checked
					Case False
						Call MsgNote(8)
						gblnFlgInjStop = StopOilInjection(mnuInjStop)
					Case True
						gblnFlgInjStop = StopOilInjection(mnuInjStop)
				End Select
				Refresh()
			End If 'Add 0201
		Else 
			' For every other refrigerant the menu is forced checked, so only StopOilInjection
			' runs and no note is shown. Example: "R22" with any series takes this path.
			mnuInjStop.Checked = True
			Select Case mnuInjStop.Checked
				Case False
					Call MsgNote(8)
					gblnFlgInjStop = StopOilInjection(mnuInjStop)
				Case True
					gblnFlgInjStop = StopOilInjection(mnuInjStop)
			End Select
			Refresh()
		End If
		'===============================================Add 2010.08.11 End 高圧対応　油挿入OPをデフォルトｵﾝに
		
		'■注油関連
		gdblSHoil = -1
		' Both oil values go back to -1 on every refrigerant change before InitializePropOil
		' receives them with the oil flags.
		gdblDoil = -1
		Call InitializePropOil(gstrRef, gstrFlgOil, gintFlgPN46, gdblSHoil, gdblDoil)
		
		'// 20080201 CO2設定
		'--------------------------------------------------------
		If gstrRef = "CO2" Then
			With chkElectromizer
				' If the box was checked, this change raises chkElectromizer_CheckStateChanged,
				' which sets gstrFlgLsc to "N", zeroes the intermediate values, hides their fields
				' and recomputes before this method continues.
				.CheckState = System.Windows.Forms.CheckState.Unchecked
				.Enabled = False
			End With
			gdblSL = 0
			With mnuSL
				.Enabled = False
				.Checked = False
			End With
			If gstrFlgOCD = "Y" Then 'OCD設定
				Call NullDeoc()
				' gstrFlgLsc has just been set to "N" by the economizer handler when the box was
				' checked, so gdblShm is then also zeroed.
				If gstrFlgLsc = "N" Then gdblShm = 0
			End If
			If gstrFlgOCA = "Y" Then 'OCA設定
				Call NullLiq()
			End If
			If gstrFlgOCT = "N" Then 'OCA,OCD,OCE設定
				gstrFlgOCW = "Y"
			End If
			Call PictureCycleSingle()
		Else
			' Other refrigerants re-enable the economizer box and the SL menu but do not restore
			' their earlier check states.
			chkElectromizer.Enabled = True
			mnuSL.Enabled = True
		End If
		'--------------------------------------------------------
		
		If gstrRef = "CO2" Then
			' With Option Strict Off the number is converted to text. The default subcooling is 0
			' for CO2, 9 under the "FI" unit system and 5 otherwise.
			txtSc.Text = (0)
		Else
			If gstrUnitSystem = "FI" Then
				txtSc.Text = (9)
			Else
				txtSc.Text = (5)
			End If
		End If
		
		Call frmSingtxtPHTempKeyPress()
		
		'混合冷媒はゲージ圧力やガス密度が実際とは異なるため、ユーザーに注意を促す 2002.12.24
		If Microsoft.VisualBasic.Right(gstrRef, 3) = "MIX" Then Call MsgWarning(100) 'MIX表示の追加 2004.07.09
		
		' The full calculation runs last, after every global above has been updated for the new
		' refrigerant.
		Call frmSingMainComputing()
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
		' Keeps the normal path from falling into ErrHandler.
		Exit Sub
ErrHandler: 
		intIdx = 0
		' Resume clears the error and continues at NoRefProp with intIdx 0, so warning 91 is shown
		' and the default refrigerant is restored.
		Resume NoRefProp
	End Sub
	
	Private Sub cboRef_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRef.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(2)
		End Select
	End Sub
	
	Private Sub cboRpm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpm.TextChanged
	End Sub
	
	'************************************************************************************************
	'　機能： SLV回転数コンボボックスにて回転数が選択された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboRpm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRpm.SelectedIndexChanged
		
		If mblnFlgSLoad Then 'mblnFlgSLoad:
			'起動時にフォームがロードされる時、フォーム上の全てのコントロールが初期化される。
			'コントロールの初期化時（ユーザーが設定する前）にChangeイベントが発生し、その処理中で
			'各計算項目の値が変更されるのを防止するためのフラグである
			Exit Sub
		End If
		
		' A speed choice is ignored while code is updating fields, as well as during load.
		If Not mblnFlgSChange Then 'FALSE: 各項目のユーザーによる変更禁止
			Exit Sub
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' CDbl raises an exception if the combo text is not numeric, and gdblRpmInputH keeps its
		' old value.
		gdblRpmInputH = CDbl(cboRpm.Text)
		Call frmSingMainComputing()
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboRpm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRpm.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				' The help topic depends on unit system and gstrLeng. gstrLeng must equal "LL"
				' padded to six characters: "FI" with "LL    " gives 54, any other "FI" value
				' gives 53, and the non-FI cases give 25 or 14.
				If gstrUnitSystem = "FI" Then
					If gstrLeng = "LL    " Then
						Call MsgHelp(54)
					Else
						Call MsgHelp(53)
					End If
				Else
					If gstrLeng = "LL    " Then
						Call MsgHelp(25)
					Else
						Call MsgHelp(14)
					End If
				End If
		End Select
	End Sub
	
	Private Sub cboRpm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboRpm.KeyPress
		
		Dim KeyAscii As Short
		KeyAscii = Asc(eventArgs.KeyChar)
		
		' Enter runs frmSingboxCompKeyPress and returns before the KeyChar write-back, so unlike
		' cboShortcutRotor_KeyPress the Enter key is not marked Handled here.
		If KeyAscii = 13 Then 'ENTER Key
			KeyAscii = 0
			Call frmSingboxCompKeyPress()
			Exit Sub
		End If
		
		If Not mblnFlgSChange Then
			Exit Sub
		End If
		' For series "10S/11S" with type "H" or "F", typed characters do not trigger
		' frmSingboxCompChange.
		If gstrSeri = "10S/11S" Then
			If gstrFlgType = "H" Or gstrFlgType = "F" Then
				Exit Sub
			End If
		End If
		
		' KeyPress fires before the character reaches the combo text, so frmSingboxCompChange sees
		' the text as it was before this key.
		Call frmSingboxCompChange()
		' Enter has already returned, so this writes the typed character back unchanged and
		' Handled stays False.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboRT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRT.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'冷凍能力
		Dim dblTmp As Double
		Dim strRT As String
		strRT = cboRT.Text
		' Refrigeration capacity uses IndiUnitCh_Heat from gdblRt; as with the other unit combos,
		' the global itself is not changed.
		dblTmp = IndiUnitCh_Heat(strRT, gdblRt)

		txtRt.Text = RoundFormat(dblTmp, strRT)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboRT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboRT.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(22)
		End Select
	End Sub
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboSc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSc.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'過冷却度
		Dim dblSc As Double
		Dim strSc As String
		strSc = cboSc.Text
		' Subcooling and superheat fields go through IndiUnitCh_dTemp, while the temperature
		' fields cboTc and cboTe use IndiUnitCh_Temp; keep that split when adding similar fields.
		dblSc = IndiUnitCh_dTemp(strSc, gdblSc)

		txtSc.Text = RoundFormat(dblSc, strSc)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboSc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSc.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	Private Sub cboScm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboScm.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'過冷却度
		Dim dblScm As Double
		Dim strScm As String
		strScm = cboScm.Text
		' gdblScm belongs to the intermediate fields shown only while the economizer box is
		' checked, but it is converted whenever its unit changes.
		dblScm = IndiUnitCh_dTemp(strScm, gdblScm)

		txtScm.Text = RoundFormat(dblScm, strScm)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboScm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboScm.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	Private Sub cboSh_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSh.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		'過熱度
		Dim dblSh As Double
		Dim strSh As String
		strSh = cboSh.Text
		dblSh = IndiUnitCh_dTemp(strSh, gdblSh)

		txtSh.Text = RoundFormat(dblSh, strSh)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboSh_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSh.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	Private Sub cboShm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShm.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		Dim dblShm As Double '過熱度
		Dim strShm As String
		strShm = cboShm.Text
		' gdblShm may have been zeroed by the CO2 path of cboRef_SelectedIndexChanged, in which
		' case 0 is shown in the new unit.
		dblShm = IndiUnitCh_dTemp(strShm, gdblShm)
		
		txtShm.Text = RoundFormat(dblShm, strShm)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboShm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboShm.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	'           SELv-1KE-OF (20Hz) 2008.08.19
	Private Sub cboShortcutRotor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboShortcutRotor.TextChanged
		
		'mblnFlgSChange:
		'cboRef_Change(), txtXx_GotFocus(), cbophould210SelectedIndexChanged 処理中に、
		'TRUE: ユーザーによる仕様変更 としてこのイベントのコードを実行
		'FALSE: コード上の処理 として計算項目の値を変更しない
		
		If Not mblnFlgSChange Then Exit Sub
		
		'### 2008/9/1 計算条件入力にて抜けたロータタイプを戻す ###
		
		Call frmSingboxCompChange()
	End Sub
	
	Private Sub cboShortcutRotor_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboShortcutRotor.KeyPress
		
		Dim KeyAscii As Short
		KeyAscii = Asc(eventArgs.KeyChar)
		
		' Enter becomes character code 0 after frmSingboxCompKeyPress runs, so the write-back
		' below sets Handled and the combo never receives the Enter. Other keys pass through
		' unchanged.
		If KeyAscii = 13 Then 'ENTER Key
			KeyAscii = 0
			Call frmSingboxCompKeyPress()
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboTc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTc.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		Dim dblTc As Double
		Dim strTc As String
		strTc = cboTc.Text
		' Condensing and evaporating temperature fields convert from gdblTc and gdblTe with the
		' same pattern as the other unit combos.
		dblTc = IndiUnitCh_Temp(strTc, gdblTc)

		txtTc.Text = RoundFormat(dblTc, strTc)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboTc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTc.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	'************************************************************************************************
	'　機能： 表示単位系選択用コンボボックスにて単位系が変更された時の処理
	'　入力： なし
	'　出力： なし
	'************************************************************************************************
	Private Sub cboTe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTe.SelectedIndexChanged
		
		If mblnFlgSLoad Then Exit Sub
		
		mblnFlgSChange = False
		
		Dim dblTe As Double
		Dim strTe As String
		strTe = cboTe.Text
		dblTe = IndiUnitCh_Temp(strTe, gdblTe)

		txtTe.Text = RoundFormat(dblTe, strTe)
		
		mblnFlgSChange = True
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cboTe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTe.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				Call MsgHelp(6)
		End Select
	End Sub
	
	
	'========================================================
	'演算処理
	'========================================================
	Private Sub chkElectromizer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkElectromizer.CheckStateChanged
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Unchecking clears values only when gstrFlgLsc was "Y". Any state other than checked or
		' unchecked resets the cursor and leaves without redrawing or recomputing.
		Select Case chkElectromizer.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				If gstrFlgLsc = "Y" Then
					gstrFlgLsc = "N"
					' The intermediate temperature, pressure and flow globals are zeroed so the
					' next calculation does not carry over values from the economizer cycle.
					gdblTm = 0
					gdblPm = 0
					gdblGm = 0
					gdblGmLsc = 0
					gdblGmOcd = 0
					gdblGmSl = 0
					' The intermediate superheat and subcooling inputs are hidden together with
					' their unit combos and shown again when the box is checked.
					cboShm.Visible = False
					cboScm.Visible = False
					txtShm.Visible = False
					txtScm.Visible = False
				End If
			Case System.Windows.Forms.CheckState.Checked
				gstrFlgLsc = "Y"
				
				cboShm.Visible = True
				cboScm.Visible = True
				
				txtShm.Visible = True
				txtScm.Visible = True
			Case Else
				Cursor.Current = System.Windows.Forms.Cursors.Default
				Exit Sub
		End Select
		
		' The cycle picture is redrawn and the form refreshed before the calculation, so the
		' diagram matches the new economizer state while computing runs.
		Call PictureCycleSingle()
		Refresh()
		Call frmSingMainComputing()
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub chkElectromizer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chkElectromizer.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.F1
				' F1 on the economizer box opens help topic 27.
				Call MsgHelp(27) '2004/02/09
		End Select
	End Sub
	
End Class
End Namespace
