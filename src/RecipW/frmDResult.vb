' Shows the contents of the datarres.tmp result file in a FlexGrid window. On load, captions come
' from gstrSubWordFile and the grid gets one fixed row and one fixed column. frmDisplay then reads
' the file: the second line becomes the window caption, the lines up to <Data> become the editable
' title, and each later line becomes one tab-separated grid row, with Alphabet labels across the
' top and row numbers down the side. Copy puts the selected cells on the clipboard with CRLF row
' breaks, and Print writes the edited title back into the file before calling RcPrintOut. Every
' error handler here ends the whole application with End.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CalroLio.Common

Namespace RecipW
Friend Class frmDResult
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Inserts a line feed after every carriage return and leaves other characters as they are, so
	''' "a&lt;Tab&gt;b&lt;CR&gt;c" becomes "a&lt;Tab&gt;b&lt;CR&gt;&lt;LF&gt;c". ClipBrd needs this
	''' because the grid's Clip text separates rows with a lone CR.
	''' </summary>
	Private Function AddLF(ByRef argStr As String) As String
		
		Dim intLen As Integer
		Dim intIdx As Integer
		Dim strResult As String = String.Empty
		
		intLen = Len(argStr)
		For intIdx = 1 To Len(argStr)
			If Mid(argStr, intIdx, 1) = vbCr Then
				strResult = strResult & Mid(argStr, intIdx, 1) & vbLf
			Else
				strResult = strResult & Mid(argStr, intIdx, 1)
			End If
		Next intIdx
		
		Return strResult
	End Function
	
	''' <summary>
	''' Builds a column header label from argNum. The string that gobjRar3.NumerationSystem returns
	''' for argNum - 1 is split into parts, each ending in "s", and the value of each part picks a
	''' letter from A to Z.
	''' </summary>
	Private Function Alphabet(ByRef argNum As Object) As String
		
		Dim intCnt As Short
		Dim strResult As String
		Dim intPos As Short
		Dim intPartCount As Short
		Dim strCheck As String
		Dim intStart As Short
		Dim strSkip As String
		Dim strNum As String
		Dim intNum As Short
		Dim intEnd As Short
		
		strNum = gobjRar3.NumerationSystem(argNum - 1, 26)
		
		' The counter starts at -1 because the loop body also runs for the last search, which
		' finds nothing, so the counter ends equal to the number of "s" markers.
		intPartCount = -1
		intPos = 0
		Do
			intPartCount = intPartCount + 1
			intPos = InStr(intPos + 1, strNum, "s", CompareMethod.Binary)
		Loop While intPos <> 0
		
		strResult = ""
		intNum = 0
		intEnd = 0
		strSkip = "N"
		strCheck = " 1s 0s"
		
		For intCnt = 1 To intPartCount
			intStart = intEnd + 1
			intEnd = InStr(intStart, strNum, "s", CompareMethod.Binary)
			' Val reads the part from intStart up to, but not including, its "s" marker.
			intNum = CShort(Val(Mid(strNum, intStart, intEnd - intStart)))
			' With one part, the value is shifted up by one, so a part of 0 gives A and 25 gives
			' Z. With two parts, only the second is shifted. With three or more parts, a string
			' starting with " 1s 0s" drops its first part and turns its second into 26 (Z);
			' otherwise the first two parts are used unshifted and the later ones are shifted.
			Select Case intPartCount
				Case 1
					intNum = intNum + 1
				Case 2
					If intCnt <> 1 Then intNum = intNum + 1
				Case Else
					Select Case intCnt
						Case 1
							If VB.Left(strNum, 6) = strCheck Then strSkip = "Y"
						Case 2
							If VB.Left(strNum, 6) = strCheck Then intNum = 26
						Case Else
							intNum = intNum + 1
					End Select
			End Select
			If strSkip = "N" Then strResult = strResult & Mid("ABCDEFGHIJKLMNOPQRSTUVWXYZ", intNum, 1)
			' Resets the skip flag so that only the part which set it is left out.
			strSkip = "N"
		Next intCnt
		
		Return strResult
	End Function
	
	''' <summary>
	''' Copies the grid's current selection to the clipboard. After frmDisplay runs, that selection
	''' is the whole data area unless the user has changed it.
	''' </summary>
	Private Sub ClipBrd()
		
		Dim strClip As String
		
		On Error GoTo ErrorHandler
		
		My.Computer.Clipboard.Clear()
		strClip = grdDResult.Clip
		strClip = AddLF(strClip)
		My.Computer.Clipboard.SetText(strClip)
		Exit Sub
		
' Any failure shows message 351 when gblnFlgRetrieve is set and then terminates the application.
ErrorHandler: 
		If gblnFlgRetrieve Then
			MsgBox(modWordReading(gstrSubWordFile, 351), MsgBoxStyle.OkOnly, modWordReading(gstrSubWordFile, 350))
		End If
		End
	End Sub
	
	Private Sub frmDResult_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
		
		' Keeps the grid's selection highlighted even while the form, not the grid, has been
		' clicked.
		grdDResult.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
		
		Me.Refresh()
		
	End Sub
	
	''' <summary>
	''' InitializeGrid must set the fixed row and column before frmDisplay runs, because frmDisplay
	''' adds FixedCols and FixedRows to the sizes it reads from the file.
	''' </summary>
	Private Sub frmDResult_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim strProcName As String
		Dim strSubWordBuf As String
		
		On Error GoTo ErrorHandler
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'center a smaller form over the calendar form
		Call modPictCenter(Me)
		
		Call frmDResultmnuCaption()
		Call frmDResultlblCaption()
		
		Call ChangeFontStyle(Me)
        grdDResult.FontBold = True
		
		'initialize the flexgrid
		Call InitializeGrid()
		
		'retrieve dResult data into grid
		Call frmDisplay()
		
		'reset cursor to normal
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Exit Sub
		
ErrorHandler: 
		' Shows message 920 if gblnFlgRetrieve is set, restores the cursor, and ends the
		' application.
		If gblnFlgRetrieve Then
			MsgBox(modWordReading(gstrSubWordFile, 920), MsgBoxStyle.OkOnly, "RECIPW")  '詳細出力エラー
		End If
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		End
	End Sub
	
	Private Sub frmDResult_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		
		grdDResult.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
		
		Me.Refresh()
		
	End Sub
	
	Private Sub frmDResult_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Dim lblTitleFrame As System.Windows.Forms.Label
		' The Cancel flag is copied out and written back unchanged, so closing is never prevented
		' here.
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'dispose of the frame
		lblTitleFrame = Nothing
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub frmDResult_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
		' refresh frame and controls inside when resized
		If Not (Me.WindowState = System.Windows.Forms.FormWindowState.Minimized) And (Me.ClientRectangle.Height <> 0) Then
			' Hiding and reshowing the three controls makes them repaint at the new size. This is
			' skipped when the form is minimized or its client area has no height.
			grdDResult.Visible = False
			txtTitle.Visible = False
			lblTitle.Visible = False
			grdDResult.Visible = True
			txtTitle.Visible = True
			lblTitle.Visible = True
		End If
	End Sub
	
	''' <summary>
	''' Loads datarres.tmp from the current directory and builds the grid from it.
	''' </summary>
	Private Sub frmDisplay()
		
		Dim strGridText As String = String.Empty
		Dim strt_titl As String
		Dim l As String
		Dim m As String
		Dim n As String
		Dim intRowCount As Short
		Dim intIndex As Short
		Dim intColCount As Short
		Dim intTabCount As Short
		Dim chr_tht As String
		Dim intFreeFile As Short
		
		On Error GoTo ErrorHandler
		
		strt_titl = vbCrLf
		
		intColCount = (-1)
		intRowCount = 0
		l = ""
		chr_tht = ""
		
		'open 'datarres.tmp' file
		intFreeFile = FreeFile
		FileOpen(intFreeFile, "datarres.tmp", OpenMode.Input)
		intColCount = (-1)
		intRowCount = 0
		' The first three lines form a header: the first and third are discarded, and the second
		' is kept in l for the window caption.
		m = LineInput(intFreeFile)
		l = LineInput(intFreeFile)
		m = LineInput(intFreeFile)
		n = ""
		' Collects the title block up to the <Data> marker, appending each non-empty line after a
		' CR, so lines "A", "", "B" give CR A CR B. If the file has no <Data> line, reading past
		' its end raises an error and the handler ends the program.
		Do While 1
			m = LineInput(intFreeFile)
			If m = "<Data>" Then
				Exit Do
			Else
				If m <> "" Then
					n = n & vbCr & m
				End If
			End If
		Loop 
		txtTitle.Text = n
		
		Do While Not EOF(intFreeFile)
			m = LineInput(intFreeFile)
			' A <Remarks> marker line becomes an empty grid row.
			If m = "<Remarks>" Then
				m = ""
			End If
			
			' Counts the tabs in the line, using the same -1 start as Alphabet. A line with t tabs
			' fills t + 1 cells, so the largest count seen decides the column count.
			intIndex = 0
			intTabCount = (-1)
			
			Do 
				intTabCount = intTabCount + 1
				intIndex = InStr(intIndex + 1, m, vbTab, CompareMethod.Binary)
			Loop While intIndex <> 0
			' check the tab count: if it is greater than intColCount, save it into intColCount
			If intTabCount > intColCount Then
				intColCount = intTabCount
			End If
			intRowCount = intRowCount + 1
			' Rows are joined with CR and cells keep their tabs, which is the format the grid's
			' Clip property takes.
			strGridText = strGridText & m & vbCr
		Loop 
		
		FileClose(intFreeFile)
		
		'assign the number of column
		intColCount = grdDResult.FixedCols + intColCount + 1
		
		'assign number of rows
		intRowCount = grdDResult.FixedRows + intRowCount
		
		'scrollbar property
		If intColCount <= 4 Then
			' If no line has more than 3 tabs, the grid gets 1 fixed + 4 data columns = 5; that is
			' more than 4, so both scroll bars are shown. With no data lines, the tab count stays
			' at -1 and the grid keeps only its fixed column.
			grdDResult.ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Else
			grdDResult.ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
		End If
		
		'Sets the size of the grid table
		grdDResult.Cols = intColCount
		' Row 0 is the fixed header row, and each data column gets its Alphabet label there.
		grdDResult.Row = 0
		
		For intIndex = 1 To intColCount - 1
			grdDResult.Col = intIndex
			grdDResult.set_FixedAlignment(intIndex, 2)
			grdDResult.Text = Alphabet(intIndex) '列名をセット
		Next intIndex
		
		'row numbers
		grdDResult.Rows = intRowCount
		
		' Column 0 holds row numbers. Str gives positive numbers a leading space, so row 1 shows "
		' 1".
		grdDResult.Col = 0
		grdDResult.set_FixedAlignment(0, 2)
		For intIndex = 1 To intRowCount - 1
			grdDResult.Row = intIndex
			grdDResult.Text = Str(intIndex)
			grdDResult.set_RowHeight(intIndex, 280)
		Next intIndex
		
		
		'Sets the width of columns, etc.
		For intIndex = 1 To intColCount - 1
			Select Case intIndex
				Case 1
					grdDResult.set_ColAlignment(intIndex, MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
				Case 2
					grdDResult.set_ColAlignment(intIndex, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
				Case Else
					grdDResult.set_ColAlignment(intIndex, MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter)
			End Select
			If intIndex = 1 Then
				grdDResult.set_ColWidth(intIndex, 2600)
			End If
			If intIndex >= 2 Then
				grdDResult.set_ColWidth(intIndex, 1200)
			End If
		Next intIndex
		
		'read from data file
		With grdDResult
			' Selecting every data cell and then assigning Clip fills the grid in one step: each
			' tab moves to the next cell and each CR to the next row.
			.Col = 1
			.Row = 1
			.ColSel = .Cols - 1
			.RowSel = .Rows - 1
			.Clip = strGridText
		End With
		
		Me.Text = l
		txtTitle.Text = n
		' The full data range is selected again after the caption and title are set, so a Copy
		' right after loading takes every data cell.
		grdDResult.Row = 1
		grdDResult.Col = 1
		grdDResult.ColSel = grdDResult.Cols - 1
		grdDResult.RowSel = grdDResult.Rows - 1
		
		Exit Sub
		
ErrorHandler: 
		' Any failure, including a missing file, shows the error box when gblnFlgRetrieve is set
		' and then ends the application.
		If gblnFlgRetrieve Then
			MsgBox("詳細出力エラー", MsgBoxStyle.OkOnly, "RECIPW")
		End If
		End
	End Sub
	
	Private Sub frmDResultlblCaption()
		' The caption text is looked up in gstrSubWordFile by message number through
		' modWordReading.
		lblTitle.Text = modWordReading(gstrSubWordFile, 309) '非表示タイトル
	End Sub
	
	Private Sub frmDResultmnuCaption()
		' The menu captions are looked up by number in the same way as the label.
		mnuFileItem.Text = modWordReading(gstrSubWordFile, 302) 'ファイル
		mnuCloseItem.Text = modWordReading(gstrSubWordFile, 303) '閉じる
		mnuPrint.Text = modWordReading(gstrSubWordFile, 305) 'タイトル入力＆印刷
		mnuExitItem.Text = modWordReading(gstrSubWordFile, 306) '終了
		mnuModiItem.Text = modWordReading(gstrSubWordFile, 307) '編集
		mnuCopyItem.Text = modWordReading(gstrSubWordFile, 308) 'コピー
	End Sub
	
	Private Sub grdDResult_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDResult.ClickEvent
		
		' The grid's click, enter, key and mouse handlers all keep the highlight on and repaint
		' the grid.
		grdDResult.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
		
		grdDResult.Refresh()
	End Sub
	
	Private Sub grdDResult_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles grdDResult.Enter
		grdDResult.Refresh()
	End Sub
	
	Private Sub grdDResult_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles grdDResult.KeyDownEvent
		
		grdDResult.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
		grdDResult.Refresh()
	End Sub
	
	Private Sub grdDResult_MouseDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseDownEvent) Handles grdDResult.MouseDownEvent
		
		grdDResult.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
		grdDResult.Refresh()
	End Sub
	
	Private Sub InitializeGrid()
		
		' One fixed row holds the column letters and one fixed column holds the row numbers;
		' frmDisplay relies on these counts.
		grdDResult.FixedCols = 1
		grdDResult.FixedRows = 1
		
		grdDResult.set_ColWidth(0, 600)
		grdDResult.set_RowHeight(0, 255)
		
	End Sub
	
	Public Sub mnuCloseItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseItem.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'close form
		Me.Close()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Public Sub mnuCopyItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyItem.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		'copy data to clipboard
		Call ClipBrd()
		
		grdDResult.Refresh()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	Public Sub mnuExitItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExitItem.Click
		' End stops the whole application at once, without closing the form through its normal
		' path.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		End
	End Sub
	
	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		Dim i As Short
		Dim intOldFile As Short
		Dim intNewFile As Short
		Dim sline As String
		Dim blnTitleDone As Boolean
		
		' When the title box has text, datarres.tmp is rewritten with that text as its title block
		' before RcPrintOut runs. An empty title leaves the file unchanged.
		If txtTitle.Text <> "" Then
			' The old file is renamed to ResuOld.dat so that it can be read while a new
			' datarres.tmp is written under the original name.
			Rename("datarres.tmp", "ResuOld.dat")
			
			intOldFile = FreeFile
			FileOpen(intOldFile, "ResuOld.dat", OpenMode.Input)
			
			intNewFile = FreeFile
			FileOpen(intNewFile, "datarres.tmp", OpenMode.Output)
			
			i = 0
			Do Until EOF(intOldFile)
				i = i + 1
				sline = LineInput(intOldFile)
				If i >= 4 And Not blnTitleDone Then
					If sline <> "<Data>" Then Continue Do
					PrintLine(intNewFile, txtTitle.Text)    'new title
					blnTitleDone = True
				End If
				PrintLine(intNewFile, sline)
			Loop 
			
			' FileClose without arguments closes both open files before the renamed copy is
			' deleted.
			FileClose()
			Kill("ResuOld.dat")
		End If
		
		PRINTOUT.RcPrintOut()
		grdDResult.Refresh()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	
	
	Private Sub txtTitle_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitle.Enter
		
		' For non-empty text, InStr of the text within itself returns 1, so the selection starts
		' at 0 and covers the whole title.
		If txtTitle.Text = "" Then
			Exit Sub
		Else
			' select title in textbox
			txtTitle.SelectionStart = InStr(txtTitle.Text, txtTitle.Text, CompareMethod.Binary) - 1
			txtTitle.SelectionLength = Len(txtTitle.Text)
		End If
	End Sub
End Class
End Namespace
