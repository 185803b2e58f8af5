' Shows a detail result list in a flex grid filled from the tab-separated file datasres.tmp, and
' lets the user copy it, save it as text or print it. Load runs the captions, the grid setup and
' the grid fill in that order, then records control positions and width ratios against the form
' size. The grid's Clip text goes through frmDResultAddLF before it reaches the clipboard or a
' file. frmDResultFileSave writes a title line, an "IS" marker line and the cells;
' frmDResultGridDisplay skips that same marker when reading. On closing, the form disables the
' caller's result label if that label carries the same number after "#".
Option Strict Off
Option Explicit On
Imports CalroLio.Common
Namespace SCREWW
Friend Class frmDResult
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Layout recorded at load: Left and Top values are absolute positions, except that the frame's
	''' and indicator's Left are fractions of the client width, as are all Width values. The grid
	''' Height holds the gap below the grid, and the indicator Top holds its distance from the
	''' form's bottom.
	''' </summary>
	Private msngMygrdDResultLeft As Single
	Private msngMygrdDResultTop As Single
	Private msngMygrdDResultWidth As Single
	Private msngMygrdDResultHeight As Single
	Private msngMytxtTitleLeft As Single
	Private msngMytxtTitleTop As Single
	Private msngMytxtTitleWidth As Single
	Private msngMylblTitleLeft As Single
	Private msngMylblTitleTop As Single
	Private msngMyfraDResultLeft As Single
	Private msngMyfraDResultTop As Single
	Private msngMyfraDResultWidth As Single
	Private msngMypgbIndicatorLeft As Single
	Private msngMypgbIndicatorTop As Single
	Private msngMypgbIndicatorWidth As Single
	
	
	Private msngNewgrdDResultLeft As Single
	Private msngNewgrdDResultTop As Single
	Private msngNewgrdDResultWidth As Single
	Private msngNewgrdDResultHeight As Single
	Private msngNewtxtTitleLeft As Single
	Private msngNewtxtTitleTop As Single
	Private msngNewtxtTitleWidth As Single
	Private msngNewlblTitleLeft As Single
	Private msngNewlblTitleTop As Single
	Private msngNewfraDResultLeft As Single
	Private msngNewfraDResultTop As Single
	Private msngNewfraDResultWidth As Single
	Private msngNewpgbIndicatorLeft As Single
	Private msngNewpgbIndicatorTop As Single
	Private msngNewpgbIndicatorWidth As Single
	
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	'   モジュール名　: frmDResult
	'   処理概要　    : 詳細リスト　フォーム
	'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
	
	Private Sub frmDResult_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		
		' Any failure during loading shows warning 73, and End then stops the whole application.
		On Error GoTo frmDResult_Load_Error
		
		Dim sngWidth As Single
		Dim sngHeight As Single
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		frmDResultmnuCaption()
		frmDResultlblCaption()
		
		
		basCommon.ChangeFontStyle(Me)
		
		grdDResult.FontBold = True
		
		' The fixed row and column counts must be set before the fill, because
		' frmDResultGridDisplay adds FixedCols and FixedRows to the sizes it reads from the file.
		Call frmDResultGridInitialize()
		
		Call frmDResultGridDisplay()
		
		pgbIndicator.Visible = False
		
		
		' Widths are measured against the client area but heights against the whole form height; a
		' 600-wide grid in an 800-wide client area stores 0.75.
		sngWidth = Me.ClientRectangle.Width
		sngHeight = Me.Height
		
		With grdDResult
			msngMygrdDResultLeft = .Left
			msngMygrdDResultTop = .Top
			msngMygrdDResultWidth = .Width / sngWidth
			msngMygrdDResultHeight = sngHeight - .Top - .Height
		End With
		
		With txtTitle
			msngMytxtTitleLeft = .Left
			msngMytxtTitleTop = .Top
			msngMytxtTitleWidth = .Width / sngWidth
		End With
		
		With lblTitle
			msngMylblTitleLeft = .Left
			msngMylblTitleTop = .Top
		End With
		
		With fraDResult
			msngMyfraDResultLeft = .Left / sngWidth
			msngMyfraDResultTop = .Top
			msngMyfraDResultWidth = .Width / sngWidth
		End With
		
		With pgbIndicator
			msngMypgbIndicatorLeft = .Left / sngWidth
			msngMypgbIndicatorTop = sngHeight - .Top
			msngMypgbIndicatorWidth = .Width / sngWidth
		End With
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
		Exit Sub
frmDResult_Load_Error: 
		Call basWord.MsgWarning(CShort(73))
		End
	End Sub
	
	Private Sub frmDResult_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		
		' Compares the ten characters after the first "#" in this caption with those in the
		' calling form's result label, and a match disables that label. With no "#", InStr gives 0
		' and the comparison starts at the first character.
		Select Case gintCycle
			Case 1, 2 'Case F_SPEC
				If Mid(Me.Text, InStr(Me.Text, "#") + 1, 10) = Mid(frmComp_1._lblResult_1.Text, InStr(frmComp_1._lblResult_1.Text, "#") + 1, 10) Then 
					frmComp_1._lblResult_1.Enabled = False
				End If 
			Case 3 'Case F_NREX
				If Mid(Me.Text, InStr(Me.Text, "#") + 1, 10) = Mid(frmSing_1._lblResult_1.Text, InStr(frmSing_1._lblResult_1.Text, "#") + 1, 10) Then 
					frmSing_1._lblResult_1.Enabled = False
				End If 
		End Select 
		' Cancel is written back unchanged, so closing is never blocked here.
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub frmDResult_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
	End Sub
	
	''' <summary>
	''' Returns argStr with a line feed inserted after each carriage return, turning the bare-CR row
	''' breaks of Clip into CRLF for the clipboard and text file. An empty string comes back empty.
	''' intLen and i are Integer, so argStr may exceed 32767 characters.
	''' </summary>
	Private Function frmDResultAddLF(ByRef argStr As String) As String
		
		Dim intLen As Integer
		Dim i As Integer
		Dim strWork As String
		
		intLen = Len(argStr)
		
		' The bar is reset and shown, and Refresh paints it before the long loop starts.
		With pgbIndicator
			.Value = 0
			.Visible = True
		End With
		Me.Refresh()
		
		strWork = ""
		' With an empty string the loop never runs, so intLen is never used as a zero divisor.
		For i = 1 To Len(argStr)
			If Mid(argStr, i, 1) = Chr(13) Then
				strWork = strWork & Mid(argStr, i, 1) & Chr(10)
				' The bar moves only at carriage returns, to the share of characters passed: a CR
				' at position 50 of 200 sets it to 25.
				pgbIndicator.Value = CShort(i / intLen * 100)
			Else
				strWork = strWork & Mid(argStr, i, 1)
			End If
		Next 
		pgbIndicator.Visible = False
		frmDResultAddLF = strWork
	End Function
	
	''' <summary>
	''' Turns a 1-based column index into a spreadsheet-style letter title. It counts the "s"
	''' separators in the NumerationSystem result to get the number of segments, then reads each
	''' segment as a number and maps it to a letter.
	''' </summary>
	Private Function frmDResultAlphabet(ByRef argI As Short) As String
		
		Dim strWork, strAlphabet As String
		Dim intPosition As Short
		Dim intS As Short
		Dim intStartPosition As Short
		Dim intLoopCount As Short
		Dim intFlg As Short
		Dim strTitle As String
		Dim strInit As String
		Dim intwkFlg As Short
		
		strTitle = basRound.NumerationSystem(argI - 1, 26)
		
		intS = -1
		intStartPosition = 0
		Do 
			intS = intS + 1
			intStartPosition = InStr(intStartPosition + 1, strTitle, "s", CompareMethod.Binary)
		Loop While intStartPosition <> 0
		
		strAlphabet = ""
		intPosition = 0
		intStartPosition = 0
		
		
		' strInit = "Y" suppresses the letter for the current segment only; it is reset to "N"
		' after every segment.
		strInit = "N"
		strWork = " 1s 0s"
		For intLoopCount = 1 To intS
			intFlg = intStartPosition + 1
			intStartPosition = InStr(intFlg, strTitle, "s", CompareMethod.Binary)
			' Each segment runs from just after the previous "s" up to the next one; the title "
			' 1s 0s" reads as the segments 1 and 0.
			intPosition = CShort(Mid(strTitle, intFlg, intStartPosition - intFlg))
			'   1s 0s の時 A を省く
			Select Case intS - 1
				' A single segment is a 0-based digit, so 0 becomes A.
				Case 0
					intPosition = intPosition + 1
				' With two segments the leading value is used as it is: " 1s 0s" gives 1 and 0+1,
				' that is "AA".
				Case 1
					If intLoopCount <> 1 Then
						intPosition = intPosition + 1
					End If
				' With three or more segments and a title starting " 1s 0s", the first letter is
				' dropped and the second becomes Z, so " 1s 0s 0s" yields "ZA". Otherwise the
				' first two values are used as they are, and every later one gets 1 added, so " 1s
				' 1s 0s" yields "AAA".
				Case Else
					Select Case intLoopCount - 1
						Case 0
							If Strings.Left(strTitle, 6) = strWork Then
								strInit = "Y"
							End If
						Case 1
							If Strings.Left(strTitle, 6) = strWork Then
								intPosition = 26
							End If
						Case Else
							intPosition = intPosition + 1
					End Select
			End Select
			If strInit = "N" Then
				strAlphabet = strAlphabet & Mid("ABCDEFGHIJKLMNOPQRSTUVWXYZ", intPosition, 1)
			End If
			strInit = "N"
		Next 
		
		frmDResultAlphabet = strAlphabet
	End Function
	
	''' <summary>
	''' Copies only the grid's current selection, unlike frmDResultFileSave, which selects the whole
	''' body first.
	''' </summary>
	Private Sub frmDResultClipBord()
		
		Dim strData As String
		
		On Error GoTo frmDResultClipBord_Err
		
		' Clear the Clipboard
		My.Computer.Clipboard.Clear()
		
		strData = grdDResult.Clip
		strData = frmDResultAddLF(strData)
		' Put text on the clipboard.
		My.Computer.Clipboard.SetText(strData)
		
		Exit Sub
		
' After warning 74 the clipboard is cleared again, so no partial text is left there.
frmDResultClipBord_Err: 
		Call basWord.MsgWarning(CShort(74))
		My.Computer.Clipboard.Clear()
	End Sub
	
	''' <summary>
	''' argAppPathFlg is compared as the text "True", not as a Boolean.
	''' </summary>
	Private Sub frmDResultFileSave(ByRef argFileName As String, ByRef argAppPathFlg As String)
		
		Dim intFileNumber As Short
		Dim strData As String
		
		If argAppPathFlg = "True" Then
			Call basCommon.GetAppPath()
		End If
		
		' Get an unused filenumber
		intFileNumber = FreeFile
		' The file is opened before the Try, so a failed open raises to the caller without
		' reaching FileClose.
		FileOpen(intFileNumber, argFileName, OpenMode.Output)
		Try
		
		' Write to the file.
		With grdDResult
			' Selecting from row 1, column 1 to the last cell leaves out the letter header row and
			' the row-number column. The selection stays extended afterwards.
			.Col = 1
			.Row = 1
			.ColSel = .Cols - 1
			.RowSel = .Rows - 1
			strData = .Clip
			strData = frmDResultAddLF(strData)
			' The output is the title line, an "IS" marker line, then tab-separated rows with CRLF
			' breaks.
			strData = txtTitle.Text & vbCrLf & "IS" & vbCrLf & strData
		End With
		PrintLine(intFileNumber, strData)
		Finally
			FileClose(intFileNumber)
		End Try
	End Sub
	
	''' <summary>
	''' datasres.tmp is opened by a relative name, so it is read from the current directory.
	''' </summary>
	Private Sub frmDResultGridDisplay()
		
		Dim intFileNumber As Short
		Dim strLine As String
		Dim strWork As String
		Dim strDetail As String
		Dim intMaxColIndex As Short
		Dim intMaxRowIndex As Short
		Dim i As Short
		Dim intC As Short
		Dim intCurPos As Short
		Dim intLoopIndex As Short
		
		strLine = String.Empty
		strDetail = String.Empty
		' Any error here, including a missing file, ends the application without a message.
		On Error GoTo frmDResultGridDisplay_Err
		
		Call basCommon.GetAppPath()
		' Get an unused filenumber
		intFileNumber = FreeFile
		' Open the file for I
		FileOpen(intFileNumber, "datasres.tmp", OpenMode.Input)
		
		intMaxColIndex = -1
		intMaxRowIndex = 0
		' Lines equal to "IS" are skipped. Every other line becomes one grid row, and the widest
		' line sets the column count.
		While Not EOF(intFileNumber)
			strLine = LineInput(intFileNumber)
			If strLine <> "IS" Then
				intCurPos = 0
				intC = -1
				' intC ends as the number of tabs in the line: "a<tab>b<tab>c" gives 2.
				Do 
					intC = intC + 1
					intCurPos = InStr(intCurPos + 1, strLine, vbTab, CompareMethod.Binary)
				Loop While intCurPos <> 0
				If intC > intMaxColIndex Then
					intMaxColIndex = intC
				End If
				intMaxRowIndex = intMaxRowIndex + 1
				' Rows are rejoined with CR so that the whole text can be pasted into the grid
				' selection at once through Clip.
				strDetail = strDetail & strLine & Chr(13)
			End If
		End While
		FileClose(intFileNumber)
		With grdDResult
			' The column count is the fixed columns plus the most tabs plus one: with one fixed
			' column and at most 3 tabs, the grid gets 5 columns.
			intMaxColIndex = .FixedCols + intMaxColIndex + 1
			intMaxRowIndex = .FixedRows + intMaxRowIndex
			.Cols = intMaxColIndex
			.Row = 0
			For intLoopIndex = 1 To intMaxColIndex - 1
				.Col = intLoopIndex
				.set_FixedAlignment(intLoopIndex, 5) 'センタリング
				' Header cells along row 0 get letter titles from frmDResultAlphabet, so column 1
				' reads A.
				.Text = frmDResultAlphabet(intLoopIndex)
			Next 
			.Rows = intMaxRowIndex
			.Col = 0
			.set_FixedAlignment(0, 5) 'センタリング
			' Row headers in column 0 are numbered from 1, each row 280 high.
			For intLoopIndex = 1 To intMaxRowIndex - 1
				.Row = intLoopIndex
				.Text = CStr(intLoopIndex)
				.set_RowHeight(intLoopIndex, 280)
			Next 
			' Columns 1 and 2 each get their own alignment code and all later columns share a
			' third. Column 1 is always widened to 3300.
			For intLoopIndex = 1 To intMaxColIndex - 1
				Select Case intLoopIndex
					Case 1
						.set_ColAlignment(intLoopIndex, 1)
					Case 2
						.set_ColAlignment(intLoopIndex, 4)
					Case Else
						.set_ColAlignment(intLoopIndex, 7)
				End Select
				
				If intLoopIndex = 1 Then
					.set_ColWidth(intLoopIndex, 3300)
				End If
				' Only cycle 1, with a gstrDiam other than the two listed values, uses the 1500
				' and 2100 widths for columns 2 and 3. Every other case gives all columns from 2
				' on a width of 1800.
				If gintCycle = 1 And gstrDiam <> "1290SSC" And gstrDiam <> "1410SSC" Then
					If intLoopIndex = 2 Then
						.set_ColWidth(intLoopIndex, 1500)
					End If
					If intLoopIndex = 3 Then
						.set_ColWidth(intLoopIndex, 2100)
					End If
					If intLoopIndex >= 4 Then
						.set_ColWidth(intLoopIndex, 1800)
					End If
				Else
					If intLoopIndex >= 2 Then
						.set_ColWidth(intLoopIndex, 1800)
					End If
				End If
				
			Next 
			' The selection must cover exactly the body, so that assigning Clip spreads the tab-
			' and CR-separated text over its cells.
			.Row = 1
			.Col = 1
			.ColSel = intMaxColIndex - 1
			.RowSel = intMaxRowIndex - 1
			.Clip = strDetail
			
			' Set cursor position
			.Row = 1
			.Col = 1
		End With
		
		Exit Sub
		
frmDResultGridDisplay_Err: 
		End
	End Sub
	
	Private Sub frmDResultGridInitialize()
		
		With grdDResult
			.FixedCols = 1
			.FixedRows = 1
			.set_ColWidth(0, 400)
			.set_RowHeight(0, 255)
		End With
	End Sub
	
	Private Sub frmDResultlblCaption()
		
		lblTitle.Text = basWord.WordCaption(166)
	End Sub
	
	Private Sub frmDResultmnuCaption()
		'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
		'   関数名　      : frmDResultmnuCaption
		'   処理概要　    : メニューキャプション処理
		'   返り値        : 無し
		'   備考          :
		'     引数      : 無し
		'+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*+*
		
		mnuFileItem.Text = basWord.WordCaption(105)
		mnuCloseItem.Text = basWord.WordCaption(103)
		mnuNewSave.Text = basWord.WordCaption(154)
		mnuPrint.Text = basWord.WordCaption(104)
		mnuExitItem.Text = basWord.WordCaption(107)
		mnuModiItem.Text = basWord.WordCaption(111)
		mnuCopyItem.Text = basWord.WordCaption(106)
		
	End Sub
	
	''' <summary>
	''' The warning is shown only while gblnFlgProtOut is True; otherwise a double-click does
	''' nothing.
	''' </summary>
	Private Sub grdDResult_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDResult.DblClick
		'修正後グリッドコントロールのダブルクリックイベントが反応しないため
		If gblnFlgProtOut = True Then
			'   フォーカスの移動（逆行）は許可されていません
			Call basWord.MsgWarning(CShort(31))
		End If
	End Sub
	
	''' <summary>
	''' Copy is enabled only while the grid has focus, and grdDResult_Leave disables it again.
	''' </summary>
	Private Sub grdDResult_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDResult.Enter
		mnuCopyItem.Enabled = True
	End Sub
	
	Private Sub grdDResult_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles grdDResult.KeyDownEvent
		Dim KeyCode As Integer = eventArgs.keyCode
		
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			'   ヘルプトークの呼び出し
			Call basWord.MsgHelp(CShort(17))
		End If
	End Sub
	
	Private Sub grdDResult_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDResult.Leave
		mnuCopyItem.Enabled = False
	End Sub
	
	Public Sub mnuCloseItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseItem.Click
		
		Me.Close()
	End Sub
	
	Public Sub mnuCopyItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyItem.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		Call frmDResultClipBord()
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' End stops the whole application at once rather than closing just this form.
	''' </summary>
	Public Sub mnuExitItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExitItem.Click
		End
	End Sub
	
	''' <summary>
	''' Cancel throws so that control reaches the handler, which restores the cursor and returns
	''' without saving; any other error during the save takes the same exit after a message.
	''' </summary>
	Public Sub mnuNewSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewSave.Click
		
		Dim dlgAllSave As System.Windows.Forms.SaveFileDialog
		Dim strFilename As String
		Dim dlgResult As System.Windows.Forms.DialogResult
		
		' The pattern "*.txt" is offered as the initial file name.
		strFilename = "*.txt"
		dlgAllSave = New System.Windows.Forms.SaveFileDialog
		With dlgAllSave
			.Filter = WordCaption(165) 'テキスト（*.txt）|*.txt|すべてのファイル(*.*)|*.*
			.DefaultExt = ".txt"
			.FilterIndex = 1
			.InitialDirectory = My.Application.Info.DirectoryPath
			.CreatePrompt = True
			.CheckFileExists = False
			.CheckPathExists = False
			.OverwritePrompt = True
			' This second assignment is the one that holds, so the chosen folder must exist.
			.CheckPathExists = True
		End With
		On Error GoTo mnuSave_Click_Error
		With dlgAllSave
			.Title = WordCaption(164) 'ファイルに名前を付けて保存
			.FileName = strFilename
		End With
		dlgResult = dlgAllSave.ShowDialog()
		If dlgResult = System.Windows.Forms.DialogResult.Cancel Then
			Throw New System.Exception()
		ElseIf dlgResult = System.Windows.Forms.DialogResult.OK Then 
			strFilename = dlgAllSave.FileName
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor 'ｶｰｿﾙを砂時計にする
		Me.Refresh()
		Call frmDResultFileSave(strFilename, "False")
		
mnuSave_Click_Exit: 
		Cursor.Current = System.Windows.Forms.Cursors.Default 'ｶｰｿﾙを元に戻す
		Exit Sub
		
mnuSave_Click_Error: 
		' Cancel reaches here through the thrown exception, and no message is shown for it.
		If dlgResult <> System.Windows.Forms.DialogResult.Cancel Then Call MsgDRAVIDOR(CShort(13))
		Resume mnuSave_Click_Exit
	End Sub
	
	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Writes the grid to dataspri.tmp first; PrintOut with flag 1 then builds its print file
		' and hands it to an Excel macro.
		Call frmDResultFileSave("dataspri.tmp", "True")
		Call basPrint.PrintOut(1, Me)
		
		Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub txtTitle_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitle.Enter
		
		gobjDelegation.OnGotFocus(txtTitle)
	End Sub
	
	Private Sub txtTitle_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTitle.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = System.Windows.Forms.Keys.F1 Then
			'   ヘルプトークの呼び出し
			Call basWord.MsgHelp(CShort(46))
		End If
	End Sub
	
	''' <summary>
	''' Enter is swallowed: the key is turned into character 0 and marked handled, so nothing is
	''' inserted.
	''' </summary>
	Private Sub txtTitle_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
		
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTitle_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitle.Leave
	End Sub
	
	Private Sub MainMenu1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MainMenu1.ItemClicked

    End Sub
End Class
End Namespace
