' Dialog that lets the user take Vi either from the characteristic or from a constant typed in
' txtVi, then writes that choice to global state. Load uses gintCycle to pick frmComp_1 or
' frmSing_1 and preselects a mode from whether that form's cboPort is enabled. In the NORMAL
' cycle, Load also seeds the value from gdblViNomi. Edits update mdblViD and enable or disable OK,
' and OK hands the chosen form's Vi menu item to frmAnyViExecution.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace SCREWW
Friend Class frmAnyVi
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Stays False until Load ends, so the text and option changes Load makes do not run the parse
	''' and OK gating in txtVi_TextChanged.
	''' </summary>
	Private mblnFlgViChange As Boolean
	''' <summary>
	''' Working Vi value: set from gdblViNomi in the NORMAL cycle and replaced by each edit that
	''' parses; it reaches gdblViNomi only through OK in constant mode.
	''' </summary>
	Private mdblViD As Double
	
'UPGRADE_WARNING: イベント cmdVi.Click は新しい動作を持つ可能性があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm をクリックしてください。
	Private Sub cmdVi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdVi_2.Click, _cmdVi_1.Click, _cmdVi_0.Click
		Dim intIndex As Short = 0
		Dim strFlgErr As String
		
		' One handler serves all three buttons, and the sender picks the index.
		If eventSender Is _cmdVi_0 Then intIndex = 0
		If eventSender Is _cmdVi_1 Then intIndex = 1
		If eventSender Is _cmdVi_2 Then intIndex = 2
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		strFlgErr = "N"
		Select Case intIndex
			Case 0 'OKボタン
				' Only these two cycles commit anything; for any other gintCycle, OK just closes
				' the dialog.
				Select Case gintCycle
					Case eDsnCycle.BARATARGET
						Call frmAnyViExecution(frmComp_1.mnuVi, frmComp_1.Controls.Item("cboPort"), strFlgErr)
					Case eDsnCycle.NORMAL
						Call frmAnyViExecution(frmSing_1.mnuVi, frmSing_1.Controls.Item("cboPort"), strFlgErr)
				End Select
				If strFlgErr = "Y" Then
				End If
				Me.Close()
			Case 1 'Cancelボタン
				Me.Close()
			Case 2 'Helpボタン
				Call MsgHelp(18)
		End Select
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub frmAnyVi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		mblnFlgViChange = False
		Call FormCenter(Me)
		Me.Text = WordCaption(62)
		Call frmAnyVicmdCaption()
		Call frmAnyVilblCaption()
		Call frmAnyVioptCaption()
		Call FormFontStyle(Me)
		Call ControlFontStyle(_cmdVi_0)
		Call ControlFontStyle(_cmdVi_1)
		Call ControlFontStyle(_cmdVi_2)
		Call ControlFontStyle(_optVi_0)
		Call ControlFontStyle(_optVi_1)
		Call ControlFontStyle(_lblVi_0)
		Call ControlFontStyle(_lblVi_1)
		Call ChangeFontStyle(Me)
		
		Select Case gintCycle
			Case eDsnCycle.BARATARGET
				Dim varResult As Object
				' A disabled cboPort on the owning form preselects constant mode; an enabled one
				' preselects characteristic mode.
				varResult = frmComp_1.Controls.Item("cboPort").Enabled
				Select Case varResult
					Case True
						_optVi_0.Checked = True
					Case False
						_optVi_1.Checked = True
				End Select
			Case eDsnCycle.NORMAL
				mdblViD = gdblViNomi
				Dim varResult As Object
				varResult = frmSing_1.Controls.Item("cboPort").Enabled
				Select Case varResult
					Case True
						_optVi_0.Checked = True
					Case False
						_optVi_1.Checked = True
				End Select
				' These are exact floating-point comparisons, so only these three literal values
				' turn the text lime.
				If mdblViD = 2.63 Or mdblViD = 3.65 Or mdblViD = 5.8 Then
					txtVi.ForeColor = System.Drawing.Color.Lime
				End If
				txtVi.Text = RoundFormat(mdblViD, "-")
		End Select
		' Four characters of gstrEdition, starting after offset eEditType.CustomrNo, are compared
		' with two codes; either one hides the Help button.
		If Mid(gstrEdition, eEditType.CustomrNo + 1, 4) = "Wusa" Or Mid(gstrEdition, eEditType.CustomrNo + 1, 4) = "Wrus" Then
			_cmdVi_2.Visible = False
		End If
		mblnFlgViChange = True
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub frmAnyVicmdCaption()
		_cmdVi_0.Text = WordCaption(163) 'ボタンキャプション"OK"
		_cmdVi_1.Text = WordCaption(97) 'ボタンキャプション"キャンセル"
		_cmdVi_2.Text = WordCaption(98) 'ボタンキャプション"ヘルプ(H)"
	End Sub
	Private Sub frmAnyViExecution(ByRef aobjMnu As System.Windows.Forms.ToolStripMenuItem, ByRef aobjCbo As System.Windows.Forms.ComboBox, ByRef astrFlgErr As String)
		Dim blnFlgMsg As Boolean = True
		Dim strFlgErr As String = String.Empty
		astrFlgErr = "N"
		' Constant mode: the typed value becomes gdblViNomi and is checked against the application
		' limit, which reports through strFlgErr, and the menu item is ticked.
		If _optVi_0.Checked = False Then
			gstrFlgAnyVi = "Y"
			gdblViNomi = mdblViD
			gobjAppLimit.Vi(strFlgErr, gdblViNomi)
			If strFlgErr = "Y" Then
				Call MsgWarning(5) 'Viは制御上の限界を超えています。
				astrFlgErr = "Y"
			End If
			If aobjMnu.Checked = False Then
				aobjMnu.Checked = True
			End If
		Else
			' Characteristic mode clears gstrFlgAnyVi to "N" and unticks the menu item.
			If _optVi_0.Checked = blnFlgMsg Then
				gstrFlgAnyVi = "N"
				If aobjMnu.Checked = True Then
					aobjMnu.Checked = False
				End If
			End If
		End If
	End Sub
	
	Private Sub frmAnyVilblCaption()
		_lblVi_0.Text = WordCaption(36) 'ラベルキャプション"vi"
		_lblVi_1.Text = WordCaption(168) 'ラベルキャプション"ｖi"
	End Sub
	Private Sub frmAnyVioptCaption()
		_optVi_0.Text = WordCaption(81) 'オプションボタンキャプション"特性を使用(&D)"
		_optVi_1.Text = WordCaption(82) 'オプションボタンキャプション"一定値を使用(&N)"
	End Sub
	
'UPGRADE_WARNING: イベント optVi.CheckedChanged は新しい動作を持つ可能性があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm をクリックしてください。
	Private Sub optVi_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optVi_1.CheckedChanged, _optVi_0.CheckedChanged
		' CheckedChanged fires for both the button being cleared and the one being set; only the
		' newly checked one is handled.
		If eventSender.Checked Then
			Dim intIndex As Short = 0
			
			If eventSender Is _optVi_0 Then intIndex = 0
			If eventSender Is _optVi_1 Then intIndex = 1
			Select Case intIndex
				Case 0 'atdボタン選択時
					_lblVi_0.Enabled = False
					_lblVi_1.Enabled = False
					' The text is not used in characteristic mode, so any red error state is
					' cleared and OK is enabled even if the text is invalid.
					txtVi.Enabled = False
					txtVi.BackColor = System.Drawing.Color.White
					_cmdVi_0.Enabled = True
				Case 1 'vviボタン選択時
					_lblVi_0.Enabled = True
					_lblVi_1.Enabled = True
					txtVi.Enabled = True
					' Rewriting the text raises TextChanged, which re-validates it once Load has
					' finished.
					txtVi.Text = RoundFormat(mdblViD, "-")
			End Select
		End If
	End Sub
	
	'UPGRADE_WARNING: イベント txtVi.TextChanged は新しい動作を持つ可能性があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm をクリックしてください。
    Private Sub txtVi_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVi.TextChanged
        If Not mblnFlgViChange Then Exit Sub
        On Error GoTo Err_Renamed
        txtVi.BackColor = System.Drawing.Color.White
        _cmdVi_0.Enabled = True
        ' For example, "3.2" stores 3.2 and keeps OK enabled, while "abc" makes CDbl throw and
        ' jumps to the handler.
        mdblViD = CDbl(txtVi.Text)
        Exit Sub
Err_Renamed:
        txtVi.BackColor = System.Drawing.Color.Red
        _cmdVi_0.Enabled = False
        ' Resume Next continues at Exit Sub, so mdblViD keeps its last valid value while the box
        ' is red and OK is disabled.
        Resume Next
    End Sub
	
	'UPGRADE_WARNING: イベント txtVi.Enter は新しい動作を持つ可能性があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm をクリックしてください。
    Private Sub txtVi_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVi.Enter
        gobjDelegation.OnGotFocus(txtVi)
    End Sub
End Class
End Namespace
