' Runs a modal dialog where the user picks a unit type (O, H, or F through the FM checkbox), a
' motor, a jacket and a frequency. Each choice is kept as a small code in four private fields that
' the CheckedChanged handlers update. The handlers cascade into each other: choosing a type
' enables and presets motors, a motor presets a jacket, and the checkbox presets a frequency. On
' load the form fills its captions, then rebuilds the button state from the global flag strings
' and, for a saved project, from the global per-group indices. OK turns the four codes into the
' global flag strings, may show the oil cooler dialog, records which buttons were checked, and
' closes; Cancel closes without writing any global.
Imports CalroLio.Common

Namespace SCREWW
Friend Class frmMHSini
	Inherits System.Windows.Forms.Form
    '2724++
    '---------------------------------------------------------------------------------
    '   機能：チェックボックスのキャプションセット
    '
    '   返り：なし
    '
    '   備考：
    '
    '---------------------------------------------------------------------------------
    Private Sub frmMHSinichkCaption()

        ' Caption text comes from the shared word table by index; when checked, this checkbox
        ' switches the type code to F.
        chkKeisiki.Text = WordCaption(182)   '"FM"

    End Sub
    '2724--

	Private mintFormalV As Short
	''' <summary>
	''' Motor, jacket and frequency codes follow the index of the checked button; 9, set when type O
	''' is chosen, means none and becomes "O" on OK. All fields start at 0 until a handler runs.
	''' </summary>
	Private mintMotorV As Short
	Private mintJacketV As Short
	Private mintFreqV As Short
	
	
	'---------------------------------------------------------------------------------
	'   機能：ボタンが選択されたとき
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub cmdMHS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMHS_0.Click, _cmdMHS_1.Click, _cmdMHS_2.Click
		
		Dim Index As Short
		' Buttons are told apart by reference: Index 0 is OK, 1 is Cancel and 2 is Help.
		If eventSender Is _cmdMHS_0 Then
			Index = 0
		ElseIf eventSender Is _cmdMHS_1 Then
			Index = 1
		ElseIf eventSender Is _cmdMHS_2 Then
			Index = 2
		End If
		
		Select Case Index
			Case 0  'ok
				
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				' Hiding the form keeps it off screen while the oil cooler dialog runs; its
				' controls are still read further down before it closes.
				Me.Hide()
				
				'2507++
				Select Case mintFormalV
					' mintFormalV is 0 for O and 1 for H, and 2 only while the FM checkbox is
					' checked; any other value leaves gstrFlgType as it was.
					Case 0 '"O"
						gstrFlgType = "O"
					Case 1 '"H"
						gstrFlgType = "H"
					Case 2 '"F"
						gstrFlgType = "F"
				End Select
				
				' A code of 9 becomes "O", and a code outside the listed cases leaves the global
				' unchanged; the jacket and frequency mappings below follow the same rule.
				Select Case mintMotorV
					Case 0
						gstrFlgMotor = "22H"
					Case 1
						gstrFlgMotor = "27H"
					Case 2
						gstrFlgMotor = "37H"
					Case 9
						gstrFlgMotor = "O"
				End Select
				
				Select Case mintJacketV
					Case 0
						gstrFlgJacket = "W"
					Case 1
						gstrFlgJacket = "H"
					Case 2
						gstrFlgJacket = "D"
					Case 9
						gstrFlgJacket = "O"
				End Select
				
				
				Select Case mintFreqV
					Case 0
						gstrFlgFreq = "5"
					Case 1
						gstrFlgFreq = "6"
					Case 9
						gstrFlgFreq = "O"
				End Select
				'2507--

                '2575 ++
                If gstrDiam = "1290SSC" Or gstrDiam = "1410SSC" Then
                    ' The flag is raised only while the modal oil cooler dialog is open and is
                    ' lowered as soon as it returns.
                    gblnFlgOCdef = True                 'cooler
                    Dim frm As New frmOilCooler
                    frm.ShowDialog()
                    gblnFlgOCdef = False                'cooler
                End If
                '2575 --
                '次のダイヤログへ
                If _optKeisiki_0.Checked Then
                    ' The checked buttons are saved as indices for the project restore at the next
                    ' load. 3 (2 for frequency) marks a group with nothing checked, and the
                    ' restore leaves such a group empty.
                    gintOptKeisikiTemp = 0
                ElseIf _optKeisiki_1.Checked Then
                    gintOptKeisikiTemp = 1
                Else
                    gintOptKeisikiTemp = 3  '２７２４程
                End If

                If _optMotor_0.Checked Then
                    gintOptMotorTemp = 0
                ElseIf _optMotor_1.Checked Then
                    gintOptMotorTemp = 1
                ElseIf _optMotor_2.Checked Then
                    gintOptMotorTemp = 2
                Else
                    gintOptMotorTemp = 3  '２７２４程
                End If

                If _optJacket_0.Checked Then
                    gintOptJackeTemp = 0
                ElseIf _optJacket_1.Checked Then
                    gintOptJackeTemp = 1
                ElseIf _optJacket_2.Checked Then
                    gintOptJackeTemp = 2
                Else
                    gintOptJackeTemp = 3  '２７２４程
                End If

                If _optFrequency_0.Checked Then
                    gintOptFrequencyTemp = 0
                ElseIf _optFrequency_1.Checked Then
                    gintOptFrequencyTemp = 1
                Else
                    gintOptFrequencyTemp = 2  '２７２４程
                End If
                ' Marks that the dialog ended through OK; Cancel never sets this flag.
                gblnfrmMHSiniTemp = True
                Me.Close()
                
			Case 1 'キャンセル
				Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
				Me.Close()
			Case 2  'ヘルプ
				
				' Only series C and 10S/11S have a help topic; for any other series the Help
				' button does nothing.
				Select Case gstrSeri
					Case "C"
						Call MsgHelp(35)
					Case "10S/11S"
						Call MsgHelp(11)
				End Select
				
		End Select
		
	End Sub
	
	'---------------------------------------------------------------------------------
	'   機能：フォームが Load されたとき
	'
	'   返り：なし
	'
	'   備考：
	'
	' 15600 Add
	'---------------------------------------------------------------------------------
	Private Sub frmMHSini_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Call FormCenter(Me)
		
		Select Case gstrSeri
			Case "C"
				Me.Text = WordCaption(64)
			Case "10S/11S"
				Me.Text = WordCaption(180)
		End Select
		
		Call frmMHSinichkCaption() '２７２４
		Call frmMHSinicmdCaption()
		Call frmMHSinifraCaption()
		Call frmMHSinioptCaption()
		
		Call SetFontsStyle(Me)
		Call ChangeFontStyle(Me)
		
		' The FM checkbox is shown only for 10S/11S, so under C the user cannot pick type F by
		' hand.
		Select Case gstrSeri
			Case "C"
				chkKeisiki.Visible = False
			Case "10S/11S"
				chkKeisiki.Visible = True
		End Select

        Select Case gstrFlgType     '不要？
            ' For AMMONIA the H type is disabled and O is forced. A stored F is shown as O, with
            ' the FM checkbox checked just below.
            Case "O", "F"
                If gstrRef = "AMMONIA" Then
                    _optKeisiki_0.Checked = True
                    _optKeisiki_1.Enabled = False
                ElseIf gstrFlgType = "F" Then
                    _optKeisiki_0.Checked = True
                Else
                    ' Other refrigerants default to H: the callers reset the type to "O" before
                    ' opening this form, so a stored O cannot be told from that reset.
                    _optKeisiki_1.Checked = True
                End If
                ' Checking the box fires chkKeisiki_CheckStateChanged, which sets the type code to
                ' 2, enables the frequency buttons and presets one from gstrFlgCus(2). The stored
                ' frequency then overrides that preset.
                If gstrFlgType = "F" And _optKeisiki_0.Checked = True Then   '２７２４
                    chkKeisiki.CheckState = System.Windows.Forms.CheckState.Checked
                    Select Case gstrFlgFreq
                        Case "5"
                            _optFrequency_0.Checked = True
                        Case "6"
                            _optFrequency_1.Checked = True

                    End Select

                End If
            ' Checking H runs the type handler, which presets a motor and jacket for gstrDiam, and
            ' each motor set here fires a handler that presets a jacket. The stored jacket must
            ' therefore come last. Example under C with 1290SSC and stored 27H/W: H presets 22H
            ' and W, 27H switches the jacket to D, and the stored W restores W.
            Case "H"
                _optKeisiki_1.Checked = True

                Select Case gstrFlgMotor
                    Case "22H"
                        _optMotor_0.Checked = True
                    Case "27H"
                        _optMotor_1.Checked = True
                    Case "37H"
                        _optMotor_2.Checked = True
                End Select

                Select Case gstrFlgJacket
                    Case "W"
                        _optJacket_0.Checked = True
                    Case "H"
                        _optJacket_1.Checked = True
                    Case "D"
                        _optJacket_2.Checked = True
                End Select

                Select Case gstrFlgFreq
                    Case "5"
                        _optFrequency_0.Checked = True
                    Case "6"
                        _optFrequency_1.Checked = True
                End Select


        End Select

        '2685++
        If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then _cmdMHS_2.Visible = False
        'W10S/11S 用
        If gstrSeri = "10S/11S" Then _optJacket_2.Visible = False
        '2462
        If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmMHSini = True Then
            ' When a project ID is set and gblnfrmMHSini is True, the saved indices replace what
            ' the flag strings restored. Each group is cleared first, so an index of 3 (2 for
            ' frequency) leaves it empty. Clearing does not change the private codes, because each
            ' handler acts only when a button becomes checked. Re-checking a type button re-runs
            ' its presets, and the saved motor and jacket then override them.
            _optKeisiki_0.Checked = False
            _optKeisiki_1.Checked = False
            If gintOptKeisikiTemp = 0 Then
                _optKeisiki_0.Checked = True
            ElseIf gintOptKeisikiTemp = 1 Then
                _optKeisiki_1.Checked = True
            End If

            _optMotor_0.Checked = False
            _optMotor_1.Checked = False
            _optMotor_2.Checked = False
            If gintOptMotorTemp = 0 Then
                _optMotor_0.Checked = True
            ElseIf gintOptMotorTemp = 1 Then
                _optMotor_1.Checked = True
            ElseIf gintOptMotorTemp = 2 Then
                _optMotor_2.Checked = True
            End If

            _optJacket_0.Checked = False
            _optJacket_1.Checked = False
            _optJacket_2.Checked = False
            If gintOptJackeTemp = 0 Then
                _optJacket_0.Checked = True
            ElseIf gintOptJackeTemp = 1 Then
                _optJacket_1.Checked = True
            ElseIf gintOptJackeTemp = 2 Then
                _optJacket_2.Checked = True
            End If

            _optFrequency_0.Checked = False
            _optFrequency_1.Checked = False
            If gintOptFrequencyTemp = 0 Then
                _optFrequency_0.Checked = True
            ElseIf gintOptFrequencyTemp = 1 Then
                _optFrequency_1.Checked = True
            End If
        End If
        '2462
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    '2724++
    '---------------------------------------------------------------------------------
    '   機能：ボタンキャプションセット
    '
    '   返り：なし
    '
    '   備考：
    '
    '---------------------------------------------------------------------------------
    Private Sub frmMHSinicmdCaption()
        _cmdMHS_0.Text = WordCaption(163)   'OK
        _cmdMHS_1.Text = WordCaption(97)   'キャンセル
        _cmdMHS_2.Text = WordCaption(98)   'ヘルプ
    End Sub
	'---------------------------------------------------------------------------------
	'   機能：フレームキャプションセット
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub frmMHSinifraCaption()
		fraKeisiki.Text = WordCaption(3)  '形式
		fraMotor.Text = WordCaption(4)    'モータスピード
		fraJacket.Text = WordCaption(5)   'ジャケット
		fraFrequency.Text = WordCaption(8) 'ファンの為に変更フレックス
	End Sub
	'---------------------------------------------------------------------------------
	'   機能：オプションキャプションセット
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub frmMHSinioptCaption()
		
		_optKeisiki_0.Text = WordCaption(90)  'o
        _optKeisiki_1.Text = WordCaption(91)  'h
        _optMotor_0.Text = WordCaption(158)   '22HP
        _optMotor_1.Text = WordCaption(159)   '27HP
        _optMotor_2.Text = WordCaption(160)   '37HP
        _optJacket_0.Text = WordCaption(92)  'w
        _optJacket_1.Text = WordCaption(93)  'h
        _optJacket_2.Text = WordCaption(94)  'd
		_optFrequency_0.Text = WordCaption(161) '50
		_optFrequency_1.Text = WordCaption(162) '60
		
	End Sub
	
	'---------------------------------------------------------------------------------
	'   機能：オプションコントロール配列の chkKeisiki_Changed イベントハンドラ
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
    Private Sub chkKeisiki_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkKeisiki.CheckStateChanged
		
		' Runs when the user toggles the box and also when code sets CheckState, both from load
		' and from choosing H.
		Select Case chkKeisiki.CheckState
			Case System.Windows.Forms.CheckState.Unchecked
				' Unchecking keeps H (1) if H is the current type; otherwise it falls back from F
				' to O.
				If mintFormalV <> 1 Then
					mintFormalV = 0
				End If
				' The frequency buttons are cleared as well as disabled; mintFreqV keeps its
				' value, because the frequency handler ignores unchecking.
				_optFrequency_0.Enabled = False
				_optFrequency_1.Enabled = False
				_optFrequency_0.Checked = False
				_optFrequency_1.Checked = False
				
			Case System.Windows.Forms.CheckState.Checked
				' Example: gstrFlgCus(2) = "2950" checks the first frequency button, whose handler
				' sets mintFreqV to 0. Any other value leaves both buttons unchecked and mintFreqV
				' unchanged, which is 9 if type O was chosen before.
				mintFormalV = 2
				_optFrequency_0.Enabled = True
				_optFrequency_1.Enabled = True
				
				'2507++
				Select Case gstrFlgCus(2)
					Case "2950"
						_optFrequency_0.Checked = True
					Case "3550"
						_optFrequency_1.Checked = True
				End Select
				'2507--
				
				
		End Select
		
		
	End Sub
	
	
	'---------------------------------------------------------------------------------
	'   機能：オプションコントロール配列の optFrequency_Click イベントハンドラ
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub optFrequency_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optFrequency_0.CheckedChanged, _optFrequency_1.CheckedChanged
		
		Dim Index As Short
		
		
		' eventSender is typed Object, so Checked is resolved at run time. The button being
		' unchecked also raises the event, so only the newly checked one is handled.
		If eventSender.Checked Then
			
			Index = 0
			If eventSender Is _optFrequency_0 Then
				Index = 0
			ElseIf eventSender Is _optFrequency_1 Then
				Index = 1
			End If
			
			Select Case Index
				Case 0 '"50"
					mintFreqV = 0
				Case 1 '"60"
                    '13399 change 20171220
					mintFreqV = 1
			End Select
			
		End If
		
	End Sub
	
	'---------------------------------------------------------------------------------
	'   機能：オプションコントロール配列の optJacket_Click イベントハンドラ
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub optJacket_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optJacket_0.CheckedChanged, _optJacket_1.CheckedChanged, _optJacket_2.CheckedChanged
		
		Dim Index As Short
		
		
		If eventSender.Checked Then
			
			Index = 0
			If eventSender Is _optJacket_0 Then
				Index = 0
			ElseIf eventSender Is _optJacket_1 Then
				Index = 1
			ElseIf eventSender Is _optJacket_2 Then
				Index = 2
			End If
			
			' Jacket index 0, 1 or 2 is written on OK as W, H or D.
			Select Case Index
				Case 0 '"w"
					mintJacketV = 0
				Case 1 '"h"
					mintJacketV = 1
				Case 2 '"d"
					mintJacketV = 2
			End Select
			
		End If
		
	End Sub
	
	'---------------------------------------------------------------------------------
	'   機能：オプションコントロール配列の optKeisiki_Click イベントハンドラ
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
	Private Sub optKeisiki_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optKeisiki_0.CheckedChanged, _optKeisiki_1.CheckedChanged
		
		Dim Index As Short
		Dim buf As String
		
		
		If eventSender.Checked Then
			
			Index = 0
			If eventSender Is _optKeisiki_0 Then
				Index = 0
			ElseIf eventSender Is _optKeisiki_1 Then
				Index = 1
			End If
			
			Select Case Index
				
				Case 0 'o
					
					' Type O sets the other three codes to 9, so OK writes "O" for motor, jacket
					' and frequency. The groups are then disabled and cleared, and the cleared
					' buttons leave those codes at 9.
					mintFormalV = 0
					
					mintMotorV = 9                '"MOTOR"
					mintJacketV = 9     '"JACKET"
					mintFreqV = 9       '"frequency"
					
					' Only under 10S/11S can the FM checkbox be combined with O to give type F.
					If gstrSeri = "10S/11S" Then chkKeisiki.Enabled = True
					
					_optMotor_0.Enabled = False
					_optMotor_1.Enabled = False
					_optMotor_2.Enabled = False
					_optJacket_0.Enabled = False
					_optJacket_1.Enabled = False
					_optJacket_2.Enabled = False
					_optFrequency_0.Enabled = False
					_optFrequency_1.Enabled = False
					_optMotor_0.Checked = False
					_optMotor_1.Checked = False
					_optMotor_2.Checked = False
					_optJacket_0.Checked = False
					_optJacket_1.Checked = False
					_optJacket_2.Checked = False
					_optFrequency_0.Checked = False
					_optFrequency_1.Checked = False
					
				Case 1 'h
					
					' The code is set to 1 before the box is cleared, so the Unchecked branch of
					' the checkbox handler keeps H instead of falling back to O.
					mintFormalV = 1
					
					If gstrSeri = "10S/11S" Then
						chkKeisiki.Enabled = False
						chkKeisiki.CheckState = System.Windows.Forms.CheckState.Unchecked
					End If
					
					' These are enabled after the checkbox is cleared because its Unchecked branch
					' disables the frequency buttons.
					_optJacket_0.Enabled = True
					_optJacket_1.Enabled = True
					_optJacket_2.Enabled = True
					_optFrequency_0.Enabled = True
					_optFrequency_1.Enabled = True
					
					'2507++
					buf = gstrDiam
					' Each known gstrDiam enables only its allowed motors and checks one, which
					' fires the motor handler and its jacket preset before jacket W is checked
					' here. Example: "1410SSC" allows only 37H, giving a motor code of 2 and a
					' jacket code of 0. "10 " and "11 " match only with the trailing space. Other
					' values leave the motor buttons as they were, so after O they stay disabled
					' and the motor code stays 9.
					Select Case buf
						Case "1290SSC"
							_optMotor_0.Enabled = True
							_optMotor_1.Enabled = True
							_optMotor_2.Enabled = False
							_optMotor_0.Checked = True
							_optJacket_0.Checked = True
						Case "1410SSC"
							_optMotor_0.Enabled = False
							_optMotor_1.Enabled = False
							_optMotor_2.Enabled = True
							_optMotor_2.Checked = True
							_optJacket_0.Checked = True
						Case "10 "
							_optMotor_0.Enabled = False
							_optMotor_1.Enabled = True
							_optMotor_2.Enabled = False
							_optMotor_1.Checked = True
							_optJacket_0.Checked = True
						Case "11 "
							_optMotor_0.Enabled = False
							_optMotor_1.Enabled = False
							_optMotor_2.Enabled = True
							_optMotor_2.Checked = True
							_optJacket_0.Checked = True
						Case Else
							'No Action
					End Select
					'2507--
					
					
                    Select Case gstrFlgCus(2)
                        Case "2950"
                            _optFrequency_0.Checked = True
                        Case "3550"
                            _optFrequency_1.Checked = True
                    End Select
                    '97102 end
			End Select
			
		End If
		
	End Sub
	
	'---------------------------------------------------------------------------------
	'   機能：オプションコントロール配列の optMotor_Click イベントハンドラ
	'
	'   返り：なし
	'
	'   備考：
	'
	'---------------------------------------------------------------------------------
    Private Sub optMotor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optMotor_0.CheckedChanged, _optMotor_1.CheckedChanged, _optMotor_2.CheckedChanged
        Dim Index As Short
        Dim buf As String


        If eventSender.Checked Then

            Index = 0
            If eventSender Is _optMotor_0 Then
                Index = 0
            ElseIf eventSender Is _optMotor_1 Then
                Index = 1
            ElseIf eventSender Is _optMotor_2 Then
                Index = 2
            End If

            '2536
            buf = gstrSeri
            ' Each motor limits which jackets may be used and presets one, and the jacket handler
            ' then stores that jacket in mintJacketV. For any series other than C and 10S/11S
            ' neither branch runs, so mintMotorV is not updated.
            If buf = "C" Then

                ' Under C the H jacket is never enabled. 22H allows only W; 27H allows W and D
                ' with D preset; 37H allows W and D with W preset.
                Select Case Index
                    Case 0
                        mintMotorV = 0
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = False
                        _optJacket_2.Enabled = False
                        _optJacket_0.Checked = True

                    Case 1
                        mintMotorV = 1
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = False
                        _optJacket_2.Enabled = True
                        _optJacket_2.Checked = True

                    Case 2
                        mintMotorV = 2
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = False
                        _optJacket_2.Enabled = True
                        _optJacket_0.Checked = True
                End Select

            ElseIf buf = "10S/11S" Then

                ' Under 10S/11S all three jackets are enabled, though D is hidden at load. 27H
                ' presets jacket H, and the other motors preset W.
                Select Case Index
                    Case 0
                        mintMotorV = 0
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = True
                        _optJacket_2.Enabled = True
                        _optJacket_0.Checked = True
                    Case 1
                        mintMotorV = 1
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = True
                        _optJacket_2.Enabled = True
                        _optJacket_1.Checked = True
                    Case 2
                        mintMotorV = 2
                        _optJacket_0.Enabled = True
                        _optJacket_1.Enabled = True
                        _optJacket_2.Enabled = True
                        _optJacket_0.Checked = True
                End Select

            End If
            '2536

        End If
    End Sub
End Class
End Namespace
