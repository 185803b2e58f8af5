' Dialog for choosing between the current operating pressures and typed Ps and Pd values, and for
' publishing that choice to shared globals. Load sets the unit labels, fills both boxes from
' stored values converted to the display unit, and restores saved input when a project is open.
' Each edit converts the text back to the internal unit and checks the pair, and a bad box is
' coloured red. frmKtrqOKButton reads that colour to decide whether OK is enabled. OK then copies
' either the operating pressures or the typed ones into the Ktrq globals. mblnFlgKtrqChange stays
' False until Load ends, so filling the boxes does not trigger validation.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common.basCommon
Imports CalroLio.Common.basUnit

Namespace SCREWW
Friend Class frmKtrq
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' False while Load fills the boxes, so txtPres_TextChanged ignores those programmatic edits;
	''' set True only as the last step of Load.
	''' </summary>
	Dim mblnFlgKtrqChange As Boolean
	''' <summary>
	''' Ps from the first box in the internal unit, after CalcUnitCh_Pres; Load seeds it from
	''' gdblKtrqPs when the operating-pressure choice is stored. mdblKtrqPd is the same for Pd and
	''' the second box.
	''' </summary>
	Dim mdblKtrqPs As Double
	Dim mdblKtrqPd As Double
	
	'**********************************************************************
	'
	'  ktOKButton
	'*********************************************************************
	Private Sub frmKtrqOKButton()
		
		' OK stays disabled while the typed pressures are chosen and either pressure box is red. The
		' colour is the only error state this form keeps.
		If (Me._optPresCondition_1.Checked = True) And _
			((System.Drawing.ColorTranslator.ToOle(_txtPres_1.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)) Or (System.Drawing.ColorTranslator.ToOle(_txtPres_0.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red))) Then
            _cmdAction_0.Enabled = False
		Else
            _cmdAction_0.Enabled = True
        End If
	End Sub
	
	
	'*********************************************************************
	'
	'  frmKtrqOK
	'********************************************************************
	Private Sub frmKtrqOK()
		
		'Declare variable
        Dim strSiKikeiTaniWord As String = String.Empty 'System dimension type word(variable)
        Dim strSUnitTemp As String    'Ps unit(variable)
		Dim strDUnitTemp As String    'Pd unit(variable)
		
        strSUnitTemp = Me._lblPresUnit_0.Text
		strDUnitTemp = Me._lblPresUnit_1.Text
		
		'Dimensional check
		Select Case strSiKikeiTaniWord
			Case Is = "Ys"
				Call MsgWarning(41)
				
			Case Is = "Yd"
				Call MsgWarning(42)
				
			Case Is = "Ysd"
				Call MsgWarning(41)
				Call MsgWarning(42)
		End Select
		
		'Set flg of Sankoujikken
		If (Me._optPresCondition_0.Checked = True) Then
			gdblKtrqPs = gdblPs
			gdblKtrqPd = gdblPd
			gdblKtrqPm = gdblPm
			gblnFlgKtrqPres = True
		Else
			gdblKtrqPs = mdblKtrqPs
			gdblKtrqPd = mdblKtrqPd
            gblnFlgKtrqPres = False
		End If
		
	End Sub
	
	
	'********************************************************************
	'
	'  frmktrqcmdCaption
	'********************************************************************
	Private Sub frmktrqcmdCaption()
		
		Me._cmdAction_0.Text = WordCaption(163)
        Me._cmdAction_1.Text = WordCaption(97)
        Me._cmdAction_2.Text = WordCaption(98)
		
	End Sub
	
	
	'********************************************************************
	'   frmktrqLabelCaption
	'********************************************************************
	Private Sub frmktrqlblCaption()
		
		
        'Set the unit
		Select Case (gintCycle)
			Case 1, 2
                Me._lblPresUnit_0.Text = frmComp_1.cboPs.Text
                Me._lblPresUnit_1.Text = frmComp_1.cboPd.Text
			Case 3
                Me._lblPresUnit_0.Text = frmSing_1.cboPs.Text
                Me._lblPresUnit_1.Text = frmSing_1.cboPd.Text
		End Select
		
        Me._lblPresUnit_2.Text = WordCaption(194)
        Me._lblPresUnit_3.Text = WordCaption(195)
		
        'Set the aperating condition
        Me._optPresCondition_0.Text = WordCaption(85)
        Me._optPresCondition_1.Text = WordCaption(86)
		
	End Sub
	
	
	'********************************************************************
	'  cmdAction_Click
	'********************************************************************
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdAction_0.Click,_cmdAction_1.Click,_cmdAction_2.Click
        ' The three buttons share this handler; the sender is mapped to an index, which defaults
        ' to 0.
        Dim Index As Short = 0
        If (eventSender Is Me._cmdAction_0) Then
            Index = 0
        ElseIf (eventSender Is Me._cmdAction_1) Then
            Index = 1
        ElseIf (eventSender Is Me._cmdAction_2) Then
            Index = 2
        End If

		Select Case Index

            Case 0 'If end button was pushed, end processing
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                'Call the subroutine
                Call frmKtrqOK()

                ' Box values are kept in their display units, and a non-numeric box leaves the
                ' previously saved value in place; Load puts these back when a project is open.
                If IsNumeric(Me._txtPres_0.Text) Then gdblPres0Temp = CDbl(Me._txtPres_0.Text)
                If IsNumeric(Me._txtPres_1.Text) Then gdblPres1Temp = CDbl(Me._txtPres_1.Text)
                If (Me._optPresCondition_0.Checked = True) Then
                    gintFlgOptPresTemp = 0
                Else
                    gintFlgOptPresTemp = 1
                End If

                ' Marks that the dialog was accepted; the back button closes without setting it.
                gblnfrmKtrqTemp = True
                Me.Close()
            Case 1 'If back button was pushed, back to the previous list
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                'Turn back the color of textbox
                If (Index = 0) Then
                    Me._txtPres_0.BackColor = System.Drawing.Color.White
                ElseIf (Index = 1) Then
                    Me._txtPres_1.BackColor = System.Drawing.Color.White
                End If

                Me.Close()
            ' Help has no action here.
            Case 2 'Help

            Case Else
        End Select
	End Sub
	
	
	'********************************************************************
	'
	' Event Name : Form Load
	'
	'********************************************************************
	Private Sub frmKtrq_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Declaretion variable dictionary
        Dim strPresUnit As String = String.Empty 'Temporary Piston/Sucketion pressure unit(variable)
		
		Dim dblPresTemp As Double		'Temporary Piston/Sucketion pressure(variable)
		Dim shtListNum As Short		'Temporary subscript of list
		Dim dblValueUnit As Double		'Pressure with unit(variable)
		
        ' Both boxes start white so no stale red mark can block OK.
        Me._txtPres_1.BackColor = System.Drawing.Color.White
        Me._txtPres_0.BackColor = System.Drawing.Color.White

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
        'Flg initialization
        mblnFlgKtrqChange = False
		
        'Change the caption
        Me.Text = WordCaption(71)
        Call Me.frmktrqcmdCaption()
        Call Me.frmktrqlblCaption()
		
		'Changing the font style
		FormFontStyle(Me)
		ControlFontStyle(Me._cmdAction_0)
		ControlFontStyle(Me._cmdAction_1)
		ControlFontStyle(Me._cmdAction_2)
		ControlFontStyle(Me._lblPresUnit_1)
		ControlFontStyle(Me._lblPresUnit_0)
		ControlFontStyle(Me._optPresCondition_0)
		ControlFontStyle(Me._optPresCondition_1)

        'Changing the caption
        ChangeFontStyle(Me)

        ' Pass 1 handles Ps and the first box, pass 2 handles Pd and the second. When the
        ' operating-pressure choice is stored, the Ktrq globals are shown and also seed the module
        ' fields; otherwise the module fields are shown as they stand.
        For shtListNum = 1 To 2
            Select Case shtListNum
                Case 1
                    strPresUnit = Me._lblPresUnit_0.Text
                    If (gblnFlgKtrqPres = True) Then
                        dblPresTemp = gdblKtrqPs
                        mdblKtrqPs = gdblKtrqPs
                    Else
                        dblPresTemp = mdblKtrqPs
                    End If
                Case 2
                    strPresUnit = Me._lblPresUnit_1.Text
                    If (gblnFlgKtrqPres = True) Then
                        dblPresTemp = gdblKtrqPd
                        mdblKtrqPd = gdblKtrqPd
                    Else
                        dblPresTemp = mdblKtrqPd
                    End If
            End Select
            ' Converts the internal value to the label's unit before RoundFormat formats it;
            ' TextChanged does the reverse with CalcUnitCh_Pres.
            dblValueUnit = IndiUnitCh_Pres(strPresUnit, dblPresTemp)

            Select Case shtListNum
                Case 1
                    Me._txtPres_0.Text = RoundFormat(dblValueUnit, strPresUnit)
                Case 2
                    Me._txtPres_1.Text = RoundFormat(dblValueUnit, strPresUnit)
            End Select
        Next shtListNum
		
		'Change the display of optionbutton according to variable of Sankoujikken 
		If (gblnFlgKtrqPres = True) Then
			' Checking an option raises optPresCondition_CheckedChanged, which also sets the
			' enabled state of the boxes and labels; for option 1 that handler is what enables
			' them.
			Me._optPresCondition_0.Checked = True
            Me._txtPres_0.Enabled = False
            Me._txtPres_1.Enabled = False
            Me._lblPresUnit_0.Enabled = False
            Me._lblPresUnit_1.Enabled = False
            Me._lblPresUnit_2.Enabled = False
            Me._lblPresUnit_3.Enabled = False
		Else
			Me._optPresCondition_1.Checked = True
		End If
		
		'KT's table not need'dravidor'
		If (Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wusa") Or (Mid(Common.basGlobal.gstrEdition, 6, 4) = "Wrus") Then 
            ' Help is hidden when characters 6 to 9 of the edition string match either listed
            ' code.
            _cmdAction_2.Visible = False
        End If
		
        ' With a project open and gblnfrmKtrq set, the values saved by OK replace what the loop
        ' showed. strPresUnit still holds the second label from the loop's last pass. The module
        ' pressures are rebuilt from the box text because TextChanged is still ignored at this
        ' point.
        If (Not Common.basGlobal.gstrProjectId Is Nothing) And (Not "".Equals(Common.basGlobal.gstrProjectId)) And (gblnfrmKtrq = True) Then
            Me._txtPres_0.Text = RoundFormat(gdblPres0Temp, Me._lblPresUnit_0.Text)
            Me._txtPres_1.Text = RoundFormat(gdblPres1Temp, strPresUnit)
            mdblKtrqPs = CalcUnitCh_Pres(Me._lblPresUnit_0.Text, CDbl(Me._txtPres_0.Text))
            mdblKtrqPd = CalcUnitCh_Pres(Me._lblPresUnit_1.Text, CDbl(Me._txtPres_1.Text))

            Me._optPresCondition_0.Checked = False
            Me._optPresCondition_0.Checked = False
            ' Restores the option saved by OK: 0 for operating pressures, 1 for typed ones.
            If (gintFlgOptPresTemp = 0) Then
                Me._optPresCondition_0.Checked = True
            Else
                Me._optPresCondition_1.Checked = True
            End If
        End If

        ' From here on, edits to the boxes are validated.
        mblnFlgKtrqChange = True

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	
	'********************************************************************
	'  optPresCondition_CheckedChanged
	'********************************************************************
	Private Sub optPresCondition_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optPresCondition_0.CheckedChanged, _optPresCondition_1.CheckedChanged
		' Both option buttons raise this when the selection moves, so the one being unchecked
		' returns at once and only the newly checked button acts. Option Strict Off lets Checked
		' be read from the Object sender.
		If (Not eventSender.Checked) Then Exit Sub
		
		
		Dim shtTemp As Short
		
		shtTemp = 0
		If (eventSender Is Me._optPresCondition_0) Then
			shtTemp = 0
		ElseIf (eventSender Is Me._optPresCondition_1) Then 
			shtTemp = 1
		End If
		
		'Change to display according to check box
		Select Case shtTemp
			Case 0
                ' Operating pressures are chosen, so the typed boxes and their labels are
                ' disabled; any other choice enables them.
                Me._txtPres_0.Enabled = False
                Me._txtPres_1.Enabled = False
                Me._lblPresUnit_0.Enabled = False
                Me._lblPresUnit_1.Enabled = False
                Me._lblPresUnit_2.Enabled = False
                Me._lblPresUnit_3.Enabled = False
			Case Else
                Me._txtPres_0.Enabled = True
                Me._txtPres_1.Enabled = True
                Me._lblPresUnit_0.Enabled = True
                Me._lblPresUnit_1.Enabled = True
                Me._lblPresUnit_2.Enabled = True
                Me._lblPresUnit_3.Enabled = True
		End Select
		' Re-evaluates OK, since whether red boxes block it depends on the selected option.
		Call frmKtrqOKButton()
		
	End Sub
	
	
	'********************************************************************
	'  Event Name : txtPres_Change
	'********************************************************************
	Private Sub txtPres_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtPres_0.TextChanged, _txtPres_1.TextChanged
        Dim Index As Short = 0
        If (eventSender Is _txtPres_0) Then
            Index = 0
        ElseIf (eventSender Is Me._txtPres_1) Then 
            Index = 1
        End If
		
        Dim strUnit As String = String.Empty 'Unit of piston pressure(variable)
		Dim dblTemp As Double   'Temprary valiable for conver(variable)
		
		' Ignored while Load fills the boxes.
		If (mblnFlgKtrqChange = False) Then Exit Sub
		
		' Any failure below, including CDbl on non-numeric text and the raised errors, goes to the
		' handler.
		On Error GoTo TxtPresTextChangeErrorHandler
		
		'Turning the color of textbox
		If (Index = 0) Then
			' The edited box is cleared first and turns red again only if a check below fails.
			Me._txtPres_0.BackColor = System.Drawing.Color.White
		ElseIf (Index = 1) Then 
            Me._txtPres_1.BackColor = System.Drawing.Color.White
		End If
		
		'Control of OK key
		Call frmKtrqOKButton()
		
        If (Index = 0) Then
            strUnit = Me._lblPresUnit_0.Text
        ElseIf (Index = 1) Then
            strUnit = Me._lblPresUnit_1.Text
        ElseIf (Index = 2) Then
            strUnit = Me._lblPresUnit_2.Text
        ElseIf (Index = 3) Then
            strUnit = Me._lblPresUnit_3.Text
        End If
		
		'Conver unit(English -> Metric)
		If (Index = 0) Then
            ' Display unit to internal unit. The result is stored as Ps or Pd even when it is
            ' negative, and the checks below compare the stored pair.
            dblTemp = CalcUnitCh_Pres(strUnit, CDbl(Me._txtPres_0.Text))
		ElseIf (Index = 1) Then
            dblTemp = CalcUnitCh_Pres(strUnit, CDbl(Me._txtPres_1.Text))
		End If
		
		'The value is put to treasure
		If (Index = 0) Then
			mdblKtrqPs = dblTemp
		Else
			mdblKtrqPd = dblTemp
		End If
		
		' Pd below Ps marks the edited box red. For example, with Ps 5 stored, typing 3 for Pd
		' gives 3 < 5, so the second box turns red. Once the pair is in order, the other box is
		' cleared if its text is numeric and its value is not negative. For example, typing 6 for
		' Pd while Ps is 5 clears a red first box.
		If (mdblKtrqPd < mdblKtrqPs) Then
			Err.Raise(11)
		ElseIf (Index = 1) And IsNumeric(Me._txtPres_0.Text) And (mdblKtrqPs >= 0#) Then
			Me._txtPres_0.BackColor = System.Drawing.Color.White
			Call frmKtrqOKButton()
		ElseIf (Index = 0) And IsNumeric(Me._txtPres_1.Text) And (mdblKtrqPd >= 0#) Then
			Me._txtPres_1.BackColor = System.Drawing.Color.White
			Call frmKtrqOKButton()
		End If
		' A negative value is rejected even when the order check passed.
		If (dblTemp < 0#) Then
			Err.Raise(11)
		End If
		
		Exit Sub
		
' Colours the edited box red and disables OK directly; Resume Next then continues after the
' failing statement, so the remaining checks still run.
TxtPresTextChangeErrorHandler: 
		
		If (Index = 0) Then
			Me._txtPres_0.BackColor = System.Drawing.Color.Red
		ElseIf (Index = 1) Then 
			Me._txtPres_1.BackColor = System.Drawing.Color.Red
		End If
		_cmdAction_0.Enabled = False
		Resume Next
		
	End Sub
	
	
	'********************************************************************
	'  Event Name : txtPres_Enter
	'********************************************************************
    Private Sub txtPres_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtPres_0.Enter, _txtPres_1.Enter
        If eventSender Is _txtPres_0 Then
            ' Hands the focused box to gobjDelegation.OnGotFocus.
            gobjDelegation.OnGotFocus(_txtPres_0)
        ElseIf eventSender Is _txtPres_1 Then
            gobjDelegation.OnGotFocus(_txtPres_1)
        End If
    End Sub

    ''' <summary>
    ''' Enter in either box or either option button acts as the OK button; PerformClick has no
    ''' effect while OK is disabled.
    ''' </summary>
    Private Sub frmKtrq_KeyDown(sender As Object, e As KeyEventArgs) Handles _txtPres_0.KeyDown, _txtPres_1.KeyDown, _optPresCondition_0.KeyDown, _optPresCondition_1.KeyDown
        'Button Click
        If e.KeyCode = Keys.Enter Then
            _cmdAction_0.PerformClick()
        End If
    End Sub
End Class
End Namespace
