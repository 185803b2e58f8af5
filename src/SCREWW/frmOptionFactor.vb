' Lets the user edit eight correction factors, shown as offsets from 1 in text boxes and kept
' program-wide as multipliers, where a stored 1 means no correction. Load converts the shared
' factors into box text and copies them into private working fields. Each edit re-parses its box
' into those fields, marks bad input red and disables OK. OK converts the boxes back into the
' shared factors, sets menu check marks on the calling form and saves the raw box values and
' checkbox state for later reloads. Cancel closes the form without touching the shared factors.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
Friend Class frmOptionFactor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' False while Load fills the boxes, so the TextChanged handlers do nothing until Load finishes
	''' and sets it True.
	''' </summary>
	Private mblnFlgFactorChange As Boolean
	
	''' <summary>
	''' Working copies of the eight multipliers. Load fills them from the shared values and each
	''' TextChanged handler updates one; they feed only frmOptionFactorchkFactor, never the shared
	''' factors.
	''' </summary>
	Private mdblEvFH As Double
	Private mdblEvFL As Double
	Private mdblBkwFH As Double
	Private mdblBkwFL As Double
	Private mdblInjFH As Double
	Private mdblInjFL As Double
	Private mdblJorFH As Double
	Private mdblJorFL As Double
	
	' 　処理選択ボタンのクリック時。
	' 処理終了。
	Public Sub cmdFactor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdFactor_0.Click, _cmdFactor_1.Click, _cmdFactor_2.Click
		
		' OKButton
		' OK button
		
		' CancelButton
		' 取消ボタン
		
		' HelpButton
		' ヘルプボタン
		
		Dim Index As Short = 0
		
		' The three buttons share this handler; the sender's identity picks the case. Any other
		' sender falls through as 0 and acts as OK.
		If eventSender Is _cmdFactor_0 Then
			Index = 0
		ElseIf eventSender Is _cmdFactor_1 Then
			Index = 1
		ElseIf eventSender Is _cmdFactor_2 Then
			Index = 2
		End If
		
		Select Case (Index)
			
			Case 0 'OKButton
				' 処理選択[ OKButton ]を選択時。

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor ' @013

                ' Only cycles 1 to 3 write the shared factors and menu marks. Any other cycle
                ' value skips them, but the checkbox flag and saved box values below are still
                ' stored and the form still closes.
                Select Case gintCycle
                    Case 1, 2
                        With gobjUnit
                            ' Text becomes a multiplier as 1 plus Percent_Percent_Real of the
                            ' parsed number, the inverse of the Load display. CDbl is not guarded
                            ' here, so text that fails to parse raises an error.
                            gdblEvFH = 1 + .Percent_Percent_Real(CDbl(txtEvFH.Text))
                            gdblBkwFH = 1 + .Percent_Percent_Real(CDbl(txtBKWFH.Text))
                            gdblEvFL = 1 + .Percent_Percent_Real(CDbl(txtEvFL.Text))
                            gdblBkwFL = 1 + .Percent_Percent_Real(CDbl(txtBKWFL.Text))
                            gdblInjFH = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_0.Text))
                            gdblJorFH = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_1.Text))
                            gdblInjFL = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_2.Text))
                            gdblJorFL = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_3.Text))
                        End With

                        ' mnuKeisuu tracks only the four Ev/Bkw factors. It is unchecked when all
                        ' equal 1 exactly; a gdblEvFH of 1.02 checks it.
                        If gdblEvFH = 1 And gdblBkwFH = 1 And gdblEvFL = 1 And gdblBkwFL = 1 Then
                            frmComp_1.mnuKeisuu.Checked = False
                        Else
                            frmComp_1.mnuKeisuu.Checked = True
                        End If

                        ' The oil-supply menu item follows the same rule over the four Inj/Jor
                        ' factors.
                        If gdblInjFH = 1 And gdblJorFH = 1 And gdblInjFL = 1 And gdblJorFL = 1 Then
                            frmComp_1._mnuSpecialB_Oilsup_2.Checked = False
                        Else
                            frmComp_1._mnuSpecialB_Oilsup_2.Checked = True
                        End If
                    ' Cycle 3 reads only the H boxes, and its check marks go to frmSing_1 instead
                    ' of frmComp_1.
                    Case 3 ' @016
                        With gobjUnit
                            gdblEvFH = 1 + .Percent_Percent_Real(CDbl(txtEvFH.Text))
                            gdblBkwFH = 1 + .Percent_Percent_Real(CDbl(txtBKWFH.Text))
                            gdblInjFH = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_0.Text))
                            gdblJorFH = 1 + .Percent_Percent_Real(CDbl(_txtOilFactor_1.Text))
                        End With

                        ' The L factors are not read in this cycle, so they keep their earlier
                        ' shared values and still take part in both menu tests.
                        If gdblEvFH = 1 And gdblBkwFH = 1 And gdblEvFL = 1 And gdblBkwFL = 1 Then
                            frmSing_1.mnuKeisuu.Checked = False
                        Else
                            frmSing_1.mnuKeisuu.Checked = True
                        End If

                        If gdblInjFH = 1 And gdblJorFH = 1 And gdblInjFL = 1 And gdblJorFL = 1 Then
                            frmSing_1._mnuSpecialB_Oilsup_2.Checked = False
                        Else
                            frmSing_1._mnuSpecialB_Oilsup_2.Checked = True
                        End If

                End Select

				' Any CheckState other than Unchecked or Checked leaves gblnFlgFacIndi unchanged.
				Select Case (chkFactor.CheckState)
					Case System.Windows.Forms.CheckState.Unchecked
						gblnFlgFacIndi = False
						
					Case System.Windows.Forms.CheckState.Checked
						gblnFlgFacIndi = True
						
				End Select
				
				' A disabled checkbox means every working factor equals 1; the flag is forced True
				' whatever the box shows.
				If chkFactor.Enabled = False Then
					gblnFlgFacIndi = True
				End If
				
				' The raw box numbers, not the converted multipliers, are saved so Load can show
				' them again exactly as typed.
				gdblTxtEvFHTemp = CDbl(txtEvFH.Text)
				gdblTxtBKWFHTemp = CDbl(txtBKWFH.Text)
				gdblOilFactor0Temp = CDbl(_txtOilFactor_0.Text)
				gdblOilFactor1Temp = CDbl(_txtOilFactor_1.Text)
				gdblTxtEvFLTemp = CDbl(txtEvFL.Text)
				gdblTxtBKWFLTemp = CDbl(txtBKWFL.Text)
				gdblOilFactor2Temp = CDbl(_txtOilFactor_2.Text)
				gdblOilFactor3Temp = CDbl(_txtOilFactor_3.Text)
				gblnChkFactorTemp = chkFactor.Checked
				' Marks that saved values exist for a later Load.
				gblnfrmOptionFactorTemp = True
				
				Me.Close()
				
				Exit Sub
				
			Case 1 ' CancelButton
				' 処理選択[ CancelButton ]を選択時。
				
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor ' @013

                ' Clears any red error marks and re-enables OK before closing. No shared factor or
                ' menu mark is changed on Cancel.
                txtEvFH.BackColor = System.Drawing.Color.White
                txtBKWFH.BackColor = System.Drawing.Color.White
                _txtOilFactor_0.BackColor = System.Drawing.Color.White
                _txtOilFactor_1.BackColor = System.Drawing.Color.White
				_txtOilFactor_2.BackColor = System.Drawing.Color.White
				_txtOilFactor_3.BackColor = System.Drawing.Color.White

                txtEvFL.BackColor = System.Drawing.Color.White
				txtBKWFL.BackColor = System.Drawing.Color.White
				
				_cmdFactor_0.Enabled = True
				
				Me.Close()
				Exit Sub
				
			Case 2
				
				' Help leaves the form open.
				MsgHelp(45)
				
		End Select
		
	End Sub
	
	
	''' <summary>
	''' The flag is cleared first so that filling the boxes below does not run the edit handlers; it
	''' is set True only as the last step of Load.
	''' </summary>
	Private Sub frmOptionFactor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor ' @013
		
		Dim intCnt As Short
		
		' Process When FormLoad
		' フォーム表示時の処理。
		
		mblnFlgFactorChange = False
		
		' フォームを中央に表示する。
		FormCenter(Me)
		
		' タイトル
		Me.Text = WordCaption(70)
		
		' コマンドボタンのキャプションを設定する。
		frmOptionFactorcmdCaption()
		
		' ラベルのキャプションを設定する。
		frmOptionFactorlblCaption()
		
		' フレームのキャプションを設定する。
		frmOptionFactorfraCaption()
		
		chkFactor.Text = WordCaption(113)
		
		FormFontStyle(Me)
		ControlFontStyle(_cmdFactor_0)
		ControlFontStyle(_cmdFactor_1)
		ControlFontStyle(_cmdFactor_2)
		ControlFontStyle(_fraFactor_0)
		ControlFontStyle(_fraFactor_1)
		ControlFontStyle(lblEvH)
		ControlFontStyle(lblBKWH)
		ControlFontStyle(lblEvHU)
		ControlFontStyle(lblBKWHU)
		ControlFontStyle(lblEvL)
		ControlFontStyle(lblBKWL)
		ControlFontStyle(lblEvLU)
		ControlFontStyle(lblBKWLU)
		ControlFontStyle(chkFactor)
		ChangeFontStyle(Me)
		
		' Applies the control font to the eight _lblFactor labels in turn.
		For intCnt = 0 To 7
			If intCnt = 0 Then
				ControlFontStyle(_lblFactor_0)
			ElseIf intCnt = 1 Then 
				ControlFontStyle(_lblFactor_1)
			ElseIf intCnt = 2 Then 
				ControlFontStyle(_lblFactor_2)
			ElseIf intCnt = 3 Then 
				ControlFontStyle(_lblFactor_3)
			ElseIf intCnt = 4 Then 
				ControlFontStyle(_lblFactor_4)
			ElseIf intCnt = 5 Then 
				ControlFontStyle(_lblFactor_5)
			ElseIf intCnt = 6 Then 
				ControlFontStyle(_lblFactor_6)
			ElseIf intCnt = 7 Then 
				ControlFontStyle(_lblFactor_7)
			End If
		Next 
		
		With gobjUnit
            ' Each box shows Percent_Real_Percent of the multiplier's offset from 1, so a stored 1
            ' shows the value for zero.
            txtEvFH.Text = RoundFormat(.Percent_Real_Percent(gdblEvFH - 1), "-")
            txtBKWFH.Text = RoundFormat(.Percent_Real_Percent(gdblBkwFH - 1), "-")
            txtEvFL.Text = RoundFormat(.Percent_Real_Percent(gdblEvFL - 1), "-")
            txtBKWFL.Text = RoundFormat(.Percent_Real_Percent(gdblBkwFL - 1), "-")
            _txtOilFactor_0.Text = RoundFormat(.Percent_Real_Percent(gdblInjFH - 1), "-")
            _txtOilFactor_1.Text = RoundFormat(.Percent_Real_Percent(gdblJorFH - 1), "-")
            _txtOilFactor_2.Text = RoundFormat(.Percent_Real_Percent(gdblInjFL - 1), "-")
            _txtOilFactor_3.Text = RoundFormat(.Percent_Real_Percent(gdblJorFL - 1), "-")
		End With
		
		' The text colour comes from SetTextColor, given the factor and 1, as an OLE colour value.
		txtEvFH.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblEvFH, 1))
		txtBKWFH.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblBkwFH, 1))
		txtEvFL.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblEvFL, 1))
		txtBKWFL.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblBkwFL, 1))
		
		_txtOilFactor_0.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblInjFH, 1))
		_txtOilFactor_1.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblJorFH, 1))
		_txtOilFactor_2.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblInjFL, 1))
		_txtOilFactor_3.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblJorFL, 1))
		
		' The working copies start equal to the shared factors, so the checkbox state below
		' reflects them until the user edits a box.
		mdblEvFH = gdblEvFH
		mdblEvFL = gdblEvFL
		mdblBkwFH = gdblBkwFH
		mdblBkwFL = gdblBkwFL
		mdblInjFH = gdblInjFH
		mdblInjFL = gdblInjFL
		mdblJorFH = gdblJorFH
		mdblJorFL = gdblJorFL
		
		' In cycle 3 the second frame is hidden, matching the OK path, which reads only the H
		' boxes in that cycle.
		If gintCycle = 3 Then
			
			_fraFactor_1.Visible = False
			
		Else
			
			_fraFactor_1.Visible = True ' 通常処理（2ステージ）をサポートする
			
		End If
		
		' The checkbox is enabled or disabled before its checked state is restored from
		' gblnFlgFacIndi.
		frmOptionFactorchkFactor()
		
		
		Select Case (gblnFlgFacIndi)
			
			Case False
				chkFactor.CheckState = System.Windows.Forms.CheckState.Unchecked
				
			Case True
				chkFactor.CheckState = System.Windows.Forms.CheckState.Checked
				
		End Select

        ' Mid is 1-based, so characters 6 to 9 of the edition string decide whether Help is
        ' hidden.
        If (Mid(gstrEdition, 6, 4) = "Wusa") Or (Mid(gstrEdition, 6, 4) = "Wrus") Then _cmdFactor_2.Visible = False
		' When a project id is set and gblnfrmOptionFactor is True, the boxes and checkbox get the
		' saved raw values from the last OK. These writes come while the flag is still False, so
		' the working fields keep the shared values.
		If gstrProjectId IsNot Nothing And Not "".Equals(gstrProjectId) And gblnfrmOptionFactor Then
			With gobjUnit
				txtEvFH.Text = RoundFormat(gdblTxtEvFHTemp, "-")
				txtBKWFH.Text = RoundFormat(gdblTxtBKWFHTemp, "-")
				_txtOilFactor_0.Text = RoundFormat(gdblOilFactor0Temp, "-")
				_txtOilFactor_1.Text = RoundFormat(gdblOilFactor1Temp, "-")
				txtEvFL.Text = RoundFormat(gdblTxtEvFLTemp, "-")
				txtBKWFL.Text = RoundFormat(gdblTxtBKWFLTemp, "-")
				_txtOilFactor_2.Text = RoundFormat(gdblOilFactor2Temp, "-")
				_txtOilFactor_3.Text = RoundFormat(gdblOilFactor3Temp, "-")
				chkFactor.Checked = gblnChkFactorTemp
			End With
			
		End If
		
		mblnFlgFactorChange = True
		
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default ' @013
		
	End Sub
	
	' 係数表示チェックボックスの使用可否を設定する。
	Private Sub frmOptionFactorchkFactor()
		' Enabled as soon as any one of the eight working multipliers differs from 1. With every
		' box at the value for zero, all are 1 and the checkbox is disabled.
		If (mdblEvFH <> 1) Or (mdblBkwFH <> 1) Or (mdblEvFL <> 1) Or (mdblBkwFL <> 1) Or (mdblInjFH <> 1) Or (mdblJorFH <> 1) Or (mdblInjFL <> 1) Or (mdblJorFL <> 1) Then
			chkFactor.Enabled = True
		Else
			chkFactor.Enabled = False
		End If
	End Sub
	
	' キャプションを設定する。
	Private Sub frmOptionFactorcmdCaption()
		_cmdFactor_0.Text = WordCaption(163)
		' OKButton
		_cmdFactor_1.Text = WordCaption(97)
		' 取消ボタン
		_cmdFactor_2.Text = WordCaption(98)
		' ヘルプボタン
	End Sub
	
	' キャプションを設定する。
	Private Sub frmOptionFactorfraCaption()
		Select Case (gintCycle)
			Case 1, 2
				_fraFactor_0.Text = WordCaption(43)
				
			Case 3 ' @016
				' In cycle 3 the first frame has no caption.
				_fraFactor_0.Text = ""
				
		End Select
		
		_fraFactor_1.Text = WordCaption(42)
	End Sub
	
	' キャプションを設定する。
	Private Sub frmOptionFactorlblCaption()
		lblEvH.Text = WordCaption(46)
		lblEvHU.Text = WordCaption(155)
		lblBKWH.Text = WordCaption(47)
		lblBKWHU.Text = WordCaption(155)
		
		lblEvL.Text = WordCaption(46)
		lblEvLU.Text = WordCaption(155)
		lblBKWL.Text = WordCaption(47)
		lblBKWLU.Text = WordCaption(155)
		
		_lblFactor_0.Text = WordCaption(200)
		_lblFactor_1.Text = WordCaption(201)
		_lblFactor_2.Text = WordCaption(155)
		_lblFactor_3.Text = WordCaption(155)
		
		_lblFactor_4.Text = WordCaption(200)
		_lblFactor_5.Text = WordCaption(201)
		_lblFactor_6.Text = WordCaption(155)
		_lblFactor_7.Text = WordCaption(155)
	End Sub
	
	' コマンドボタンが使用可能かを判断する。
	Private Sub frmOptionFactorOKButton()
		' OK stays disabled while any of the eight boxes has a red background, whichever box was
		' last edited. Colours are compared through their OLE values.
		If System.Drawing.ColorTranslator.ToOle(txtBKWFH.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(txtBKWFL.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(txtEvFH.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(txtEvFL.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(_txtOilFactor_0.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(_txtOilFactor_1.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(_txtOilFactor_2.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(_txtOilFactor_3.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			_cmdFactor_0.Enabled = False
		Else
			_cmdFactor_0.Enabled = True
		End If
	End Sub
	
	' 入力ルーチンスイッチが変更される。
	Private Sub txtBKWFH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBKWFH.TextChanged
		
		' Skips changes made while Load fills the boxes.
		If mblnFlgFactorChange = False Then
			Exit Sub
		End If
		
		' A failed CDbl jumps to ErrHandler below instead of raising the error.
		On Error GoTo ErrHandler ' NEED END @009
		
		' The box is cleared to white before the OK check, so fixing the only red box re-enables
		' OK. If the parse then fails, the handler disables OK again.
		txtBKWFH.BackColor = System.Drawing.Color.White
		frmOptionFactorOKButton()
		' A failed parse leaves mdblBkwFH at its previous value.
		mdblBkwFH = 1 + gobjUnit.Percent_Percent_Real(CDbl(txtBKWFH.Text))
		frmOptionFactorchkFactor()
		
		Exit Sub
' Resume Next continues after the line that failed, so the checkbox rule is still re-evaluated,
' using the unchanged working value.
ErrHandler:
		' 変な数字を入れた時はここへ
		txtBKWFH.BackColor = System.Drawing.Color.Red
		
		Me._cmdFactor_0.Enabled = False
		
		Resume Next ' NEED END @009 End
	End Sub
	
	' フォーカスを取得する。
	Private Sub txtBKWFH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBKWFH.Enter
		' Process When GotFocus
		' フォーカスが移った時の処理。
		
		gobjDelegation.OnGotFocus(txtBKWFH)
	End Sub

	''' <summary>
	''' Same steps as txtBKWFH_TextChanged, for the low-side BKW box and mdblBkwFL.
	''' </summary>
	Private Sub txtBKWFL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBKWFL.TextChanged
		
		If mblnFlgFactorChange = False Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler ' NEED END @009
		
		txtBKWFL.BackColor = System.Drawing.Color.White
		frmOptionFactorOKButton()
		mdblBkwFL = 1 + gobjUnit.Percent_Percent_Real(CDbl(txtBKWFL.Text))
		frmOptionFactorchkFactor()
		
		Exit Sub
ErrHandler:
		' 変な数字を入れた時はここへ
		txtBKWFL.BackColor = System.Drawing.Color.Red
		
		Me._cmdFactor_0.Enabled = False
		
		Resume Next ' NEED END @009 End
	End Sub
	
	' フォーカスを取得する。
	Private Sub txtBKWFL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBKWFL.Enter
		' Process When GotFocus
		' フォーカスが移った時の処理。
		
		gobjDelegation.OnGotFocus(txtBKWFL)
	End Sub

	''' <summary>
	''' Same steps, for the high-side Ev box and mdblEvFH.
	''' </summary>
	Private Sub txtEvFH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEvFH.TextChanged
		
		If mblnFlgFactorChange = False Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler ' NEED END @009
		
		txtEvFH.BackColor = System.Drawing.Color.White
		frmOptionFactorOKButton()
		mdblEvFH = 1 + gobjUnit.Percent_Percent_Real(CDbl(txtEvFH.Text))
		frmOptionFactorchkFactor()
		
		Exit Sub
ErrHandler:
		' 変な数字を入れた時はここへ
		txtEvFH.BackColor = System.Drawing.Color.Red
		
		Me._cmdFactor_0.Enabled = False
		
		Resume Next ' NEED END @009 End
	End Sub
	
	' フォーカスを取得する。
	Private Sub txtEvFH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEvFH.Enter
		' Process When GotFocus
		' フォーカスが移った時の処理。
		
		gobjDelegation.OnGotFocus(txtEvFH)
	End Sub

	''' <summary>
	''' Same steps, for the low-side Ev box and mdblEvFL.
	''' </summary>
	Private Sub txtEvFL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEvFL.TextChanged
		
		If mblnFlgFactorChange = False Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler ' NEED END @009
		
		txtEvFL.BackColor = System.Drawing.Color.White
		frmOptionFactorOKButton()
		mdblEvFL = 1 + gobjUnit.Percent_Percent_Real(CDbl(txtEvFL.Text))
		frmOptionFactorchkFactor()
		
		Exit Sub
ErrHandler:
		' 変な数字を入れた時はここへ
		txtEvFL.BackColor = System.Drawing.Color.Red
		
		Me._cmdFactor_0.Enabled = False
		
		Resume Next ' NEED END @009 End
	End Sub
	
	' フォーカスを取得する。
	Private Sub txtEvFL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEvFL.Enter
		' Process When GotFocus
		' フォーカスが移った時の処理。
		
		gobjDelegation.OnGotFocus(txtEvFL)
	End Sub

	''' <summary>
	''' Shared by the four oil boxes. Indexes 0 to 3 map to InjFH, JorFH, InjFL and JorFL, matching
	''' the order used in Load and OK.
	''' </summary>
	Private Sub txtOilFactor_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtOilFactor_0.TextChanged, _txtOilFactor_1.TextChanged, _txtOilFactor_2.TextChanged, _txtOilFactor_3.TextChanged
		
		Dim Index As Short = 0
		' Replaced by the sending box in every branch below, so later colour changes and parsing
		' act on the box that changed.
		Dim wtxtBox As System.Windows.Forms.TextBox = New System.Windows.Forms.TextBox
		
		If eventSender Is _txtOilFactor_0 Then
			Index = 0
			wtxtBox = _txtOilFactor_0
		ElseIf eventSender Is _txtOilFactor_1 Then 
			Index = 1
			wtxtBox = _txtOilFactor_1
		ElseIf eventSender Is _txtOilFactor_2 Then 
			Index = 2
			wtxtBox = _txtOilFactor_2
		ElseIf eventSender Is _txtOilFactor_3 Then 
			Index = 3
			wtxtBox = _txtOilFactor_3
		End If
		
		' The sender is resolved before this guard, but nothing else happens while Load is filling
		' the boxes.
		If mblnFlgFactorChange = False Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler ' NEED END @009
		
		wtxtBox.BackColor = System.Drawing.Color.White
		
		frmOptionFactorOKButton()
		
		' Only the working field for the edited box changes. A failed CDbl leaves that field as it
		' was.
		Select Case (Index)
			
			Case 0
				mdblInjFH = 1 + gobjUnit.Percent_Percent_Real(CDbl(wtxtBox.Text))
				
			Case 1
				mdblJorFH = 1 + gobjUnit.Percent_Percent_Real(CDbl(wtxtBox.Text))
				
			Case 2
				mdblInjFL = 1 + gobjUnit.Percent_Percent_Real(CDbl(wtxtBox.Text))
				
			Case 3
				mdblJorFL = 1 + gobjUnit.Percent_Percent_Real(CDbl(wtxtBox.Text))
				
		End Select
		
		frmOptionFactorchkFactor()
		
		Exit Sub
' Colours the sending box red and disables OK. Resume Next then runs the checkbox rule and exits.
ErrHandler: 
		' 変な数字を入れた時はここへ
		wtxtBox.BackColor = System.Drawing.Color.Red
		
		Me._cmdFactor_0.Enabled = False
		
		Resume Next ' NEED END @009 End
	End Sub
	
	' フォーカスを取得する。
	Private Sub txtOilFactor_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtOilFactor_0.Enter, _txtOilFactor_1.Enter, _txtOilFactor_2.Enter, _txtOilFactor_3.Enter
		
		Dim Index As Short = 0
		
		' Each oil box passes itself to gobjDelegation.OnGotFocus, as the single-box Enter
		' handlers do.
		If eventSender Is _txtOilFactor_0 Then
			Index = 0
			' Process When GotFocus
			' フォーカスが移った時の処理。
			gobjDelegation.OnGotFocus(_txtOilFactor_0)
		ElseIf eventSender Is _txtOilFactor_1 Then 
			Index = 1
			' Process When GotFocus
			' フォーカスが移った時の処理。
			gobjDelegation.OnGotFocus(_txtOilFactor_1)
		ElseIf eventSender Is _txtOilFactor_2 Then 
			Index = 2
			' Process When GotFocus
			' フォーカスが移った時の処理。
			gobjDelegation.OnGotFocus(_txtOilFactor_2)
		ElseIf eventSender Is _txtOilFactor_3 Then 
			Index = 3
			' Process When GotFocus
			' フォーカスが移った時の処理。
			gobjDelegation.OnGotFocus(_txtOilFactor_3)
		End If
	End Sub

    ''' <summary>
    ''' Enter in any of the eight boxes or the checkbox acts as OK. PerformClick raises Click only
    ''' when the button can be selected, so Enter does nothing while OK is disabled.
    ''' </summary>
    Private Sub frmOptionFactor_KeyDown(sender As Object, e As KeyEventArgs) Handles _txtOilFactor_3.KeyDown, _txtOilFactor_2.KeyDown, txtEvFL.KeyDown, txtBKWFL.KeyDown, _txtOilFactor_1.KeyDown, _txtOilFactor_0.KeyDown, txtEvFH.KeyDown, txtBKWFH.KeyDown, chkFactor.KeyDown
        If e.KeyCode = Keys.Enter Then Call _cmdFactor_0.PerformClick()
    End Sub
End Class
End Namespace
