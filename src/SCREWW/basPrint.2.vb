' Prints a paged table from a tab-separated temporary file using the VB6-compatible printer
' object. PrintOut drives the run: PrintArray reads the file twice, first to size the module
' arrays mstrNumeric and mstrTitle and then to fill them. Page counts then come from the printer
' size, one line height and one header column width. For each page, column groups outermost and
' row groups inside, the header, the two left label columns, the numbered result columns and the
' footer are drawn in that order. The shared arrays and the Printer field serve a single PrintOut
' call, and the arrays are erased when it exits.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports CalroLio.Common

Namespace SCREWW
Module basPrint
	'---------------------------------------------------------------------------------------
	' Module    : basPrint
	' DateTime  : 11/04/2005 08:53
	' Purpose   : The printing process
	'---------------------------------------------------------------------------------------

	Private mstrNumeric(,) As Object
	''' <summary>
	''' Holds the lines that come before the "IS" marker in the input file, one per row in column 1.
	''' When there is no marker only (1, 1) exists, and it holds an empty string.
	''' </summary>
	Private mstrTitle(,) As Object
	
	''' <summary>
	''' First data row on the first page when gintCycle is 3, where rows 2 to 4 are header fields.
	''' Likewise 7 for cycle 1 (header rows 2 to 6) and 6 for cycle 2 (header rows 2 to 5).
	''' </summary>
	Private Const mcintRowSingle As Short = 5
	Private Const mcintRowCompound As Short = 7
	Private Const mcintRowSeparate As Short = 6
	''' <summary>
	''' Font size for the header, label and result routines; each switches to it and restores the
	''' previous size at the end.
	''' </summary>
	Private Const mcsngFontSize As Single = 10
    ''' <summary>
    ''' Created anew by PrintOut for each run, and every routine below expects it to be set.
    ''' </summary>
    Private Printer As VB6.Printer


	'---------------------------------------------------------------------------------------
	' Procedure : PrintArray
	' DateTime  : 11/02/2005 08:34
	' Purpose   : Substitution problem table
	'---------------------------------------------------------------------------------------
    Private Sub PrintArray(ByRef aintStart As Short, ByRef aintResultColumn As Short, ByRef aintResultRow As Short)
        Dim blnFlgTitle As Boolean
        Dim intDataTitle As Short
        Dim intSearchTab As Short
        Dim intPosition As Short
        Dim intStart As Short
        Dim intTabStart As Short
        Dim intFileRow As Short
        Dim intLoopColumn As Short
        Dim intLoopRow As Short
        Dim strReadData As String = String.Empty
        Dim strFileName As String = String.Empty

        On Error GoTo Err_PrintArray

        ' Any value other than 0 or 1 leaves the name empty, so the open fails and the handler
        ' below shows warning 71.
        Select Case aintStart
            Case 0
                strFileName = "datasres.tmp"
            Case 1
                strFileName = "dataspri.tmp"
        End Select
        '---------------------------------------------------------------------------------------
        ' Stage where the input is large in number of columns and rows
        '---------------------------------------------------------------------------------------
        GetAppPath()
        ' The first pass only measures: it counts data rows and the widest row's field count so
        ' the arrays can be sized before any cell is stored.
        intFileRow = FreeFile()
        FileOpen(intFileRow, strFileName, OpenMode.Input)

        intSearchTab = -1
        intLoopRow = 0
        Do While EOF(intFileRow) <> True

            strReadData = LineInput(intFileRow)

            ' A line equal to "IS" ends the title block, and every other line counts as data; the
            ' comparison groups as (strReadData = "IS") = False.
            If strReadData = "IS" = False Then

                ' The added trailing tab makes the loop below find one tab per field, so it yields
                ' the field count. Example: "a<tab>b<tab>c" gains a third tab, and the loop ends
                ' with intLoopColumn = 3.
                strReadData = strReadData & vbTab

                intPosition = 0
                intLoopColumn = -1

                Do

                    intLoopColumn = intLoopColumn + 1

                    intPosition = InStr(intPosition + 1, strReadData, vbTab)

                Loop While intPosition <> 0

                If intLoopColumn > intSearchTab Then
                    intSearchTab = intLoopColumn
                End If

                intLoopRow = intLoopRow + 1

            Else
                ' The lines read so far become the title block: their count is kept and both
                ' counters restart, so the sizes describe only the lines after the marker. A
                ' marker with no lines before it is ignored.
                If intLoopRow > 0 Then
                    blnFlgTitle = True
                    intDataTitle = intLoopRow

                    intSearchTab = -1
                    intLoopRow = 0
                End If

            End If

        Loop

        FileClose(intFileRow)

        ' Sized (data rows, widest field count). Preserve works here because PrintOut erases the
        ' arrays after each run; on an array whose first dimension differed, this resize would
        ' raise an error.
        ReDim Preserve mstrNumeric(intLoopRow, intSearchTab)

        If blnFlgTitle = True Then
            ReDim Preserve mstrTitle(intDataTitle, 1)
        Else
            ' Without a marker the title array still gets element (1, 1), because PrintHeader
            ' always prints it.
            ReDim mstrTitle(1, 1)
            mstrTitle(1, 1) = ""
        End If

        ' Returned through ByRef as the widest field count and the number of data rows.
        aintResultColumn = intSearchTab
        aintResultRow = intLoopRow

        '---------------------------------------------------------------------------------------
        ' Stage of storing data into an array
        '---------------------------------------------------------------------------------------
        GetAppPath()
        ' The second pass sends lines before the marker to mstrTitle and splits the rest on tabs
        ' into mstrNumeric.
        intFileRow = FreeFile()
        FileOpen(intFileRow, strFileName, OpenMode.Input)

        intLoopRow = 0
        Do While EOF(intFileRow) <> True

            strReadData = LineInput(intFileRow)

            If strReadData = "IS" = False Then

                ' The title flag from the first pass now works as a countdown. Once intDataTitle
                ' lines are stored it clears, and the row index restarts at 1 for data.
                If blnFlgTitle = True Then
                    intLoopRow = intLoopRow + 1
                    mstrTitle(intLoopRow, 1) = strReadData

                    If intLoopRow = intDataTitle Then
                        intLoopRow = 0
                        blnFlgTitle = False
                    End If

                Else
                    strReadData = strReadData & vbTab

                    intPosition = 0
                    intSearchTab = -1
                    Do
                        intSearchTab = intSearchTab + 1
                        intPosition = InStr(intPosition + 1, strReadData, vbTab)
                    Loop While intPosition <> 0

                    intLoopRow = intLoopRow + 1

                    ' Each field runs from just after the previous tab to the next tab. Example:
                    ' "a<tab><tab>c<tab>" gives field 2 start 3 and end 3, so the difference is 0
                    ' and an empty string is stored. Cells beyond a short row's own count are not
                    ' assigned.
                    intStart = 0
                    For intLoopColumn = 1 To intSearchTab

                        intTabStart = intStart + 1
                        intStart = InStr(intTabStart, strReadData, vbTab)

                        If intStart - intTabStart < 1 Then
                            mstrNumeric(intLoopRow, intLoopColumn) = ""
                        Else
                            mstrNumeric(intLoopRow, intLoopColumn) = Mid(strReadData, intTabStart, intStart - intTabStart)
                        End If

                    Next intLoopColumn

                End If

            End If

        Loop

        FileClose(intFileRow)

Err_PrintArray_Next:
        Exit Sub

' After closing the file and showing warning 71, control returns to PrintOut, which goes on with
' whatever the arrays hold.
Err_PrintArray:
        FileClose(intFileRow)
        Call MsgWarning(71)
        Resume Err_PrintArray_Next

    End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintFooter(ByRef aintTextWidth As Short, ByRef aintPageNum As Short, ByRef aintPageCount As Short)
		' Draws a rule, the page counter and the footer text. aintTextWidth is the header column
		' width from PrintOut, used to move the counter left of centre.
		Dim sngFontSize As Single
		'
		Dim strGyou1 As String = String.Empty
		Dim strGyou2 As String = String.Empty
		Dim strGyou3 As String = String.Empty
		Dim strGyou4 As String = String.Empty
		Dim strGyou5 As String = String.Empty
		Dim strGyou6 As String = String.Empty
		Dim strGyou7 As String = String.Empty

		sngFontSize = Printer.FontSize

		' The rule sits 100 units above the footer top, which lies 2268 units above the bottom of
		' the scaled area. It runs from x = 0 to the page width less 2268.
		Printer.Line(0, Printer.ScaleHeight - 2268 - 100, Printer.Width - 2268, Printer.ScaleHeight - 2268 - 100)

		Printer.CurrentX = 0
		Printer.CurrentY = 0

		' Number of pages
		Printer.CurrentX = Printer.ScaleWidth / 2 - aintTextWidth
		Printer.CurrentY = Printer.ScaleHeight - 2268
        ' Printed as page number over total, for example "3/6".
        Printer.Print(String.Format(aintPageNum) & "/" & String.Format(aintPageCount))

		'Copyright
        PrintWordFooter(strGyou1, strGyou2, strGyou3, strGyou4, strGyou5, strGyou6, strGyou7)

        Printer.FontSize = 6
        Printer.Print(String.Format(strGyou1))

        Printer.Print(String.Format(strGyou2, "@@@@@@@@@@"))
        Printer.Print(String.Format(strGyou6 & "  " & strGyou7))
        Printer.Print(String.Format(strGyou3))
        Printer.Print(String.Format(gstrMycomwv))

        Printer.FontSize = 7

        ' The right-hand block starts 2268 plus 3969 units left of the page width and 200 units
        ' below the footer top. X is set again before the second line because each Print starts
        ' the next line at the left.
        Printer.CurrentX = Printer.Width - 2268 - 3969
        Printer.CurrentY = Printer.ScaleHeight - 2268 + 200
        Printer.Print(String.Format(strGyou4))
        Printer.CurrentX = Printer.Width - 2268 - 3969
        Printer.Print(String.Format(strGyou5))

		' Font size and cursor are restored so the next page starts from the origin with the
		' caller's size.
		Printer.FontSize = sngFontSize
		Printer.CurrentX = 0
		Printer.CurrentY = 0

	End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintHeader(ByRef argPriH As Short, ByRef argPriW As Short)
		'
		Dim strItem1 As String = String.Empty
		' Header values come from mstrNumeric in pairs taken from the same row: field 1 is printed
		' first and field 3 after it. Which rows are used depends on gintCycle.
		Dim strItem2 As String = String.Empty
		'
		Dim strName As String = String.Empty
		Dim strClass As String = String.Empty
		Dim strNumber As String = String.Empty
		'
		Dim strTestDate As String = String.Empty
		Dim strBelonging As String = String.Empty
		Dim strPositon As String = String.Empty
		'
		Dim strTeamDate As String = String.Empty
		Dim strTeamName As String = String.Empty
		Dim sngFontSize As Single

		strItem1 = String.Empty
		strItem2 = String.Empty

		strName = String.Empty
		strClass = String.Empty
		strNumber = String.Empty

		strTestDate = String.Empty
		strBelonging = String.Empty
		strPositon = String.Empty

		strTeamDate = String.Empty
		strTeamName = String.Empty

		' The caller's font size is saved here and restored at the end.
		sngFontSize = Printer.FontSize
		Printer.FontSize = mcsngFontSize

		'-------------------------------------------------------------------------------------
		' Code by each judgment
		'-------------------------------------------------------------------------------------
		Select Case gintCycle
			' Cycle 1 reads rows 2 to 6, cycle 2 rows 2 to 5 and cycle 3 rows 2 to 4, which
			' matches the first-page data rows 7, 6 and 5 set by the constants. In every cycle,
			' row 2 field 3 is the name printed at top right.
			Case 1
				strName = mstrNumeric(2, 3)
				strTestDate = mstrNumeric(3, 3)
				strBelonging = mstrNumeric(4, 3)
				strPositon = mstrNumeric(5, 3)
				strTeamDate = mstrNumeric(6, 3)
				strItem1 = mstrNumeric(3, 1)
				strClass = mstrNumeric(4, 1)
				strNumber = mstrNumeric(5, 1)
				strTeamName = mstrNumeric(6, 1)

			Case 2
				strName = mstrNumeric(2, 3)
				strBelonging = mstrNumeric(3, 3)
				strPositon = mstrNumeric(4, 3)
				strTeamDate = mstrNumeric(5, 3)
				strClass = mstrNumeric(3, 1)
				strNumber = mstrNumeric(4, 1)
				strTeamName = mstrNumeric(5, 1)

			Case 3
				strName = mstrNumeric(2, 3)
				strTestDate = mstrNumeric(3, 3)
				strTeamDate = mstrNumeric(4, 3)
				strItem1 = mstrNumeric(3, 1)
				strTeamName = mstrNumeric(4, 1)
		End Select

		' For this edition code, a large bold caption is drawn above the normal origin by moving
		' ScaleTop to -500. ScaleTop then goes back to -1134, the value PrintOut sets, and the
		' font returns to normal.
		If Mid(gstrEdition, 11, 4) = "Plab" Then
			Printer.ScaleTop = -500
			Printer.FontBold = True
			Printer.FontSize = 24
			Printer.CurrentX = 0
			Printer.CurrentY = argPriH - 200
			Printer.Print(WordCaption(213))
			Printer.ScaleTop = -1134
			Printer.FontBold = False
			Printer.FontSize = mcsngFontSize
			Printer.CurrentX = 0
			Printer.CurrentY = 0
		End If

		'job
        PrintWordHeader(strItem2)
        Printer.Print(strItem2)
        Printer.CurrentX = Printer.Width - 2268 - argPriW
        Printer.CurrentY = 0
        Printer.Print(String.Format(strName, "@@@@@@@@@@"))

		' Line1
        Printer.Line(0, argPriH + 100, Printer.Width - 2268, argPriH + 100)
        Printer.CurrentX = 0
        Printer.CurrentY = 0

        ' Line2
        Printer.Line(0, argPriH + 150, Printer.Width - 2268, argPriH + 150)
		 
        Printer.CurrentX = 0
        Printer.CurrentY = 0

        'Item1
        Printer.CurrentY = argPriH * 3
        Printer.Print(mstrTitle(1, 1))

        ' Item2,Item3
        Printer.CurrentY = argPriH * 4
        ' Cycle 1 prints two pairs on the left and two at x = 3402. Cycle 2 prints a blank line in
        ' place of its missing first pair. Cycle 3 has only the left pairs.
        Select Case gintCycle
            Case 1
                Printer.Print(strItem1 & "  " & strTestDate)
                Printer.Print(strTeamName & "  " & strTeamDate)
                Printer.CurrentX = 3402
                Printer.CurrentY = argPriH * 4
                Printer.Print(strClass & "  " & strBelonging)
                Printer.CurrentX = 3402
                Printer.Print(strNumber & "  " & strPositon)
            Case 2
                Printer.Print()
                Printer.Print(strTeamName & "  " & strTeamDate)
                Printer.CurrentX = 3402
                Printer.CurrentY = argPriH * 4
                Printer.Print(strClass & "  " & strBelonging)
                Printer.CurrentX = 3402
                Printer.Print(strNumber & "  " & strPositon)
            Case 3
                Printer.Print(strItem1 & "  " & strTestDate)
                Printer.Print(strTeamName & "  " & strTeamDate)

        End Select
        Printer.FontSize = sngFontSize
        Printer.CurrentX = 0
        Printer.CurrentY = 0

	End Sub

    ''' <summary>
    ''' Prints label fields 1 and 2 for the rows on this page, each column starting at y = nine line
    ''' heights. argPriMR is rows per page, argPageR the page row index, argResRows the last data
    ''' row and argPrinRows that count plus one.
    ''' </summary>
    Private Sub PrintLeftItem(ByRef argPriH As Short, ByRef argResRows As Short, ByRef argPriMR As Short, ByRef argPageR As Short, ByRef argPrinRows As Short)
        Dim intLeftColumn As Short
        Dim intLoopColumn As Short
        Dim intLoopColumnEnd As Short
        Dim intLoopRowStart As Short
        Dim sngFontSize As Single

        sngFontSize = Printer.FontSize
        Printer.FontSize = mcsngFontSize

            ' Each pass prints one whole column from top to bottom, so CurrentY is reset to the
            ' start for each pass.
            For intLeftColumn = 1 To 2
                ' gintCycle minus one gives the same three cases as gintCycle 1 to 3 elsewhere.
                ' The first page row starts after the header rows, and later pages start at 1 +
                ' rows per page × (page − 1). Example: with 40 rows per page, page 3 starts at row
                ' 81.
                Select Case gintCycle-1
                    Case 0
                        Select Case argPageR
                            Case 1
                                intLoopRowStart = mcintRowCompound
                            Case Else
                                intLoopRowStart = 1 + argPriMR * (argPageR - 1)
                        End Select
                    Case 1
                        Select Case argPageR
                            Case 1
                                intLoopRowStart = mcintRowSeparate
                            Case Else
                                intLoopRowStart = 1 + argPriMR * (argPageR - 1)
                        End Select
                    Case 2
                        Select Case argPageR
                            Case 1
                                intLoopRowStart = mcintRowSingle
                            Case Else
                                intLoopRowStart = 1 + argPriMR * (argPageR - 1)
                        End Select
                End Select


                ' The last row is the page limit, or the last data row on the final page. Example:
                ' with 100 data rows and 40 per page, page 2 ends at 80 and page 3 at 100, and
                ' with cycle 1 page 1 covers rows 7 to 40.
                If argPrinRows > argPriMR * argPageR Then
                    intLoopColumnEnd = argPriMR * argPageR
                Else
                    intLoopColumnEnd = argResRows
                End If

                Printer.CurrentY = argPriH * 9
                For intLoopColumn = intLoopRowStart To intLoopColumnEnd
                    Select Case intLeftColumn
                        Case 1
                            Printer.CurrentX = 0
                            Printer.Print(String.Format(mstrNumeric(intLoopColumn, 1)))


                        Case 2
                            ' For this edition the second label column sits further right,
                            ' matching the wider header column PrintOut chooses for it.
                            If Mid(gstrEdition, 1, 4) = "Erus" Then
                                Printer.CurrentX = 4250
                            Else
                                Printer.CurrentX = 2750
                            End If
                            Printer.Print(String.Format(mstrNumeric(intLoopColumn, 2), "@@@@@@@@@@"))

                    End Select

                Next intLoopColumn

            Next intLeftColumn

            Printer.FontSize = sngFontSize
            Printer.CurrentX = 0
            Printer.CurrentY = 0

    End Sub


    ''' <summary>
    ''' Draws the numbered result columns for one page. aintTextRowRepeat is rows per page and
    ''' aintTextRow the data row count plus one, while aintResultRow is the last data row.
    ''' aintTextColumnRepeat is columns per page and aintTextColumn the number of result columns.
    ''' aintTextWidth and aintTextHight are the header column width and line height.
    ''' </summary>
    Private Sub PrintResultIndi(ByRef aintTextRowRepeat As Short, ByRef aintPageRow As Short, ByRef aintResultRow As Short, ByRef aintTextRow As Short, ByRef aintTextColumnRepeat As Short, ByRef aintPageColumn As Short, ByRef aintTextColumn As Short, ByRef aintTextWidth As Short, ByRef aintTextHight As Short)
        '
        Dim intLoopRow As Short
        Dim intPrintRow As Short
        Dim intLoopColumn As Short
        Dim intLoopColumnTo As Short
        Dim intResultRowTo As Short
        Dim intResultColumn As Short
        Dim intResultRowStart As Short
        Dim sngFontSize As Single

        sngFontSize = Printer.FontSize
        Printer.FontSize = mcsngFontSize

        '-------------------------------------------------------------------------------------
        ' Top:Margin+(Row margin)+(Item name width+blank)+Item minus one line=(296+ / )+( + )+(567+567/2+567/4)
        ' Bottom : Top + item height
        ' Maximum number of column
        '-------------------------------------------------------------------------------------

        intLoopColumnTo = 1 + aintTextColumnRepeat * (aintPageColumn - 1)
        ' Columns on this page run from 1 + columns per page × (page column − 1) up to the page
        ' limit or the last result column.
        If aintTextColumn > aintTextColumnRepeat * aintPageColumn Then
            intResultColumn = aintTextColumnRepeat * aintPageColumn
        Else
            intResultColumn = aintTextColumn
        End If

        '-------------------------------------------------------------------------------------
        ' Columns
        '-------------------------------------------------------------------------------------
        For intLoopColumn = intLoopColumnTo To intResultColumn
            ' Result column k is stored in field k + 2, after the two label fields.
            intResultRowStart = intLoopColumn + 1 + 1

            ' X places the column by its position within the page, after two header widths.
            ' Example: with width 1500, 5 columns per page and k = 7 on the second column page, x
            ' = 3000 + (7 − 5 − 1) × 1500 − 284 + 1200 = 5416.
            Printer.CurrentX = aintTextWidth * 2 + (intLoopColumn - aintTextColumnRepeat * (aintPageColumn - 1) - 1) * aintTextWidth - 284 + 1200
            Printer.CurrentY = aintTextHight * 7
            ' The column number is printed as a heading at y = seven line heights.
            Printer.Print(String.Format(intLoopColumn, "@@@@@@@@@@"))


            ' The row range follows the same rules as PrintLeftItem, so results line up with their
            ' labels.
            Select Case gintCycle
                Case 1
                    Select Case aintPageRow
                        Case 1
                            intLoopRow = mcintRowCompound
                        Case Else
                            intLoopRow = 1 + aintTextRowRepeat * (aintPageRow - 1)
                    End Select
                Case 2
                    Select Case aintPageRow
                        Case 1
                            intLoopRow = mcintRowSeparate
                        Case Else
                            intLoopRow = 1 + aintTextRowRepeat * (aintPageRow - 1)
                    End Select
                Case 3
                    Select Case aintPageRow
                        Case 1
                            intLoopRow = mcintRowSingle
                        Case Else
                            intLoopRow = 1 + aintTextRowRepeat * (aintPageRow - 1)
                    End Select
            End Select

            ' Number of repetitions To be printed row
            If aintTextRow > aintTextRowRepeat * aintPageRow Then
                intResultRowTo = aintTextRowRepeat * aintPageRow
            Else
                intResultRowTo = aintResultRow
            End If

            ' Line
            Printer.CurrentY = aintTextHight * 9
            ' Print result
            For intPrintRow = intLoopRow To intResultRowTo
                ' X is set again for each row because every Print returns the cursor to the left.
                Printer.CurrentX = aintTextWidth * 2 + (intLoopColumn - aintTextColumnRepeat * (aintPageColumn - 1) - 1) * aintTextWidth - 284 + 1200
                Printer.Print(String.Format(mstrNumeric(intPrintRow, intResultRowStart), "@@@@@@@@@@"))
            Next intPrintRow

        Next intLoopColumn

        ' Only the font size is restored here; the cursor stays where the last row ended.
        Printer.FontSize = sngFontSize

    End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintVisualProperty()
		' Sets line width 3, solid lines and colour mode 1 for the rules drawn later.
		With Printer
			.DrawWidth = 3
			.DrawStyle = 0
			.ColorMode = 1
		End With

		With Printer
			' The font is set once with every style on, then again with every style off. The run
			' therefore ends with gstrFontDataName at the module size in plain style.
			.FontName = gstrFontDataName
			.FontSize = mcsngFontSize
			.FontBold = True
			.FontItalic = True
			.FontStrikethru = True
			.FontUnderline = True

			.FontName = gstrFontDataName
			.FontSize = mcsngFontSize
			.FontBold = False
			.FontItalic = False
			.FontStrikethru = False
			.FontUnderline = False

		End With

	End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintWordFooter(ByRef astrGyou1 As String, ByRef astrGyou2 As String, ByRef astrGyou3 As String, ByRef astrGyou4 As String, ByRef astrGyou5 As String, ByRef astrGyou6 As String, ByRef astrGyou7 As String)
		'gblnFlgFacIndi=True Then  A score is revealed 
		'False A score is not revealed 
		Select Case Mid(gstrEdition, 11, 4)
			' Footer string 1 is chosen by characters 11 to 14 of gstrEdition. An unmatched code
			' leaves the caller's value, which PrintFooter passes in empty.
			Case "Pjpn"
				astrGyou1 = WordCaption(48)
			Case "Pena"
				astrGyou1 = WordCaption(49)
			Case "Plab"
				astrGyou1 = WordCaption(212)
		End Select
		' A trailing asterisk marks the case where gblnFlgFacIndi is False.
		If gblnFlgFacIndi = False Then
			astrGyou1 = astrGyou1 & "*"
		End If

		' String 2 and the prefix of string 7 are fixed literals, and string 7 ends with gstrLVer.
		' Strings 3 to 6 come from captions 172 to 175.
		astrGyou2 = "2015-3-31"
		astrGyou3 = WordCaption(172)
		astrGyou4 = WordCaption(173)
		astrGyou5 = WordCaption(174)
		astrGyou6 = WordCaption(175)
		astrGyou7 = "2015.ver1" & gstrLVer
	End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintWordHeader(ByRef astrGyou1 As String)
		'
		Select Case gintCycle
			' Picks the caption by gintCycle. Any other value leaves the argument unchanged, which
			' from PrintHeader means an empty first line.
			Case 1
				astrGyou1 = WordCaption(88)
			Case 2
				astrGyou1 = WordCaption(89)
			Case 3
				astrGyou1 = WordCaption(87)
		End Select

	End Sub

	'---------------------------------------------------------------------------------------
	Private Sub PrintWordQuestion(ByRef astrGyou1 As String, ByRef astrGyou2 As String, ByRef astrGyou3 As String, ByRef astrGyou4 As String)
		' Fills the four arguments from WordPrint entries 0 to 3 in order.
		astrGyou1 = WordPrint(0)
		astrGyou2 = WordPrint(1)
		astrGyou3 = WordPrint(2)
		astrGyou4 = WordPrint(3)

	End Sub
	''' <summary>
	''' Prints the whole table, with aintStart (0 or 1) choosing the input file. Any error inside
	''' shows warning 70, and the arrays are erased on both the normal and the error path.
	''' </summary>
	Public Sub PrintOut(ByRef aintStart As Short, ByRef aobjForm As System.Windows.Forms.Form)
		'-------------------------------------------------------------------------------------
		' Form Proerpty
		'-------------------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------
        Dim intArrayRow As Short
		Dim intArrayColumn As Short

		Dim intHeaderHeight As Short
		Dim intHeaderWidth As Short

		Dim intTextRow As Short
		Dim intTextRowPage As Short
		Dim intTextColumn As Short
		Dim intTextColumnPage As Short

		Dim intRoopColumn As Short
		Dim intRoopRow As Short
		Dim intPageRow As Short
		Dim intPageColumn As Short
		Dim intPageNum As Short
        Dim intPageCount As Short
        '-------------------------------------------------------------------------------------

        Printer = New VB6.Printer
        Printer.DocumentName = "SCREWW"

		'-------------------------------------------------------------------------------------
		' Display the screen although error occurs in this range 
		'-------------------------------------------------------------------------------------
		On Error GoTo Err_PrintOut

		'-------------------------------------------------------------------------------------
		' Work string code
		'-------------------------------------------------------------------------------------
        PrintArray(aintStart, intArrayColumn, intArrayRow)

		'-------------------------------------------------------------------------------------
		' The height of a form
		'-------------------------------------------------------------------------------------
        PrintVisualProperty()

		'-------------------------------------------------------------------------------------
		' Header Table
		'-------------------------------------------------------------------------------------
        Printer.ScaleLeft = -1134
        ' Moving the scale origin puts (0, 0) 1134 units inside the top left of the page, and
        ' every drawing routine treats it as the margin corner.
        Printer.ScaleTop = -1134

        Printer.CurrentX = 0
        Printer.CurrentY = 0
        ' One line height, measured on the first data cell, sets every row step. The header column
        ' width depends on the edition code.
        intHeaderHeight = Printer.TextHeight(mstrNumeric(1, 1))


        If Mid(gstrEdition, 1, 4) = "Erus" Then
                intHeaderWidth = 2000
            Else
                intHeaderWidth = 1500
        End If

		'-------------------------------------------------------------------------------------
		' Calculation of page number when a column changes
		'-------------------------------------------------------------------------------------
        intTextRow = gobjNumber.RepeatNumber((Printer.ScaleTop), -(Printer.Height - 1134), intHeaderHeight)


		' The line count from RepeatNumber is truncated and reduced by one. It then loses nine
		' more for the header lines, since data starts at y = nine line heights. Example: 60
		' becomes 59 and then 50 rows per page.
		intTextRow = Int(intTextRow) - 1

        intTextRow = intTextRow - 9 - 0

        ' Columns per page are found the same way from the width left after two header columns,
        ' less one.
        intTextColumn = gobjNumber.RepeatNumber((Printer.ScaleLeft), -(Printer.Width - (1134) - (intHeaderWidth * 2)), intHeaderWidth)
		intTextColumn = Int(intTextColumn) - 1

		'-------------------------------------------------------------------------------------
		' Page Number
		'-------------------------------------------------------------------------------------
        intTextRowPage = intArrayColumn - 1 - 1

		' Result columns exclude the two label fields. The row count plus one is the limit test
		' that both column printers use.
		intTextColumnPage = intArrayRow + 1
        ' Column pages and row pages are the quotients rounded by RoundRadixPoint in "Up" mode.
        ' Their product is the page total printed in the footer.
        intRoopColumn = gobjNumber.RoundRadixPoint(0, intTextRowPage / intTextColumn, "Up")


        intRoopRow = gobjNumber.RoundRadixPoint(0, intArrayRow / intTextRow, "Up")

		intPageCount = intRoopRow * intRoopColumn
        '-------------------------------------------------------------------------------------
		' Page Number
		'-------------------------------------------------------------------------------------
		For intPageColumn = 1 To intRoopColumn
			For intPageRow = 1 To intRoopRow
                PrintAvoidance()
                PrintHeader(intHeaderHeight, intHeaderWidth)

                PrintLeftItem(intHeaderHeight, intArrayRow, intTextRow, intPageRow, intTextColumnPage)
                PrintResultIndi(intTextRow, intPageRow, intArrayRow, intTextColumnPage, intTextColumn, intPageColumn, intTextRowPage, intHeaderWidth, intHeaderHeight)

				' The page number shown comes from the printer's own page counter, not from the
				' loop indices.
				intPageNum = Printer.Page
				PrintFooter(intHeaderWidth, intPageNum, intPageCount)

				' A new page is started after every page except the last.
				If intPageCount > 1 And intPageNum <> intPageCount Then
					Printer.NewPage()
				End If
			Next intPageRow

		Next intPageColumn

		' EndDoc finishes the document, and GetAppPath is called again afterwards.
		Printer.EndDoc()
		GetAppPath()
        '-------------------------------------------------------------------------------------
Exit_PrintOut:
		' Erasing both arrays lets the next PrintArray size them from scratch with ReDim Preserve.
		Erase mstrNumeric
		Erase mstrTitle
		Exit Sub

Err_PrintOut:
        Call MsgWarning(70)
        Resume Exit_PrintOut
	End Sub

    ''' <summary>
    ''' Prints one space at the current position and returns the cursor to the origin, so
    ''' PrintHeader starts at (0, 0).
    ''' </summary>
    Private Sub PrintAvoidance()

        Printer.Print(" ")

        Printer.CurrentX = 0
        Printer.CurrentY = 0

    End Sub

End Module
End Namespace
