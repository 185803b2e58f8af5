' Dialog for editing the DrPs and DrPd pressures held in gdblDrPs and gdblDrPd. On load it copies
' both globals into working fields and shows each one in the unit named by its label, using
' IndiUnitCh_Pres and RoundFormat. Each text edit goes back through CalcUnitCh_Pres into the
' working field; text that cannot be parsed turns the box red and disables OK. OK runs the
' protection check, writes the fields back to the globals, and keeps the typed values in temp
' globals that a later load may restore. Cancel closes without touching the globals.
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
Partial Friend Class frmDropPress
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False while Load fills the text boxes so the TextChanged handlers ignore those
    ''' changes; it becomes True only at the end of Load.
    ''' </summary>
    Private mblnFlgDPChange As Boolean
    ''' <summary>
    ''' Working copies of gdblDrPs and gdblDrPd, kept in the unit CalcUnitCh_Pres returns; they
    ''' reach the globals only through frmDropPressOK.
    ''' </summary>
    Private mdblDrPs As Double
    Private mdblDrPd As Double
	
	''' <summary>
	''' Index 0 is OK, 1 is Cancel and 2 is Help.
	''' </summary>
	Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdAction_0.Click, _cmdAction_1.Click, _cmdAction_2.Click
		Dim Index As Short = 0
		If eventSender Is _cmdAction_0 Then
			Index = 0
		ElseIf eventSender Is _cmdAction_1 Then
			Index = 1
		ElseIf eventSender Is _cmdAction_2 Then
			Index = 2
		End If
		Select Case Index
			Case 0
				Cursor.Current = Cursors.WaitCursor
				
				' The globals are committed first; the temp globals then keep the numbers as
				' typed, in display units, which Load can restore next time.
				Call frmDropPressOK()
				
				gdblFlgTxtDrPdTemp = CDbl(txtDrPd.Text)
				gdblFlgTxtDrPsTemp = CDbl(txtDrPs.Text)
				gblnfrmDropPressTemp = True
				Me.Close()
				
			' Cancel discards the working fields, so gdblDrPs and gdblDrPd keep their values from
			' before the dialog opened.
			Case 1
				Cursor.Current = Cursors.WaitCursor
				
				txtDrPd.BackColor = System.Drawing.Color.White
				_cmdAction_0.Enabled = True
				Me.Close()
				
			Case 2 'ヘルプ機能追加 ADD 2007/02/22
				Call MsgHelp(28)
				
		End Select
	End Sub
	
	
	'********************************************************************************
	'名称　　：フォームロード
	'戻り値  :  なし
	'機能　　：フォーム初期化処理
	'********************************************************************************
	Private Sub frmDropPress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim dblTemp As Double
		Dim dblTempRnd As Double
		Dim i As Short
		Dim strUnit As String
		
		strUnit = String.Empty
		
		Me.txtDrPs.BackColor = System.Drawing.Color.White
		Cursor.Current = Cursors.WaitCursor
		mblnFlgDPChange = False
		
		Call FormCenter(Me)
		Me.Text = WordCaption(60)
		Call frmDropPresscmdCaption()
		Call frmDropPresslblCaption()
		
		Call FormFontStyle(Me)
		Call ControlFontStyle(_cmdAction_0)
		Call ControlFontStyle(_cmdAction_1)
		Call ControlFontStyle(_cmdAction_2)
		Call ControlFontStyle(lblDrPdUnit)
		Call ControlFontStyle(lblDrPsUnit)
		Call ControlFontStyle(lblPrs)
		Call ControlFontStyle(lblEnt)
		
		Call ChangeFontStyle(Me)
		
		'// 単位変換 //
		For i = 1 To 2 Step 1
			' Pass 1 handles DrPs and pass 2 handles DrPd. The fields are seeded here, so pressing
			' OK without any edit writes back the original values.
			Select Case i
				Case 1
					strUnit = lblDrPsUnit.Text
					dblTemp = gdblDrPs
					mdblDrPs = gdblDrPs
				Case 2
					strUnit = lblDrPdUnit.Text
					dblTemp = gdblDrPd
					mdblDrPd = gdblDrPd
			End Select
			
			' Gives the value shown in the unit named by the label, and RoundFormat then formats
			' it for that unit.
			dblTempRnd = IndiUnitCh_Pres(strUnit, dblTemp)
			
			Select Case i
				Case 1
					txtDrPs.Text = RoundFormat(dblTempRnd, strUnit)
				Case 2
					txtDrPd.Text = RoundFormat(dblTempRnd, strUnit)
			End Select
		Next 
		
		' The text colour comes from SetTextColor comparing each global with 0.
		txtDrPs.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblDrPs, 0#))
		txtDrPd.ForeColor = System.Drawing.ColorTranslator.FromOle(SetTextColor(gdblDrPd, 0#))
		
		'// アプリケーションエディションチェック //
		If Mid(gstrEdition, 6, 4) = "Wusa" Or Mid(gstrEdition, 6, 4) = "Wrus" Then
			' The Help button is hidden for these two edition codes.
			_cmdAction_2.Visible = False
		End If
		
		'//-----------------------------------------------------------------------
		'//   ADD START 2010/10/22
		'//-----------------------------------------------------------------------
		If Not gstrProjectId Is Nothing And Not "".Equals(gstrProjectId) And gblnfrmDropPress Then
			txtDrPd.Text = RoundFormat(gdblFlgTxtDrPdTemp, strUnit)
			txtDrPs.Text = RoundFormat(gdblFlgTxtDrPsTemp, lblDrPsUnit.Text)
		End If
		'//-----------------------------------------------------------------------
		'//   ADD END   2010/10/22
		'//-----------------------------------------------------------------------		
		
		mblnFlgDPChange = True
		Cursor.Current = Cursors.Default
	End Sub
	
	
	
	
	'********************************************************************************
	'名称　　：frmDropPresscmdCaption ()
	'戻り値　：なし
	'機能　　：ボタンのキャプション定義
	'********************************************************************************
	
	Private Sub frmDropPresscmdCaption()
		_cmdAction_0.Text = WordCaption(163)
		_cmdAction_1.Text = WordCaption(97)
		_cmdAction_2.Text = WordCaption(98)
	End Sub
	
	'********************************************************************************
	'名称　　：frmDropPresslblCaption ()
	'戻り値　：なし
	'機能　　：ラベルのキャプション定義
	'********************************************************************************
	
	Private Sub frmDropPresslblCaption()
		
		' Cycle 1 or 2 takes units from frmComp_1, and cycle 3 takes them from frmSing_1; any
		' other value leaves the labels unchanged.
		Select Case gintCycle
			Case 1, 2
				lblDrPsUnit.Text = frmComp_1.cboPs.Text
				lblDrPdUnit.Text = frmComp_1.cboPd.Text
			Case 3
				lblDrPsUnit.Text = frmSing_1.cboPs.Text
				lblDrPdUnit.Text = frmSing_1.cboPd.Text
		End Select
	End Sub

    '********************************************************************************
    '機能      :プロテクション局所処理
    '処理概要  :主にOKボタン押下時の処理
    '
    '
    '戻り値    :なし
    '備考      :呼び出し元：cmdAction_Click
    '********************************************************************************
    Private Sub frmDropPressOK()

        Dim strMsgId As String = String.Empty      'エラーメッセージID
        Dim msgNo As Short
        Dim strDrPsUnit As String       'ドロップダウン部単位系(kPa)
        Dim strDrPdUnit As String       'ドロップダウン部単位系(kPa)

        strDrPsUnit = lblDrPsUnit.Text
        strDrPdUnit = lblDrPdUnit.Text

        'Protection処理
        ProtectDropPress(gdblPs, gdblPd, strMsgId, mdblDrPs, mdblDrPd)
        Select Case strMsgId
            Case "Ys"
                msgNo = 41
                MsgWarning(msgNo)

            Case "Yd"
                msgNo = 42
                MsgWarning(msgNo)

            Case "Ysd"
                msgNo = 41
                MsgWarning(msgNo)
                msgNo = 42
                MsgWarning(msgNo)

        End Select

        ' The fields are committed whatever warning appeared; the warnings do not stop the dialog
        ' from closing.
        gdblDrPs = mdblDrPs
        gdblDrPd = mdblDrPd

    End Sub
	
	'********************************************************************************
	'名称　　：frmDropPressOKButton ()
	'戻り値　：なし
	'機能　　：OKボタンの使用可否設定
	'********************************************************************************
	Private Sub frmDropPressOKButton()
		' OK is enabled only when neither box is red, so a bad entry in one box keeps OK disabled
		' while the other box is edited.
		If System.Drawing.ColorTranslator.ToOle(txtDrPd.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Or System.Drawing.ColorTranslator.ToOle(txtDrPs.BackColor) = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red) Then
			_cmdAction_0.Enabled = False
		Else
			_cmdAction_0.Enabled = True
		End If
	End Sub
	
	
	'********************************************************************************
	'名称　　：txtDrPd_TextChanged ()
	'戻り値　：なし
	'機能　　：DrPdテキストボックスのキー入力
	'********************************************************************************
	
	Private Sub txtDrPd_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPd.TextChanged
		Dim strUnit As String
		
		If mblnFlgDPChange = False Then Exit Sub
		On Error GoTo ErrorHandler
		
		' The box is reset to white and the OK state rechecked before parsing. If CDbl fails, for
		' example on "abc", the handler makes the box red again, disables OK, and mdblDrPd keeps
		' its previous value.
		txtDrPd.BackColor = System.Drawing.Color.White
		Call frmDropPressOKButton()
		
		strUnit = lblDrPdUnit.Text
		mdblDrPd = CalcUnitCh_Pres(strUnit, CDbl(txtDrPd.Text))
		
		Exit Sub
		
ErrorHandler: 
		txtDrPd.BackColor = System.Drawing.Color.Red
		_cmdAction_0.Enabled = False
		
		' Resume Next continues after the line that failed, which leads to Exit Sub.
		Resume Next
	End Sub
	
	Private Sub txtDrPd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPd.Enter
		' Focus handling is passed to the shared gobjDelegation object.
		Call gobjDelegation.OnGotFocus(txtDrPd)
	End Sub
	
	
	'********************************************************************************
	'名称　　：txtDrPs_TextChanged ()
	'戻り値　：なし
	'機能　　：DrPsテキストボックスのキー入力
	'********************************************************************************
	
	Private Sub txtDrPs_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPs.TextChanged
		Dim strUnit As String
		
		If mblnFlgDPChange = False Then Exit Sub
		On Error GoTo ErrorHandler
		
		txtDrPs.BackColor = System.Drawing.Color.White
		Call frmDropPressOKButton()
		
		strUnit = lblDrPsUnit.Text
		' Follows the same rules as txtDrPd_TextChanged, but for DrPs and mdblDrPs.
		mdblDrPs = CalcUnitCh_Pres(strUnit, CDbl(txtDrPs.Text))
		
		Exit Sub
		
ErrorHandler: 
		txtDrPs.BackColor = System.Drawing.Color.Red
		_cmdAction_0.Enabled = False
		Resume Next
	End Sub
	
	Private Sub txtDrPs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrPs.Enter
		Call gobjDelegation.OnGotFocus(txtDrPs)
	End Sub
	
	Private Sub frmDropPress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrPd.KeyDown, txtDrPs.KeyDown
		' Pressing Enter in either box presses OK; PerformClick does nothing while OK is disabled.
		If e.KeyCode = Keys.Return Then
			_cmdAction_0.PerformClick()
		End If
	End Sub
End Class
End Namespace
