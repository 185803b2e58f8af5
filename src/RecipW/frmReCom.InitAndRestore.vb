' Sets up the two-stage reciprocating compressor form: its menus, combos, units and performance
' page come from the edition string and customize flags. When a project id is set, it also
' restores the saved project into the form. Init runs in a fixed order: fonts and combos first,
' then edition-driven unit and performance menus, then REFPROP probing, and last the project
' restore. The restore chain copies project data into fields (ProjectToRecipw), fields into text
' boxes (sTxtValChng), flags into menu checks (ProjectToControl) and menu actions (IntRetrieve),
' then recalculates and recolours. KeyPress clears results and filters every key through
' modChkKeyPres.
Imports CalroLio.Common

Namespace RecipW
Partial Friend Class frmReCom
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	Private Sub frmReCom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Asc returns an Integer, which is narrowed to Short here because modChkKeyPres works on a
		' Short key code.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        
        '単位がkW/RT,bar/in-Hgの時、値が設定されないため
        frmResultFalse() '2009/07/16

        ' modChkKeyPres decides whether the key is acceptable; frmResultFalse has already run, so
        ' results are cleared even for keys that end up rejected.
        Call modChkKeyPres(KeyAscii)
		
        ' The possibly changed code is written back, so a filter can also replace the typed
        ' character rather than only drop it.
        eventArgs.KeyChar = Chr(KeyAscii)
		' A code of 0 means the key was rejected; Handled stops the control from receiving it.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub
    ''' <summary>frmReCom の Load イベントを処理します。</summary>
    ''' <param name="eventSender">イベント ソース。</param>
    ''' <param name="eventArgs">イベント引数</param>
    Private Sub frmReCom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub
    '************************************************
	'処理概要　：　初期化処理
	'処理説明　：
	'戻り値　　：　
	'************************************************
	
    'UPGRADE_WARNING: イベント frmReCom.Initialize はインスタンス化時に発生します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' をクリックしてください。
	Private Sub Init()
		
		' These locals are handed to frmReCom_Load_frmRcompValInitSetting; intPage and intJpn then
		' pick the performance and unit menus, and blnCalc and dblPr are reused as scratch in the
		' REFPROP probes.
		Dim int2Sync As Short
		Dim intJpn As Short
		Dim strFileName As String = String.Empty
		
		Dim blnCalc As Boolean
		Dim dblPr As Double
		Dim intPage As Short

		'カーソルを「砂時計」にする（Form_Load終了時に戻す）
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		gstrFrmArea = "レシプロ単機二段"
		
		'タイトルバーといろは展開
        '2013/3/15 26%対応()
        Call ReadFileCustomize()

        ' The same gstrFlgCus(1) entry later overrides the unit index chosen from the edition.
        gstrUnitSystem = gstrFlgCus(1)

		gintInitFile = 11
		Call modPictCenter_frmReCom(Me)
		
		frmFontSetting()
		
		'フォント変更
		Call ChangeFontStyle(Me)
		
		' ---------------------------------------------
		'各コントロールの初期値を設定
		' ---------------------------------------------

		' 冷媒
		Call RefCboSetting(cboRef, CShort(mnuRef.Checked))
		
		' mstrRef is taken only after RefCboSetting has filled cboRef; the REFPROP probes and the
		' project restore both read it.
		mstrRef = Trim(cboRef.Text) '2006/06/19 ADD
		
		'ComboBox
		Call frmCboTempPresSetting()
		
		' If none of the edition cases below matches, intPage and intJpn keep whatever they hold
		' after this call.
		Call frmReCom_Load_frmRcompValInitSetting(int2Sync, strFileName, intPage, intJpn, dblPr, blnCalc)
		Call frmCompSetting()
		
		'リストボックス　２００７年２月１９日　追加(frmReComMsng.frm)
		Call frmReComMsngLoad()
		
		
		'アメリカンインジ
        Call modFileNameSetting(mnuUSIndi)
		
		Call frmCaptionSetting()
		
		'2006/11/07 title
        Me.Text = modWordReading(gstrMainWordFile, 2) + "- Project:" + gstrProjectName


		Dim strEditionSelect As String
		' Mid is 1-based, so this takes characters 11 to 14 of the edition string, e.g. "Pusa".
		strEditionSelect = Mid(gstrEdition, 11, 4)

		' Each edition code maps to a performance page and a default unit index; for example
		' "Pusa" gives page 1 and unit 2.
		Select Case strEditionSelect
			Case "Plab"
				intPage = 0
				intJpn = 0   'gintFlgMnuPerformance = 0
			Case "Pjpn"
				intPage = 4
				intJpn = 0   'gintFlgMnuPerformance = 4
			Case "Pusa"
				intPage = 1
				intJpn = 2
			Case "Peur"
				intPage = 2
				intJpn = 0
			Case "Paus"
				intPage = 3
				intJpn = 0
		End Select

		' An SI, GI or FI customize flag takes precedence over the edition default; for example
		' "Pusa" with "SI" ends with intJpn 0, so the first unit menu is applied.
		Select Case gstrFlgCus(1)
			Case "SI"
				intJpn = 0
			Case "GI"
				intJpn = 1
			Case "FI"
				intJpn = 2
		End Select

		' Units are applied by invoking the menu click handler rather than setting fields
		' directly, so all its side effects run; a value outside 0 to 2 applies no unit.
		If intJpn = 0 Then
			mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
		ElseIf intJpn = 1 Then
			mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
		ElseIf intJpn = 2 Then
			mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
		End If


		' Same approach for the performance page; values outside 0 to 4 leave the page as set
		' earlier.
		If intPage = 0 Then
			mnuPerformance_Click(_mnuPerformance_0, New System.EventArgs())
		ElseIf intPage = 1 Then
			mnuPerformance_Click(_mnuPerformance_1, New System.EventArgs())
		ElseIf intPage = 2 Then
			'2006/03/01 BUG
			mnuPerformance_Click(_mnuPerformance_2, New System.EventArgs())
		ElseIf intPage = 3 Then
			mnuPerformance_Click(_mnuPerformance_3, New System.EventArgs()) '#Aus
		ElseIf intPage = 4 Then
			mnuPerformance_Click(_mnuPerformance_4, New System.EventArgs())
		End If

		' This visibility is overwritten later by the Umyk edition check, which alone decides the
		' final state of lblEdition.
		lblEdition.Visible = gflgEditionIndi
		If gflgEditionIndi = True Then
			mnuEdition.Checked = True
		End If

		If gflgCalc = True Then
			mnuCbtn.Checked = True
		End If
		
		' The selection frame starts hidden; mnuSelectModel handling during project restore is
		' what brings selection back.
		fraSelect.Visible = False
		
		If gblnFlgCus(1) = True Then
			mnuOptionB.Visible = True
		Else
			mnuOptionB.Visible = False
		End If
		
		If gblnFlgCus(2) = True Then
			mnuOptionC.Visible = True
		Else
			mnuOptionC.Visible = False
		End If

		' Runs after the unit and performance clicks and before the menu setting routines that
		' follow.
		Call modEditionWordLoad(mnuUSIndi, gstrEdition)

		'メニューコントロールの初期設定
		Call frmUsIndiSetting()
		Call frmMnuScrollSetting()

		Call frmScrewIndiSetting()
		
        Call frmOilConIndiSetting()
		
		
		
		'recip  reciprocating
		'wc     water cooling
		'rw     remote water cooling
		'upc5   universal pro c5
		'leur   Europe
		
		'#Pub & #Rw
		If Mid(gstrEdition, 16, 4) = "Upcg" And Mid(gstrEdition, 21, 4) <> "Leur" Then
			' For a Upcg edition outside Leur, both REFPROP menus are hidden and no probing is
			' done.
			mnuRefprop.Visible = False
			mnuRefpropB.Visible = False
		Else
			' Each probe saves FlgRefprop, forces REFPROP on with a given version, asks for the
			' pressure at msngTc, and restores the saved flag, so the probe leaves the refrigerant
			' object's mode unchanged apart from intRefpropVer.
			With gobjRefrigerant
				blnCalc = .FlgRefprop
				.FlgRefprop = True
				.intRefpropVer = 601
				dblPr = 100
				dblPr = .Zpres(mstrRef, msngTc)
				' A non-positive pressure is taken as that version being unusable; the flag is
				' only ever set True here, never cleared.
				If dblPr <= 0 Then
					gintRefpVer6 = True
				End If
				.FlgRefprop = blnCalc
			End With
			With gobjRefrigerant
				blnCalc = .FlgRefprop
				.FlgRefprop = True
				.intRefpropVer = 700
				dblPr = 100
				dblPr = .Zpres(mstrRef, msngTc)
				If dblPr <= 0 Then
					gintRefpVer7 = True
				End If
				.FlgRefprop = blnCalc
			End With
			With gobjRefrigerant
				blnCalc = .FlgRefprop
				.FlgRefprop = True
				.intRefpropVer = 800
				dblPr = 100
				dblPr = .Zpres(mstrRef, msngTc)
				If dblPr <= 0 Then
					gintRefpVer8 = True
				End If
				.FlgRefprop = blnCalc
			End With
			' Menus are hidden only when all three versions (601, 700, 800) failed; one working
			' version keeps them visible.
			If gintRefpVer6 And gintRefpVer7 And gintRefpVer8 Then
				mnuRefprop.Visible = False
				mnuRefpropB.Visible = False
			End If
		End If
		
		' The second REFPROP menu always starts disabled, whatever the probes found.
		mnuRefpropB.Enabled = False

		' mnuScroll is hidden regardless of what frmMnuScrollSetting set just before.
		mnuScroll.Visible = False
		
		'カーソルを元に戻す
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' -----------------
		'プロジェクトロード
		' -----------------
	
		lblEdition.Visible = True
		'#Umyk
		If Not Mid(gstrEdition, 16, 4) = "Umyk" Then
			' lblEdition stays visible only when characters 16 to 19 of the edition are "Umyk".
			lblEdition.Visible = False
		End If
		
		' +++ プロジェクトから 2003 . 7 .29 +++
		' ----------------------------
		'プロジェクトからロードのケース
		' ----------------------------
		If gstrProjectId Is Nothing Or "".Equals(gstrProjectId) Then
		Else
			'   それ以外
			Dim strProject(365) As String
			' strProject holds 366 entries (indices 0 to 365); it is filled here and read back by
			' ProjectToRecipw after the combos have been rebuilt.
			Call RecipwToProject(strProject)
			Dim strRef As String
			Dim strLoad As String
			' mstrRef and mintLoad are copied before the combo rebuilds and written back
			' afterwards, so the reference and load in effect before the rebuild are the ones
			' reapplied.
			strRef = mstrRef
			strLoad = CStr(mintLoad)
			' gintRefpropFlg chooses the refrigerant lists to add: 1 the plain list, 2 REFPROP, 3
			' both REFPROP lists; any other value adds none.
			If gintRefpropFlg = 1 Then
				Call AddCboRef()
			ElseIf gintRefpropFlg = 2 Then
				Call AddRefprop()
			ElseIf gintRefpropFlg = 3 Then
				Call AddRefprop()
				Call AddRefpropB()
			End If
			' Order matters: the refrigerant combo is rebuilt and set before series and cylinders,
			' and the load is restored before its own combo is rebuilt.
			Call ChangeCboRef()
			cboRef.Text = strRef
			Call ChangeCboSeri()
			Call ChangeCboCyl()
			mintLoad = CShort(strLoad)
			Call ChangeCboLoad()
			' Field values from the project are applied before sTxtValChng formats them and before
			' ProjectToControl and IntRetrieve restore menus.
			Call ProjectToRecipw(strProject)
			Call sTxtValChng()
			Call ProjectToControl()
			Call IntRetrieve()
			' The recalculation runs after all inputs and menus are restored; colours are applied
			' last.
			Call cmdCalcInitClick()
			Call changeColor()
			' Marks that the form has been filled from a project.
			gblnFlgRetrieve = True
		End If

	End Sub
	
	
	''' <summary>
	''' Each text box colour comes from a case-insensitive name: blue, black, green or red. FromOle
	''' reads the value as BGR, so &amp;HFF0000 is blue and &amp;HFF is red. For txtSc, txtShm,
	''' txtSh and txtScm an unknown name falls back to green; for txtPc, txtTc, txtTe and txtPe the
	''' colour is left unchanged.
	''' </summary>
	Private Sub changeColor()
		'2009/06/02 start
		
		If "blue".Equals(gstrFlgColorTxtPc.ToLower()) Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtPc.ToLower()) Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtPc.ToLower()) Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtPc.ToLower()) Then
			txtPc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If "blue".Equals(gstrFlgColorTxtSc.ToLower()) Then
			txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtSc.ToLower()) Then
			txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtSc.ToLower()) Then
			txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtSc.ToLower()) Then
			txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		Else
			txtSc.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
		End If
		
		If "blue".Equals(gstrFlgColorTxtTc.ToLower()) Then
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtTc.ToLower()) Then
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtTc.ToLower()) Then
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtTc.ToLower()) Then
			txtTc.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If "blue".Equals(gstrFlgColorTxtShm.ToLower()) Then
			txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtShm.ToLower()) Then
			txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtShm.ToLower()) Then
			txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtShm.ToLower()) Then
			txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		Else
			txtShm.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
		End If
		
		If "blue".Equals(gstrFlgColorTxtSh.ToLower()) Then
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
			' mnuSh is enabled only when txtSh has a recognised colour name; the fallback branch
			' leaves it as it was.
			mnuSh.Enabled = True
		ElseIf "black".Equals(gstrFlgColorTxtSh.ToLower()) Then
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
			mnuSh.Enabled = True
		ElseIf "green".Equals(gstrFlgColorTxtSh.ToLower()) Then
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
			mnuSh.Enabled = True
		ElseIf "red".Equals(gstrFlgColorTxtSh.ToLower()) Then
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
			mnuSh.Enabled = True
		Else
			txtSh.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
		End If
		
		If "blue".Equals(gstrFlgColorTxtTe.ToLower()) Then
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtTe.ToLower()) Then
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtTe.ToLower()) Then
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtTe.ToLower()) Then
			txtTe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If "blue".Equals(gstrFlgColorTxtPe.ToLower()) Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtPe.ToLower()) Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtPe.ToLower()) Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtPe.ToLower()) Then
			txtPe.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		End If
		
		If "blue".Equals(gstrFlgColorTxtScm.ToLower()) Then
			txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF0000)
		ElseIf "black".Equals(gstrFlgColorTxtScm.ToLower()) Then
			txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(&H0)
		ElseIf "green".Equals(gstrFlgColorTxtScm.ToLower()) Then
			txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
		ElseIf "red".Equals(gstrFlgColorTxtScm.ToLower()) Then
			txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFF)
		Else
			txtScm.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
		End If
		'2009/06/02 End
	End Sub
	
	'------------------------------------------------------------------------------
	' Retrieve : プロジェクトからRETRIVE
	'------------------------------------------------------------------------------	
	
	Private Sub IntRetrieve()
		'-> INPUT
		
		Dim sngRpm As Single
		' These locals hold the series, cylinder count, rpm and load so they can be put back after
		' model selection.
		Dim strSeri As String
		Dim intCyl As Short
		Dim intLoad As Short
		'<-
		'ユニット
		
		If gintRMnuUnit = 0 Then
			' Units are re-applied through the click handler, as in Init, so unit-dependent
			' displays follow the project setting.
			Call mnuUnit_Click(_mnuUnit_0, New System.EventArgs())
		ElseIf gintRMnuUnit = 1 Then 
			Call mnuUnit_Click(_mnuUnit_1, New System.EventArgs())
		ElseIf gintRMnuUnit = 2 Then 
			Call mnuUnit_Click(_mnuUnit_2, New System.EventArgs())
		End If

		' -------------------------------------------------------------
		' --- MAX/MIN温度 & 過熱度 & USIndi & SideLoad & シリーズ 
		'     選択をプロジェクトファイルから読んで設定する
		' -------------------------------------------------------------
		If gblnFlgmnuSh = True Then
			mnuSh.Enabled = True
		End If

		' The check is cleared before the handler runs, so the handler sees the unchecked state.
		If gblnFlgMnuProtect = True Then
			'Protect機能の為の処理
			mnuProtect.Checked = False
			'2006/11/07
			Call mnuProtect_Click(mnuProtect, New System.EventArgs())
		End If


		' The intercooler menu is checked before its handler is called, but only when the project
		' flag is False.
		If gblnFlgRMnuIntCooler = False Then
			mnuIntCooler.Checked = True
			Call mnuIntCooler_Click(mnuIntCooler, New System.EventArgs())
		End If


		' Values outside 0 to 2 leave the oil cooler type untouched.
		If gintFlgMnuOilCoolerType = 0 Then
			Call mnuOilCoolerType_Click(_mnuOilCoolerType_0, New System.EventArgs())
		ElseIf gintFlgMnuOilCoolerType = 1 Then 
			Call mnuOilCoolerType_Click(_mnuOilCoolerType_1, New System.EventArgs())
		ElseIf gintFlgMnuOilCoolerType = 2 Then 
			Call mnuOilCoolerType_Click(_mnuOilCoolerType_2, New System.EventArgs())
		End If
		
		
		
		' gstrdetail mirrors the detail flag as the strings "off" and "on".
		If gblnFlgMnuDetail = False Then
			gstrdetail = "off"
		Else
			gstrdetail = "on"
		End If
		
		' Model selection below can replace these fields, so they are saved first.
		strSeri = mstrSeri
		intCyl = mintCyl
		sngRpm = msngRpm
		intLoad = mintLoad
		
		'------
		'セレクションモデル
		'------
		
		If gblnFlgMnuSelectModel = True Then
			'20090330 SELECTBUTTON
			mnuSelectModel.Checked = False
			' With the select menu unchecked, its handler and btnSelect_Click then run in
			' sequence; the required RT must be set between them for the selection to use it.
			Call mnuSelectModel_Click(mnuSelectModel, New System.EventArgs())
			'要求RT値設定
			cboRequiredRT.Text = gstrFlgcboRequiredRT
			txtRequiredRT.Text = gstrFlgTxtRequiredRT
			Call btnSelect_Click(_btnSelect_0, New System.EventArgs())
			' The saved model name is applied after the select button has run.
			cboSelectModel.Text = gstrFlgCboSelectModel
			cboSelectModel.Enabled = True
			
			' The saved series, cylinders, rpm and load are written back, so the project's own
			' values win over whatever the selection set.
			mstrSeri = strSeri
			mintCyl = intCyl
			msngRpm = sngRpm
			mintLoad = intLoad
			
		End If
		

	End Sub
	
	''' <summary>
	''' Copies project flags into menu check marks and into the matching Temp globals.
	''' </summary>
	Private Sub ProjectToControl()
		'ポップアップ関係
		'##############################################################
		mnuDropPress.Checked = gblnFlgMnuDropPress
		mnuGasCooler.Checked = gblnFlgMnuGasCooler
		mnuRTh.Checked = gblnFlgMnuRTh
		mnuJHRf.Checked = gblnFlgMnuJHRf
		mnuGD2.Checked = gblnFlgMnuGD2
		
		'###############################################################
		gintFlgOptTypeTemp = gintFlgOptType
		' These Temp copies are taken from the current project values.
		gstrFlgFlyWheelTemp = gstrFlgFlyWheel
		gsngFlgTxtTtlDegTemp = gsngFlgTxtTtlDeg
		gintFlgSclShPcTemp = gintFlgSclShPc
		' ## 2003 / 7 / 8
		gblnFlgMnuDetailTemp = gblnFlgMnuDetail
		
		
		mnuProtect.Checked = gblnFlgMnuProtect
		
		mnuEv.Checked = gblnFlgMnuEv
		
		mnuCoeff.Checked = gblnFlgMnuCoeff
		
		gstrFlgTxtEvFTemp = gstrFlgTxtEvF
		gstrTxtBKWFTemp = gstrTxtBKWF
		
		mnuOldSeries.Checked = gblnFlgMnuOldSeries
		
		
		' For each option group, every item is cleared first and then the one matching the stored
		' index is checked; an index out of range leaves the whole group unchecked.
		_mnuValve_0.Checked = False
		_mnuValve_1.Checked = False
		If gintFlgMnuValve = 0 Then
			_mnuValve_0.Checked = True
		ElseIf gintFlgMnuValve = 1 Then 
			_mnuValve_1.Checked = True
		End If
		
		_mnuPerformance_0.Checked = False
		_mnuPerformance_1.Checked = False
		_mnuPerformance_2.Checked = False
		_mnuPerformance_3.Checked = False
		_mnuPerformance_4.Checked = False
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
		
		'単位系
		'##############################################################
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
		
		' リロード時にも対応させました。
		mnuUSIndi.Checked = gblnRMnuUSindi
		mnuSideLoad.Checked = gblnFlgRMnuSL
		mnuIntCooler.Checked = gblnFlgRMnuIntCooler
		
		mnuRef.Checked = gblnFlgRMnuRef
		
		mnuRefprop.Checked = gblnFlgRMnuRefprop
		mnuRefpropB.Checked = gblnFlgRMnuRefpropB
		
		''再計算用
		gblnfrmGD2Temp = gblnfrmGD2
		' Temp copies kept for recalculation.
		gblnfrmGusCoolerTemp = gblnfrmGusCooler
		gblnfrmOptionFactorTemp = gblnfrmOptionFactor 'option-Factor機種選定用
		gblnfrmRstrqTemp = gblnfrmRstrq 'required Torque 機種選定用  Add 2003.7.13
		
		
		gblnfrmShSettingTemp = gblnfrmShSetting
		'運転条件表示用
		mnuSh.Checked = gblnFlgmnuSh
		
		'セレクトモデル
		If gblnFlgMnuSelectModel Then
			' Written as If/Else; this is the same as assigning the flag directly.
			mnuSelectModel.Checked = True
		Else
			mnuSelectModel.Checked = False
		End If
		
		' The select-model texts are written here too, whether or not select-model mode is on.
		cboRequiredRT.Text = gstrFlgcboRequiredRT
		txtRequiredRT.Text = gstrFlgTxtRequiredRT
		cboSelectModel.Text = gstrFlgCboSelectModel
	End Sub
	
	''' <summary>
	''' Fills the input boxes from the stored fields in the current display units. Pressures are not
	''' read from the project but recomputed as saturation pressures of mstrRef at Tc, Te and Tm,
	''' and they overwrite msngPc, msngPe and msngPm.
	''' </summary>
	Private Sub sTxtValChng()
		txtTc.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTc)), "Off", gstrTempUnit)
		msngPc = gobjRefrigerant.Zpres(mstrRef, msngTc)
		txtPc.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPc)), "Off", gstrPresUnit)
		
		txtTe.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTe)), "Off", gstrTempUnit)
		msngPe = gobjRefrigerant.Zpres(mstrRef, msngTe)
		txtPe.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPe)), "Off", gstrPresUnit)
		lblTmIndi.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Temp(gstrTempUnit, msngTm)), "Off", gstrTempUnit)
		msngPm = gobjRefrigerant.Zpres(mstrRef, msngTm)
		lblPmIndi.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Pres(gstrPresUnit, msngPm)), "Off", gstrPresUnit)
		' ************************
		'':Sh & ShM: dTemperatrue
		' ************************
		txtSh.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSh)), "Off", gstrTempUnit)
		' Superheat and subcooling values are temperature differences, so they go through the
		' dTemp conversion rather than the temperature one.
		txtShm.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngShm)), "Off", gstrTempUnit)
		txtSc.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngSc)), "Off", gstrTempUnit)
		
		txtScm.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_dTemp(gstrTempUnit, msngScm)), "Off", gstrTempUnit) 'ADD 2003/2/14
		
		' ****************
		'def元ソースにcooling capacityがない。RTにしました。 2003/05/20
		'':要求能力：Heat (da-iti)
		' ****************
		lblRTIndi.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngRT)), "Off", gstrCapaUnit)
		
		' Power uses the UNIT module converter instead of basUnit.
		lblKwIndi.Text = gobjRar3.RoundFormat(UNIT.modUnitChngPower_Indi(gstrPowerUnit, msngKw), "Off", gstrPowerUnit)
		' lblRTIndi and txtRequiredRT both come from msngRT, so they show the same capacity.
		txtRequiredRT.Text = gobjRar3.RoundFormat((basUnit.IndiUnitCh_Heat(gstrCapaUnit, msngRT)), "Off", gstrCapaUnit)
		' Rpm is shown unconverted and unrounded.
		txtRpm.Text = CStr(msngRpm)
	End Sub
	
	Private Sub cmdCalcInitClick()
		' Runs the same path as a change to the calculation, used after a project restore.
		Call cmdCalc_Change()
	End Sub
#End Region 
End Class
End Namespace
