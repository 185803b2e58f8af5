' Checks a typed keyword and, on a match, shows extra menu items on another form, then closes.
' Load fills captions and fonts, clears and focuses the text box, and hides the help button for
' two edition codes. The click handler turns the sender into a button index: OK unlocks menus
' according to the keyword and gintCycle, Cancel closes, and Help shows a help message. Two
' helpers show notices, make menu items visible, and disable one item unless the serial string
' equals "SCV".
Option Strict Off
Option Explicit On
Namespace SCREWW
Friend Class frmPassword
	Inherits System.Windows.Forms.Form
	
	'**********************************************************************************
	'　処理名　：コマンドボタンイベント
	'**********************************************************************************
	Private Sub cmdOp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdOp_0.Click, _cmdOp_1.Click, _cmdOp_2.Click
		
		Dim Index As Short = 0
		Dim intMsg As Short
		
		' The three buttons share this handler, so the sender picks the index; Index starts at 0.
		If eventSender Is _cmdOp_0 Then
			Index = 0
		ElseIf eventSender Is _cmdOp_1 Then
			Index = 1
		ElseIf eventSender Is _cmdOp_2 Then
			Index = 2
		End If
		
		Select Case Index
			Case 0 'OK
				
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				
				
				' The match is case-sensitive and accepts each keyword only in all-upper or
				' all-lower case, so mixed case falls to Case Else.
				Select Case txtOpPath.Text
					Case "FUJIYAMA", "fujiyama"
						
						' Cycles 1 and 2 pass "xxx" as the serial, which never equals "SCV", so
						' the last menu item is always disabled. Any cycle other than 1 to 3
						' changes nothing.
						Select Case gintCycle
							Case 1
								Call frmPasswordSpecialC("xxx", frmComp_1.mnuOptiB, frmComp_1.mnuOptiC, frmComp_1.mnuVi)
							Case 2
								Call frmPasswordSpecialC("xxx", frmComp_1.mnuOptiB, frmComp_1.mnuOptiC, frmComp_1.mnuVi)
							Case 3
								Call frmPasswordSpecialC(gstrSeri, frmSing_1.mnuOptiB, frmSing_1.mnuOptiC, frmSing_1.mnuVi)
						End Select
						
					Case "MORIYA", "moriya"
						
						Select Case gintCycle
							Case 1
								Call frmPasswordSpecialB("xxx", frmComp_1.mnuOptiB, frmComp_1.mnuVi)
							Case 2
								Call frmPasswordSpecialB("xxx", frmComp_1.mnuOptiB, frmComp_1.mnuVi)
							Case 3

								Call frmPasswordSpecialB(gstrSeri, frmSing_1.mnuOptiB, frmSing_1.mnuVi)
						End Select
						
					Case Else

						intMsg = 4
						Call MsgNote(intMsg)
				End Select
				' The form closes whether or not the keyword matched.
				Call Close()
				
				
			Case 1 'CANCEL
				
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				Call Close()
				
			Case 2 'HELP
				
				intMsg = 34
				Call MsgHelp(intMsg)
				
		End Select
	End Sub
	Private Sub frmPassword_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'フォームを中央に表示する
		Call FormCenter(Me)
		
		Me.Text = WordCaption(57)
		
		Call frmPasswordcmdCaption()
		Call frmPasswordlblCaption()
		
		'フォントの設定
		Call FormFontStyle(Me)
		Call ControlFontStyle(_cmdOp_0)
		Call ControlFontStyle(_cmdOp_1)
		Call ControlFontStyle(_cmdOp_2)
		
		Call ControlFontStyle(lblOpIn)
		Call ControlFontStyle(lblOpPath)
		
		Call ControlFontStyle(txtOpPath)
		
		Call Common.basCommon.ChangeFontStyle(Me)
		
		txtOpPath.Text = ""
		txtOpPath.Focus()


		' Mid takes characters 6 to 9 of the edition string. A shorter string yields fewer
		' characters and so never matches.
		If Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wusa" Or Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wrus" Then
			_cmdOp_2.Visible = False
		End If

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub
	
	'#**処理名　：コマンドボタン

	Private Sub frmPasswordcmdCaption()

		_cmdOp_0.Text = WordCaption(163)
		_cmdOp_1.Text = WordCaption(97)
		_cmdOp_2.Text = WordCaption(98)

	End Sub

	'#**処理名　：ラベル

	Private Sub frmPasswordlblCaption()

		lblOpIn.Text = WordCaption(37)
		lblOpPath.Text = WordCaption(38)

	End Sub

	Private Sub frmPasswordSpecialB(ByRef Serir As String, ByRef anymnuA As System.Windows.Forms.ToolStripMenuItem, ByRef anymnuB As System.Windows.Forms.ToolStripMenuItem)
		
		Call MsgNote(25)

		anymnuA.Visible = True

		' The visible item is shown in every case, but the second item stays enabled only for
		' serial "SCV".
		If Serir <> "SCV" Then
			anymnuB.Enabled = False
		End If
		
	End Sub

	Private Sub frmPasswordSpecialC(ByRef Serir As String, ByRef anymnuA As System.Windows.Forms.ToolStripMenuItem, ByRef anymnuB As System.Windows.Forms.ToolStripMenuItem, ByRef anymnuC As System.Windows.Forms.ToolStripMenuItem)

		' Notice 25 appears only while the first item is still hidden, so repeat unlocks skip it.
		' Notice 5 is shown every time.
		If anymnuA.Visible = False Then
			Call MsgNote(25)
		End If

		Call MsgNote(5)

		anymnuB.Visible = True
		anymnuA.Visible = True

		If Serir <> "SCV" Then
			anymnuC.Enabled = False
		End If
		
	End Sub
End Class
End Namespace
