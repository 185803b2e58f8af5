' Event handlers and the setup routine of the screw compressor form frmComp. F1 and right mouse
' clicks on the check boxes and buttons open help through MsgHelp. Check-box changes update shared
' global flags and recompute through frmCompMainComputing or frmCompboxCompChange, depending on
' gintCycle. Init prepares fonts, menus and model indication labels from global state in stages
' and reports progress through GaugePercent. When gstrProjectId is set, it then restores a saved
' project: it rebuilds the refrigerant list and model trees, applies the stored values, units and
' IntRetrieve's flag mapping, and recomputes.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
Partial Friend Class frmComp
    Inherits System.Windows.Forms.Form
	'**** Commom with UnitChange **************

#Region "Windows フォーム デザイナで生成されたコード "

#End Region
	
	'   Screw Compressor Combo Box Change
	Private Sub cboTe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboTe.KeyDown
		' KeyCode is the key without modifiers, so F1 opens help whether or not Shift, Ctrl or Alt
		' is held. Integer division of KeyData by &H10000 moves the modifier bits down: Ctrl+F1 is
		' &H20070, and &H20070 \ &H10000 = 2; Shift gives 1 and Alt gives 4.
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			' Each control passes its own help number to MsgHelp, and a control's key and mouse
			' handlers pass the same number, as with 32 for chkOilSeparator.
			Call MsgHelp(6)
		End If
	End Sub
	'UPGRADE_WARNING: イベント chkOilSeparator.CheckStateChanged は、コンポーネント デフォルト プロパティの変更を表します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
	Private Sub chkOilSeparator_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOilSeparator.CheckStateChanged
		'if OilSeparator status is changed, if it is unchecked FSP flag is set to 0.
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' CheckState 0 is Unchecked and 1 is Checked; an Indeterminate box (2) leaves gblnFlgFsp
		' at its previous value.
		Select Case chkOilSeparator.CheckState
			Case 0
				gblnFlgFsp = False
			Case 1
				gblnFlgFsp = True
			Case Else
		End Select
		' The recompute follows the flag update and runs on every state change, whether it comes
		' from the user or from code such as the restore in Init.
		Call frmCompMainComputing()
		' Focus moves to cboRef with all its text selected, so the next keystrokes replace the
		' whole entry.
		cboRef.Focus()
		cboRef.SelectAll()
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub chkOilSeparator_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles chkOilSeparator.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call MsgHelp(32)
		End If
	End Sub
	
	Private Sub chkOilSeparator_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkOilSeparator.MouseDown
		' Dividing by &H100000 turns the .NET button value into a small number. Right is &H200000,
		' so the later test compares 2 with 2; Left (&H100000) gives 1 and Middle (&H400000) gives
		' 4.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
			Call MsgHelp(32)
		End If
	End Sub
	
	'UPGRADE_WARNING: イベント _chkShortcutRotor_1.CheckStateChanged は、コンポーネント デフォルト プロパティの変更を表します。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。
	Private Sub chkShortcutRotor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _chkShortcutRotor_1.CheckStateChanged, _chkShortcutRotor_0.CheckStateChanged
		Dim Index As Short
		If eventSender Is _chkShortcutRotor_0 Then
			Index = 0
		ElseIf eventSender Is _chkShortcutRotor_1 Then
			Index = 1
		End If
		
		' Init holds mblnFlgCChange False while it sets up controls, so check changes made then
		' return here without recalculating. The flag is already True when a saved project is
		' restored, so changes made during the restore do reach the Select below.
		If mblnFlgCChange = False Then Exit Sub
		
		' Only gintCycle 2 reacts here; with cycle 1 the recompute happens in the MouseUp handler
		' instead.
		Select Case gintCycle
			Case 1
			Case 2
				Call frmCompboxCompChange()
			Case Else
		End Select
	End Sub
	
	Private Sub chkShortcutRotor_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles _chkShortcutRotor_1.MouseUp, _chkShortcutRotor_0.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Index As Short
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
		If eventSender Is _chkShortcutRotor_0 Then
			Index = 0
		ElseIf eventSender Is _chkShortcutRotor_1 Then
			Index = 1
		End If
		
        ' Only the second rotor box drives visibility. Checking it shows its combo and label and
        ' sets gstrFlgCutRatioL to 10; unchecking hides them and sets the value to 0.
        If _chkShortcutRotor_1.CheckState = System.Windows.Forms.CheckState.Checked Then
            gblnFlgShortCutRotor = True
            _cboShortcutRotor_1.Visible = True
            _lblShortCutRotor_1.Visible = True
            gstrFlgCutRatioL = 10
        Else
            _cboShortcutRotor_1.Visible = False
            _lblShortCutRotor_1.Visible = False
            gstrFlgCutRatioL = 0
        End If
        ' gblnFlgShortCutRotor is cleared only when both boxes are unchecked. With box 0 checked
        ' and box 1 unchecked, the flag keeps whatever value it had before this click.
        If _chkShortcutRotor_0.CheckState <> System.Windows.Forms.CheckState.Checked _
        And _chkShortcutRotor_1.CheckState <> System.Windows.Forms.CheckState.Checked Then
            gblnFlgShortCutRotor = False
        End If
		
		' Cycle 1 recomputes directly. Cycle 2 first runs the error check, then rewrites both
		' ratio combos from the globals, and only then calls frmCompboxCompChange.
		Select Case gintCycle
			Case 1
				Call frmCompMainComputing()
			Case 2
				Call frmCompMainErrCheck()
				
				' For example, with box 1 checked, _cboShortcutRotor_1 receives RoundFormat(10,
				' "(%)"), and with it unchecked, RoundFormat(0, "(%)").
				_cboShortcutRotor_0.Text = RoundFormat((gstrFlgCutRatioH), "(%)")
				_cboShortcutRotor_1.Text = RoundFormat((gstrFlgCutRatioL), "(%)")

				Call frmCompboxCompChange()
            Case Else
		End Select
	End Sub
	
	Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
		' The button shares frmCompboxCompKeyPress with the project restore in Init, so a click
		' runs the same routine as that step of loading.
		Call frmCompboxCompKeyPress()
	End Sub
	
	Private Sub cmdCalc_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdCalc.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.F1 Then
			Call MsgHelp(49)
		End If
	End Sub
	
	Private Sub cmdCalc_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdCalc.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y

		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
            Call MsgHelp(49)
		End If
		
	End Sub
	
	Private Sub cmdDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDetail.Click
		'Cursor change 2016.6.30
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' The wait cursor brackets LoadDetailResult, and the KeyPress handler below calls this
		' method too.
		Call LoadDetailResult()

		'Cursor change 2016.6.30
		Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub
	
	Private Sub cmdDetail_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdDetail.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(15)
		End If
	End Sub
	
	Private Sub cmdDetail_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdDetail.KeyPress
		' Enter (13) runs the Click handler directly. KeyAscii is then set to 0, written back as
		' Chr(0) and marked Handled, so the button does no further processing of that key. Any
		' other key is written back unchanged.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			KeyAscii = 0
			Call cmdDetail_Click(cmdDetail, New System.EventArgs())
			Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub cmdDetail_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdDetail.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y

		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
            Call MsgHelp(15)
		End If
	End Sub

	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
		'Cursor change 2016.6.30
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		' Printing uses the same wait-cursor bracket as the detail button, and Enter in
		' cmdPrint_KeyPress also comes here.
		Call PrintOut(0, Me)

		'Cursor change 2016.6.30
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub

	Private Sub cmdPrint_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cmdPrint.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If KeyCode = System.Windows.Forms.Keys.F1 Then
            Call MsgHelp(16)
		End If
	End Sub

	''' <summary>
	''' Enter is handled as in cmdDetail_KeyPress: it triggers a print, then the key is consumed.
	''' </summary>
	Private Sub cmdPrint_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmdPrint.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			KeyAscii = 0
			Call cmdPrint_Click(cmdPrint, New System.EventArgs())
			Cursor.Current = System.Windows.Forms.Cursors.Default
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub cmdPrint_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdPrint.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y

		If Button = System.Windows.Forms.MouseButtons.Right \ &H100000 Then
            Call MsgHelp(16)
		End If
	End Sub
	
	Private Sub frmComp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Init()
        ' Both rpm combos are list-only during setup and switch to editable DropDown later in
        ' Init, after the menus are configured.
        cboRpmH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboRpmL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ''---------------------------------------------
        '' Windowsの砂時計カーソル
        ''---------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        '*** Initilaization ***********************************************************************
        Dim bolRefpropFlg1, bolRefpropFlg2, bolRefpropFlg3, bolRefpropFlg4 As Boolean
        ' mblnFlgCChange and mblnFlgCLoad keep these setup values (False and True) until just
        ' before the optional project restore, where they are swapped.
        mblnFlgCChange = False
        '*** Flag for Compboxcompchange (True:Changing False:UnChanging)***
        mblnFlgCLoad = True
        '*** Flag for setting the cboRef.text at SetCboRef ***

        '' スクリュー単機圧縮機
        If gintCycle = 1 Then
            ' gstrFrmArea gets a cycle-specific label before ReadFileCustomize runs. When
            ' gintCycle is neither 1 nor 2, neither step happens.
            gstrFrmArea = "スクリュー単機２段機"
            Call ReadFileCustomize()
            '' スクリュー組圧圧縮機
        ElseIf gintCycle = 2 Then
            gstrFrmArea = "スクリュー組合せ２段機"
            Call ReadFileCustomize()
        End If

        ' Series and model come from their initializers, and mstrCompSpeedReg starts as the string
        ' "1.0".
        mstrCompSeri = InitializeSeriesCompound()
        mstrCompModel = InitializeCompoudModel()
        mstrCompSpeedReg = "1.0"

        ' GaugePercent is called with 0 here, with 1 after each later stage and with 2 once the
        ' model indication labels are filled.
        Call GaugePercent(0)
        '' 一般領域の初期設定（定数を設定する）
        Call InitializePublicValue()
        ' mstrRefMemo keeps gstrRef as it stands after InitializePublicValue has set the public
        ' values.
        mstrRefMemo = gstrRef
        '*** Termination with the setting of initial data ***************************************
        mblnFlgExitSub = False


        Call GaugePercent(1)
        '' 画面上の部品数が多いと、イベント発生が集中し、チラつきの原因となる
        '' Initial State of each picturebox
        Call frmCompInitialPicture()

        Call GaugePercent(1)

        '*** Initial Setting of Controls ********************************************************
        '*************************************************************************
        'ChineseMod 2015/3/19 Caption
        '*************************************************************************
        Call frmCompControlCaption()

        Call GaugePercent(1)
        ' 各コントロールのプロパティを読み込む
        FormFontStyle(Me)
        ' Fonts are applied control by control after FormFontStyle has set the form's font.
        ' ChangeFontStyle(Me) runs after all the individual calls.
        Call ControlFontStyle(Me.chkOilSeparator)
        Call ControlFontStyle(Me._chkShortcutRotor_0)
        Call ControlFontStyle(Me._chkShortcutRotor_1)
        Call ControlFontStyle(Me._cboShortcutRotor_0)
        Call ControlFontStyle(Me._cboShortcutRotor_1)
        Call ControlFontStyle(Me._lblShortCutRotor_0)
        Call ControlFontStyle(Me._lblShortCutRotor_1)
        Call ControlFontStyle(Me.cmdDetail)
        Call ControlFontStyle(Me.cmdPrint)
        Call ControlFontStyle(Me.cmdCalc)
        Call ControlFontStyle(Me.Panel1)
        Call ControlFontStyle(Me.Panel2)
        Call ControlFontStyle(Me.fraComp)
        Call ControlFontStyle(Me._tvwModel_0)
        Call ControlFontStyle(Me._tvwModel_1)

        Call GaugePercent(1)
        Call ControlFontStyle(Me.lblRpm)
        Call ControlFontStyle(Me.lblIndiLoL)
        Call ControlFontStyle(Me.lblUIndiLoL)
        Call ControlFontStyle(Me.lblModelIndiH)
        Call ControlFontStyle(Me.lblModelIndiL)
        Call ControlFontStyle(Me._lblURpm_0)
        Call ControlFontStyle(Me._lblURpm_1)
        Call GaugePercent(1)

        Call ControlFontStyle(Me.lblEdition)
        Call ControlFontStyle(Me._lblResult_0)
        Call ControlFontStyle(Me._lblResult_1)
        Call ControlFontStyle(Me.lblSModelL)
        Call GaugePercent(1)

        Call ControlFontStyle(Me.lblRT)
        Call ControlFontStyle(Me.lblBKW)
        Call ControlFontStyle(Me.lblPrs)
        Call ControlFontStyle(Me.lblEnt)
        Call ControlFontStyle(Me.lblIndiLoH)
        Call ControlFontStyle(Me.lblUIndiLoH)
        Call ControlFontStyle(Me.lblSModelH)
        Call ControlFontStyle(Me.lblSpecial)
        Call ControlFontStyle(Me.txtWarning)
        Call ControlFontStyle(Me._lblShortCutRotor_0)
        Call ControlFontStyle(Me._lblShortCutRotor_1)
        Call ChangeFontStyle(Me)
        ' Characters 1 to 4 of gstrEdition decide the lblEdition font. For any value other than
        ' "Eusa", it is rebuilt in the data font and then underlined. The second assignment
        ' derives from the first, which gives regular weight plus underline.
        If Mid(gstrEdition, 1, 4) = "Eusa" Then
        Else
            'UPGRADE_ISSUE: オブジェクト lblEdition.Font の下た線はサポートされていません。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="368A4A2D-5BDA-43D3-AFC6-0ED3C6B76783"' をクリックしてください。
            lblEdition.Font = New System.Drawing.Font(gstrFontDataName, gsngFontDataSize, System.Drawing.FontStyle.Regular)
            lblEdition.Font = New System.Drawing.Font(lblEdition.Font, System.Drawing.FontStyle.Underline)
        End If

        Call GaugePercent(1)
        '*** Invisible of Menu Control (Setup=False) ********************************************
        Call frmCompMenuFalse()
        ' Print disable
        Call frmCompPrintFalse()
        ' Calculation Result disabled
        Call frmCompResultFalse()
        ' Mid is 1-based, so this reads characters 16 to 19 of gstrEdition; lblEdition stays
        ' visible only for "Umyk".
        If Mid(gstrEdition, 16, 4) <> "Umyk" Then lblEdition.Visible = False

        If Mid(gstrEdition, 1, 4) = "Eusa" Then
            mnuScroll.Visible = False
        End If

        ' RoHS 2
        cboRpmH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        cboRpmL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown

        ' The same characters decide the Refprop menus. "Upcg" hides mnuRefprop without calling
        ' RefpropInfo. Otherwise, only the first of the four flags it fills decides whether both
        ' menus are visible.
        If Mid(gstrEdition, 16, 4) = "Upcg" Then
            mnuRefprop.Visible = False
        Else
            Call RefpropInfo(bolRefpropFlg1, bolRefpropFlg2, bolRefpropFlg3, bolRefpropFlg4)
            If bolRefpropFlg1 = True Then
                mnuRefprop.Visible = True
                mnuRefpropB.Visible = True
            Else
                mnuRefprop.Visible = False
                mnuRefpropB.Visible = False
            End If
        End If
        ' mnuRefpropB starts disabled in every case, even when it was made visible above.
        mnuRefpropB.Enabled = False

        Call GaugePercent(1)
        ' Cycle 1 shows one indication built from gstrRef and gstrDiam. Cycle 2 builds the H and L
        ' strings with PutIndiModel; the two calls differ only in their series, diameter, length,
        ' port and speed arguments.
        If gintCycle = 1 Then
            gstrModelIndi = PutIndiModelCompound(gstrRef, gstrDiam)
            Me.lblModelIndiH.Text = gstrModelIndi
        ElseIf gintCycle = 2 Then
            gstrModelIndi = PutIndiModel(gstrRef, gstrSeri, gstrDiam, gstrLeng, gstrPort, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, gdblSL, gstrSpeedRegH)
            gstrModelIndiL = PutIndiModel(gstrRef, gstrSeriL, gstrDiamL, gstrLengL, gstrPortL, gstrFlgLsc, gstrFlgOCD, gstrFlgOCA, gdblSL, gstrSpeedRegL)
            Me.lblModelIndiH.Text = gstrModelIndi
            Me.lblModelIndiL.Text = gstrModelIndiL
        End If

        Call GaugePercent(2)

        'v1.1化後の問題点
        'mblnFlgCLoad=True ならば、mblncloadが発生してしまう為
        'Form_Loadプロシージャ内で、CboRefがReadFileにてアイテム追加される
        'RefpropがONになったとたん↓の表示へすり替わる
        '冷媒冷凍機油
        'アンモニアを冷凍機油にすり替える必要あり
        'とりあえず、CboRef追加とCmbCompChangeは最後に移して解決した
        'v1.1可の問題対策_20161014
        mblnFlgCChange = True
        '*** Flag for Compboxcompchange (True:Changing False:UnChanging)***
        mblnFlgCLoad = False
        '*** Flag for setting the cboRef.text at SetCboRef ***

        mnuScroll.Visible = False

        ''---------------------------------------------
        '' Windowsの砂時計カーソルに戻す
        ''---------------------------------------------
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Characters 6 to 9 of gstrEdition set the initial check state of mnuUSIndi.
        If Mid(gstrEdition, 6, 4) = "Wusa" Then
            mnuUSIndi.Checked = True
        Else
            mnuUSIndi.Checked = False
        End If

        ' 初期起動時に以前入力された値を表示する
        If (gstrProjectId Is Nothing) = True Or "".Equals(gstrProjectId) = True Then
            '*** Termination with the setting of initial data ************************************************
        Else

            ' This branch runs only when gstrProjectId is non-empty. Under Option Strict Off, the
            ' rounded rpm text goes through CDbl and back to a string, so if RoundFormat returned
            ' "1450.0", the box would show "1450".
            cboRpmH.Text = CDbl(RoundFormat((gdblRpmInputH), "rpm"))
            cboRpmL.Text = CDbl(RoundFormat((gdblRpmInputL), "rpm"))

            ' vBuf has 317 slots (indexes 0 to 316). It is passed to ScrewwToProject before the
            ' lists are rebuilt and to ProjectToScreww after, carrying the values across the
            ' rebuild.
            Dim vBuf(316) As String

            Call ScrewwToProject(vBuf)

            Dim vstrRef As String
            ' gstrRef is copied before the combo is rebuilt and then written to cboRef.Text after
            ' ChangeCboRef. The selection shown is therefore the refrigerant held on entry to the
            ' restore.
            vstrRef = gstrRef

            ' gintRefpropFlg picks the extra entries: 1 calls AddCboRef, 2 calls AddRefprop, and 3
            ' calls both AddRefprop and AddRefpropB. Any other value adds nothing here.
            If gintRefpropFlg = 1 Then
                'ＲｅｆｐｒｏｐⅠにチェックが入って起動した場合にCboREFをAddする
                Call AddCboRef()
            ElseIf gintRefpropFlg = 2 Then
                'Refpropにチェックが入って起動した場合にCboREFをAddする
                Call AddRefprop()
            ElseIf gintRefpropFlg = 3 Then 'ChineseMod Refprop △ as APP AND RefpropB
                'Refprop△にチェックが入って起動した場合にCboREFをAddする
                Call AddRefprop()
                Call AddRefpropB()
            End If

            ' CboRefをアンモニアにする
            Call ChangeCboRef()
            cboRef.Text = vstrRef

            ' JKの場合、Portコメント追加を行う。
            If gintFlgJKport = 1 Then
                Call AddJKport()
            End If

            ' Both model trees and the oil separator box are refreshed before ProjectToScreww
            ' applies the buffered values, so those values land on filled controls.
            Call Change_tvwModel_0()
            Call Change_tvwModel_1()

            Call ChangeChkOilSeparator()

            ' プロジェクトから画面データ反映
            Call ProjectToScreww(vBuf)

            ' 繰り返し情報を保存する
            Call RepeatWrite()

            ' After the values are applied, the order is calculation, ProjectToControl, picture,
            ' units, IntRetrieve and a final frmCompMainComputing. PictureCycleCompound runs twice
            ' on this path: here and at the end of IntRetrieve.
            Call frmCompboxCompKeyPress()

            ' GUI<==>Controlへの設定
            ' Commonへの設定
            Call ProjectToControl()

            Call PictureCycleCompound()

            ' 単位反映
            Call UnitChange(gintSMnuUnit)

            ' Struct Information Retrieve
            ' Flg情報の反映
            Call IntRetrieve()
            ' MainComputing
            Call frmCompMainComputing()

            'Re-Put Sub-Model
            If gintCycle = 2 And cboRpmH.Enabled Then
                ' In cycle 2, cboRpmL and txtIndiLoL are enabled when cboRpmH is enabled;
                ' otherwise they are left as they are.
                cboRpmL.Enabled = True
                txtIndiLoL.Enabled = True
            End If

            ' gblnFlgRetrieve is set only after a project restore finishes; a start without a
            ' project id leaves it untouched.
            gblnFlgRetrieve = True

        End If
    End Sub

    ''' <summary>
    ''' Maps the menu and option flags held in globals onto the flags the calculation uses. It then
    ''' shows or hides the cboShm, cboScm, txtShm and txtScm inputs and refreshes the lblEdition
    ''' caption.
    ''' </summary>
    Private Sub IntRetrieve()
        'Common handling of FLG (a part of IntRetrieve)

        Dim ctlLabel As Label

        ' A gintFlgOptPres of 0 sets gblnFlgKtrqPres True; any other value sets it False.
        If gintFlgOptPres = 0 Then
            gblnFlgKtrqPres = True
        Else
            gblnFlgKtrqPres = False
        End If

        If gintCycle = 1 Then
            ' In cycle 1, a menu value of 3 leaves gintFlgKtrq unchanged, and every other value is
            ' copied. Cycle 2 never changes it here.
            If gintFlgMnuKtrq <> 3 Then
                gintFlgKtrq = gintFlgMnuKtrq
            End If
        End If

        '*** EV処理 ***
        If gblnFlgMnuEv = True Then
            ' These string flags hold "YY" when the menu flag is set and "N" when it is clear.
            gstrFlgEv = "YY"
        Else
            gstrFlgEv = "N"
        End If

        '*** The model registration start ***
        If gblnFlgMnuSEad = True Then
            gstrFlgEad = "YY"
        Else
            gstrFlgEad = "N"
        End If

        If gblnFlgMnuSEis = True Then
            gstrFlgEis = "YY"
        Else
            gstrFlgEis = "N"
        End If

        ' The protection flags are inverted: a set menu flag makes gblnFlgProtIn or gblnFlgProtOut
        ' False.
        If gblnFlgMnuPro = True Then
            gblnFlgProtIn = False
        Else
            gblnFlgProtIn = True
        End If

        If gblnFlgMnuProO = True Then
            gblnFlgProtOut = False
        Else
            gblnFlgProtOut = True
        End If

        '*** Flag setting(End) ***
        gstrFlgLsc = "N"
        ' gstrFlgLsc starts as "N" and becomes "Y" only through gblnFlgSMnuIntCooler. While it
        ' stays "N", gdblShm is set to 0 as the four inputs are hidden.
        If gblnFlgSMnuIntCooler = True Then
            gstrFlgLsc = "Y"
        End If
        If gstrFlgLsc = "Y" Then
            Me.cboShm.Visible = True
            Me.cboScm.Visible = True
            Me.txtShm.Visible = True
            Me.txtScm.Visible = True
        Else
            gdblShm = 0
            Me.cboShm.Visible = False
            Me.cboScm.Visible = False
            Me.txtShm.Visible = False
            Me.txtScm.Visible = False
        End If

        ' The menu item is cleared before its click handler is called, so the handler runs from
        ' the unchecked state, as if the user had clicked it.
        If gblnFlgOilsup1 = True Then
            _mnuSpecialB_Oilsup_1.Checked = False
            Call mnuSpecialB_Oilsup_Click(_mnuSpecialB_Oilsup_1, New System.EventArgs())

        End If

        ' When gblnChkFactor is False, the label goes through a local variable to
        ' lblEditionCaption and is then assigned back to the field.
        If gblnChkFactor = False Then
            gblnFlgFacIndi = False
            ctlLabel = Me.lblEdition
            Call lblEditionCaption(ctlLabel)
            Me.lblEdition = ctlLabel
        Else
            gblnFlgFacIndi = True
        End If

        '*** Flag setting END ***
        Call PictureCycleCompound()
    End Sub
End Class
End Namespace
