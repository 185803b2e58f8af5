' Shared helpers used by the calculation forms frmComp_1 and frmSing_1, with the global gintCycle
' choosing between them: cycles 1 and 2 act on frmComp_1 and cycle 3 on frmSing_1. A unit-system
' change flows from UnitChange into ComboBoxUnitChange, which positions every unit combo through
' GetComboBoxListIndex. LoadDetailResult grows the frmDResultInstance array and numbers each new
' result window with gintNextFormNo, while FindResultForm later matches open windows by the text
' after "#". GaugePercent drives a progress indicator through a start, step and finish call
' sequence, keeping the bar in mobjGauge between calls. The remaining routines toggle menu flags,
' launch other windows or programs, and reset model flags when the refrigerant, diameter or series
' changes.
Option Strict Off
Option Explicit On
Namespace SCREWW
Module basDelegation
	'*** Delegation of form module methods ***

    Private mobjGauge As ProgressBar
	'%L001A
	Public Function Log10(ByRef X As Double) As Double
		'*** Calculate denary logarithm ***
		
		'% Log10: Target variable at function invocation (Double)
		'%        result of calculation
		'% X    : Source variable at function invocation (Double)
		'%        numerical value for calculation
		
		Log10 = System.Math.Log(X) / System.Math.Log(10.0#)
	End Function
	''' <summary>
	''' Realigns every unit combo of the active calculation form with the current unit system by
	''' looking up each combo's unit text in the list for its quantity. Any gintCycle other than 1,
	''' 2 or 3 leaves the combos untouched.
	''' </summary>
	Public Sub ComboBoxUnitChange()
        '*** Change of ComboBox Unit character string ***
		
		Select Case gintCycle
            Case 1, 2
                frmComp_1.cboRT.SelectedIndex = GetComboBoxListIndex(UnitItem_Heat(), enmHeat)
                frmComp_1.cboKW.SelectedIndex = GetComboBoxListIndex(UnitItem_Power(), enmPower)
                frmComp_1.cboTc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmComp_1.cboPd.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)
                frmComp_1.cboTe.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmComp_1.cboPs.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)
                ' The superheat, subcooling and the two related combos all use the temperature
                ' list, so they follow the temperature unit.
                frmComp_1.cboSh.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp) '%A05N
                frmComp_1.cboSc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmComp_1.cboShm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmComp_1.cboScm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
            Case 3
                '*** Change of ComboBox Unit character string ***
                frmSing_1.cboRT.SelectedIndex = GetComboBoxListIndex(UnitItem_Heat(), enmHeat)
                frmSing_1.cboKW.SelectedIndex = GetComboBoxListIndex(UnitItem_Power(), enmPower)
                frmSing_1.cboTc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmSing_1.cboPd.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)
                frmSing_1.cboTe.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmSing_1.cboPs.SelectedIndex = GetComboBoxListIndex(UnitItem_Pres(), enmPres)
                frmSing_1.cboSh.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp) '%A05N
                frmSing_1.cboSc.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmSing_1.cboShm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
                frmSing_1.cboScm.SelectedIndex = GetComboBoxListIndex(UnitItem_Temp(), enmTemp)
        End Select
		
	End Sub
	''' <summary>
	''' The flag is handed back through ByRef, so after the toggle the caller's variable reads "Y"
	''' when the menu is now checked and "N" when it is not.
	''' </summary>
	Public Sub EventmnuBeepClick(ByRef aobjMenu As ToolStripMenuItem, ByRef astrFlg As String)
		'*** Event on click of [Beep] menu ***
		
		'% aobjMenu: Menu control on click object
		'% astrFlg : Flag for setting menu
		
		aobjMenu.Checked = Not aobjMenu.Checked
		' Defaulting to "N" first means only a checked menu can produce "Y".
		astrFlg = "N"
        If aobjMenu.Checked = True Then astrFlg = "Y"
		
	End Sub
	''' <summary>
	''' Compares up to ten characters after the first "#" in each open form's title with the same
	''' slice of the active form's result label, then restores, activates and centres the first
	''' match. Example: a label of "# 3" and a title ending in "# 3" both yield " 3". Without a "#",
	''' InStr returns 0 and the slice starts at the first character.
	''' </summary>
	Public Sub FindResultForm()
        '*** Find result form that is already opened ***

        Dim intRow As Short '%A03N

        Cursor.Current = Cursors.WaitCursor

        '*** Screen locate form when form that has same heading is open ***
        For intRow = 1 To My.Application.OpenForms.Count - 1
            Select Case gintCycle '%A06N
                Case 1, 2 '%A06N
                    If Mid(My.Application.OpenForms(intRow).Text, InStr(My.Application.OpenForms(intRow).Text, "#") + 1, 10) = Mid(frmComp_1._lblResult_1.Text, InStr(frmComp_1._lblResult_1.Text, "#") + 1, 10) Then '%A06N
                        My.Application.OpenForms(intRow).Activate()
                        My.Application.OpenForms(intRow).WindowState = FormWindowState.Normal
                        Call FormCenter(My.Application.OpenForms(intRow))
                        Exit For
                    End If '%A06N
                Case 3 '%A06N
                    If Mid(My.Application.OpenForms(intRow).Text, InStr(My.Application.OpenForms(intRow).Text, "#") + 1, 10) = Mid(frmSing_1._lblResult_1.Text, InStr(frmSing_1._lblResult_1.Text, "#") + 1, 10) Then '%A06N
                        My.Application.OpenForms(intRow).Activate()
                        My.Application.OpenForms(intRow).WindowState = FormWindowState.Normal
                        Call FormCenter(My.Application.OpenForms(intRow))
                        Exit For
                    End If '%A06N
            End Select
            '%A05D 2003-10-22 END
        Next intRow

        ' The wait cursor set before the loop is restored whether or not a match was found.
        Cursor.Current = Cursors.Default

    End Sub
	''' <summary>
	''' Opens the start form only long enough to copy its font attributes and fore colour into the
	''' shared globals, then closes it again.
	''' </summary>
	Public Sub InitializeFont()
		'*** Initialize Fontdata GLOBAL VARIABLE ***
		
        My.Forms.CalroLio_SCREWW_frmStart.Show()
		With My.Forms.CalroLio_SCREWW_frmStart
			CalroLio.Common.basGlobal.gstrFontDataName = .Font.Name
			CalroLio.Common.basGlobal.gsngFontDataSize = .Font.SizeInPoints
			CalroLio.Common.basGlobal.gblnFontDataBold = .Font.Bold
			CalroLio.Common.basGlobal.gblnFontDataItalic = .Font.Italic
			CalroLio.Common.basGlobal.gblnFontDataStrikethru = .Font.Strikeout
			CalroLio.Common.basGlobal.gblnFontDataUnderline = .Font.Underline
			' The colour is stored as an OLE colour value, not as a Color structure.
			CalroLio.Common.basGlobal.glngFontDataForeColor = ColorTranslator.ToOle(.ForeColor)
		End With
        My.Forms.CalroLio_SCREWW_frmStart.Close()
		
	End Sub
	''' <summary>
	''' Called once a result exists, so printing becomes available on frmComp_1.
	''' </summary>
	Public Sub frmCompPrintTrue()
		'*** Enable print button and menu ***
		
		frmComp_1.cmdPrint.Enabled = True
		frmComp_1.mnuPrint.Enabled = True
	End Sub
	Public Sub frmSingPrintTrue()
		'*** Enable print button and menu ***
		
		frmSing_1.cmdPrint.Enabled = True
		frmSing_1.mnuPrint.Enabled = True
	End Sub
	''' <summary>
	''' Call with 0 to open the indicator and reset the counter, with 1 to advance, and with 2 to
	''' advance once more and close it. A call other than 0 needs an earlier 0 call, because only
	''' that sets mobjGauge.
	''' </summary>
	Public Sub GaugePercent(ByRef aintFlgState As Short)
		'*** Ratio calculation ***
		
		Static intPoint As Short
		Dim intValue As Short
		Dim objIndicator As CalroLio.Common.frmIndicator
		
		If aintFlgState = 0 Then
			intPoint = 0
            objIndicator = My.Forms.frmIndicator
			objIndicator.Show()
			objIndicator.Refresh()
			mobjGauge = objIndicator.pgbIndicator
			objIndicator = Nothing
		End If
		
		' Each call, including the start and finish calls, advances by 22.
		intPoint = intPoint + 22
		intValue = intPoint
		' Example: the fifteenth call brings intPoint to 330, so the bar is shown at 99 instead.
		If intValue >= 330 Then intValue = 99
		mobjGauge.Value = intValue
		' Lets the indicator repaint while the caller keeps the UI thread busy.
		Application.DoEvents()
		
        If aintFlgState = 2 Then
            mobjGauge = Nothing
            My.Forms.frmIndicator.Close()
            'UPGRADE_NOTE: オブジェクト frmIndicator をクリーンアップです。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。
            My.Forms.frmIndicator = Nothing
        End If

	End Sub
	''' <summary>
	''' Returns the zero-based position of astrObj within the entry list selected by aintObj. Entry
	''' 0 of each list holds the entry count and entries 1 onward hold the items, so the result is
	''' the number of entries passed before the match. Example: with astrObj equal to entry 2, the
	''' first pass adds 1 and the second exits, returning 1. Without a match the result equals the
	''' entry count.
	''' </summary>
	Public Function GetComboBoxListIndex(ByVal astrObj As String, ByRef aintObj As Short) As Short
		'*** Retrieve Index in ComboBox ***
		'% aintObj : GetComboBoxListIndex
		
		Dim intCount As Short
		Dim intMax As Short

		Dim strList As String
		
		'%A03 RefComboBox â“ü âÒê‹îªíËílí«â¡
		strList = ""
		GetComboBoxListIndex = 0
		Select Case aintObj
			
			Case enmRef
				strList = EntryRef(0)
			Case enmSh
				strList = EntryShortcut(0)
            Case enmTemp
                CalroLio.Common.basUnit.UnitEntry_Temp(0, strList)
            Case enmPres
                CalroLio.Common.basUnit.UnitEntry_Pres(0, strList)
			Case enmHeat
                CalroLio.Common.basUnit.UnitEntry_Heat(0, strList)
			Case enmPower
				UnitEntry_Power(0, strList)
			Case enmSpecificHeat
                CalroLio.Common.basUnit.UnitEntry_SpecificHeat(0, strList)
			Case enmDensity
                CalroLio.Common.basUnit.UnitEntry_Density(0, strList)
		End Select
		' Relies on Option Strict Off to convert the count text held in entry 0 into a number.
		intMax = strList
		
        For intCount = 1 To intMax
            Select Case aintObj
                Case enmRef
                    strList = EntryRef(intCount)
                Case enmSh
                    strList = EntryShortcut(intCount)
                Case enmTemp
                    CalroLio.Common.basUnit.UnitEntry_Temp(intCount, strList)
                Case enmPres
                    CalroLio.Common.basUnit.UnitEntry_Pres(intCount, strList)
                Case enmHeat
                    CalroLio.Common.basUnit.UnitEntry_Heat(intCount, strList)
                Case enmPower
                    UnitEntry_Power(intCount, strList)
                Case enmSpecificHeat
                    CalroLio.Common.basUnit.UnitEntry_SpecificHeat(intCount, strList)
                Case enmDensity
                    CalroLio.Common.basUnit.UnitEntry_Density(intCount, strList) '%P80
            End Select
            '%A03 END
            If strList = astrObj Then Exit For
            GetComboBoxListIndex = GetComboBoxListIndex + 1
        Next intCount
				
    End Function
	''' <summary>
	''' Adds one result window while keeping those already open. Existing instances are copied
	''' aside, the array is re-dimensioned one slot larger, the new form goes into the last slot,
	''' and the old forms are copied back. Example: with a count of 2, slots 0 and 1 are restored,
	''' slot 2 receives the new form, and the count becomes 3.
	''' </summary>
	Public Sub LoadDetailResult() '%A01n SUB START
		
		Dim strUntText As String
		Dim strFormNo As String
		Dim ctlDResults() As frmDResult
        Dim icntDetail As Integer
		
		'*** When After at second time +1 count +1 form add ***
		strUntText = ""
		
        ' On the first call one spare slot is created so the copy-back loop below has an element
        ' to visit.
        If MFrmDResultCount = 0 Then
            ReDim ctlDResults(MFrmDResultCount)
        Else
            ReDim ctlDResults(MFrmDResultCount - 1)
        End If
		
		'*** Array and store in temporary variables ***
        If Not frmDResultInstance Is Nothing Then '%A02
            'UPGRADE_ISSUE: Control '配列 frmDResults' の既定のプロパティが辿れなかったり、 それを含むクラスに Shared レベルで登録した場合に、コードが失敗したりする場合があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。 
            For icntDetail = 0 To frmDResultInstance.Length - 1
                ctlDResults(icntDetail) = frmDResultInstance(icntDetail)
            Next
        End If

        ' ReDim without Preserve discards the old references, which is why they were copied into
        ' ctlDResults first.
        ReDim frmDResultInstance(MFrmDResultCount)
		'UPGRADE_NOTE: オブジェクト frmDResults() をクリーンアップです。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。
		'UPGRADE_NOTE: オブジェクト frmDResults(MFrmDResultCount) をクリーンアップです。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' をクリックしてください。 
        frmDResultInstance(MFrmDResultCount) = New frmDResult

        '%A03 ‘ÎüÆ°À°¥ÊÞÅ“™ÌßÚ°
        For icntDetail = 0 To ctlDResults.Length - 1
            ' On the first call ctlDResults(0) holds Nothing; skipping the copy keeps the new form
            ' just placed in slot 0.
            If MFrmDResultCount <> 0 Then
                frmDResultInstance(icntDetail) = ctlDResults(icntDetail)
            End If
        Next
		
		' Increases on every call here, so each window gets a fresh number.
		gintNextFormNo = gintNextFormNo + 1
		' This "# n" text is written to both the caption and the result label, and FindResultForm
		' matches the two later.
		strFormNo = "# " & CStr(gintNextFormNo)
		
        Select Case gintCycle
            Case 1
                ' The caption prefix is a WordCaption entry chosen by cycle.
                strUntText = WordCaption(88)
            Case 2
                strUntText = WordCaption(89)
            Case 3
                strUntText = WordCaption(87)
        End Select

        frmDResultInstance(MFrmDResultCount).Text = strUntText & strFormNo

		Select Case gintCycle
            Case 1, 2
                frmComp_1._lblResult_1.Enabled = True '%A16
                frmComp_1._lblResult_1.Text = strFormNo
            Case 3
                frmSing_1._lblResult_1.Enabled = True '%A16
                frmSing_1._lblResult_1.Text = strFormNo
        End Select

        Select Case gintCycle
            Case 1, 2
                ' Cascades windows by form number. Example: a parent form 800 wide and 600 high
                ' with form number 3 places the window 30 right and 45 down from the parent's
                ' corner.
                frmDResultInstance(MFrmDResultCount).Left = frmComp_1.Left + (frmComp_1.Width \ 80) * gintNextFormNo
                frmDResultInstance(MFrmDResultCount).Top = frmComp_1.Top + (frmComp_1.Height \ 40) * gintNextFormNo
            Case 3
                frmDResultInstance(MFrmDResultCount).Left = frmSing_1.Left + (frmSing_1.Width \ 80) * gintNextFormNo
                frmDResultInstance(MFrmDResultCount).Top = frmSing_1.Top + (frmSing_1.Height \ 40) * gintNextFormNo
        End Select

        frmDResultInstance(MFrmDResultCount).Show()

        ' Counted only after the form is shown, so the next call sizes its arrays to include this
        ' window.
        MFrmDResultCount = MFrmDResultCount + 1

    End Sub
	''' <summary>
	''' Opens the reciprocating window with a wait cursor; any error restores the cursor and shows
	''' warning 62.
	''' </summary>
	Public Sub Recipro()
        '*** When click in in the form screen ***
		
		On Error GoTo ErrorHandle
		
        Cursor.Current = Cursors.WaitCursor

        '% ‰Šú‰»ƒ‹[ƒ`ƒ“Às
        RecipW.frmRecipW.Show()

        Cursor.Current = Cursors.Default

        Exit Sub

ErrorHandle: 
		
        Cursor.Current = Cursors.Default
		
		Call MsgWarning(62)
		
        Exit Sub '// [às˜g‚ªŠÖ”ˆµ‚¢‚Ì‚Æ]

    End Sub
    Public Sub ScrollA()
        '*** When click in in the form screen ***

        On Error GoTo ErrorHandle

        Cursor.Current = Cursors.WaitCursor

        ' Receives the process ID that Shell returns.
        Dim ret(0) As Object

        '/// cÔ‘®—Ê•âˆŠù‚Ì•ûŒü©“®Ä°àÊß
        ret(0) = Shell("Scrollw.exe", AppWinStyle.NormalFocus, False)
        End

' Reached only when Shell raises an error; the cursor is reset and warning 62 shown.
ErrorHandle:

        Cursor.Current = Cursors.Default

        Call MsgWarning(62)

        Exit Sub

    End Sub
	''' <summary>
	''' Toggles the menu's check mark and returns its new state, True when now checked.
	''' </summary>
	Public Function StopOilInjection(ByRef aobjMnu As ToolStripMenuItem) As Boolean
		'*** oili“üÌßŒÀce‹ê¯?¼Ì¾³ ***
		
		aobjMnu.Checked = Not aobjMnu.Checked
		StopOilInjection = False
		'%A08 ‘’èV—Ìß°²İ·µ°À³İÀÌØ‚ğÈŒ³ØíÂ°¶¬
		If aobjMnu.Checked = True Then StopOilInjection = True
		
	End Function
    ''' <summary>
    ''' Maps indexes 0, 1 and 2 to the unit systems SI, GI and FI. Any other index keeps the
    ''' previous system but still refreshes the combos.
    ''' </summary>
    Public Sub UnitChange(ByRef Index As Short)
        '*** Change of Unit character string ***

        '% Index: UnitChange

        Select Case Index
            ' SI unit
            Case 0
                gstrUnitSystem = "SI"
            ' GI unit
            Case 1
                gstrUnitSystem = "GI"
            ' FI unit
            Case 2
                gstrUnitSystem = "FI"
        End Select

        '*** Change of ComboBox Unit character string ***
        Call ComboBoxUnitChange()

    End Sub
	''' <summary>
	''' Walks OpenForms from the end, because each Close removes an entry and would shift the
	''' indexes still ahead in an upward loop.
	''' </summary>
	Public Sub UnloadForm()
        '*** UnLoad All Form ***
		
		Dim intCount As Short
		
        'Form16’è‹`‚Ì|ƒƒ“ƒ_ƒŠƒ“ƒO‚É–â‘è
        For intCount = My.Application.OpenForms.Count - 1 To 0 Step -1
            My.Application.OpenForms(intCount).Close()
        Next
		
    End Sub
	''' <summary>
	''' Resets model flags when the refrigerant or diameter differs from the remembered values.
	''' Switching away from ammonia resets the four flags to "O"; switching to ammonia does not;
	''' either switch sets blnTypeD. When gblnFlgRetrieve is True, each handled change shows the
	''' frmMHSini dialog once.
	''' </summary>
	Public Sub Set10S11SMotor(ByRef astrDiamMemo As String, ByRef astrRefMemo As String)
        '*** 10S/11S ³İÀO”µÄÝÀ002„([Å³Ù)“® ***

        '%10S/11S‚Ìê‡Aî•ñƒZƒbƒg‚ªO”„ˆÛ‘¶‚·‚é 2008.2.25

        Dim blnTypeD As Boolean

        blnTypeD = False

        'UPGRADE_WARNING: ˜_—ÌÛÑ—í‚Í‘¶İ‚µ‚Ü‚¹‚ñBð‚É•ÏŠ·‚µ‚Ä‚­‚¾‚³‚¢BÛ°¶¬µ°À»Îß°À 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' ‚ğƒNƒŠƒbƒN‚µ‚Ä‚­‚¾‚³‚¢BBCT03015
        Select Case gstrRef                  '%A08D ‘ÎÛ‚SG‚ÌÛ°¶¬ª¯Ä¶° RefType‚Í‚SD
            ' The refrigerant comparisons are exact, case-sensitive string matches.
            Case "AMMONIA"
                'UPGRADE_WARNING: ˜_—ÌÛÑ—í‚Í‘¶İ‚µ‚Ü‚¹‚ñBð‚É•ÏŠ·‚µ‚Ä‚­‚¾‚³‚¢BÛ°¶¬µ°À»Îß°À 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' ‚ğƒNƒŠƒbƒN‚µ‚Ä‚­‚¾‚³‚¢BBCT03015
                Select Case astrRefMemo     '%A08D RefType‚Í‚SD
                    Case "AMMONIA"       '%A08D 
                        '%A08 Teªƒ`Ú°Ò‚ÌÛÑ¶Ì×ÛÙ‚Ìî•ñ‚Í‚·‚×‚ÄÙÁª¯ÄŞ‚ğƒZƒbƒg‚·‚é
                    Case Else
                        gstrFlgType = "O" '%A03D ÀŞÌ§²Ø‚ğOEy0z‚É(Ø¯ÌŞÀ“úŽž‚ÌƒŠƒZƒbƒg‚É‘Î‚·‚é‘ÎŽôˆ—)
                        gstrFlgMotor = "O" '%A03D ‹P“xÌŞÀ‚ğOEy0z‚É
                        gstrFlgJacket = "O" '%A03D Õ¹¯¼ÏÚİ“ü‚ğOEy0z‚É
                        gstrFlgFreq = "O" '%A03D Œinupz‚ğOEy0z‚É(æ’èss)
                        If CalroLio.Common.basGlobal.gblnFlgRetrieve = True Then '/// wÅ¾Ù½ÄÊŞ°À‚©‚çÌÚ²Ù‚µ‚Ä‚¢‚é‚©
                            gblnfrmMHSini = False
                            '//// 2010.1.27 vÎß°À’Ç‰Á
                            Dim frmMHS As New frmMHSini
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is disposed explicitly.
                            frmMHS.ShowDialog()
                            frmMHS.Dispose()
                        End If
                        blnTypeD = True '%D91 
                End Select
            Case Else
                'UPGRADE_WARNING: ˜_—ÌÛÑ—í‚Í‘¶İ‚µ‚Ü‚¹‚ñBð‚É•ÏŠ·‚µ‚Ä‚­‚¾‚³‚¢BÛ°¶¬µ°À»Îß°À 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' ‚ğƒNƒŠƒbƒN‚µ‚Ä‚­‚¾‚³‚¢BBCT03015
                Select Case astrRefMemo
                    Case "AMMONIA"
                        '%A08D ‰hñOƒ`Ú°Ò‚Ìî•ñ‚Í‚·‚×‚ÄÙÁª¯ÄŞ‚ğƒZƒbƒg‚·‚é
                        If CalroLio.Common.basGlobal.gblnFlgRetrieve = True Then '%A46 'wÅ¾Ù½ÄÊŞ°À‚©‚çÌÚ²Ù‚µ‚Ä‚¢‚é‚©
                            gblnfrmMHSini = False
                            '//// 2010.1.27 vÎß°À’Ç‰Á
                            Dim frmMHS As New frmMHSini
                            frmMHS.ShowDialog()
                            frmMHS.Dispose()
                        End If
                        blnTypeD = True
                    Case Else
                        '%A08 ‰hñOƒ`Ú°Ò‚ÌÛÑ¶Ì×ÛÙ‚Ìî•ñ‚Í‚·‚×‚ÄÙÁª¯ÄŞ‚ğƒZƒbƒg‚·‚é
                End Select
        End Select

        ' blnTypeD stops a diameter change from repeating a reset and dialog already handled by a
        ' refrigerant switch. Example: the current refrigerant is ammonia and the remembered one
        ' is not, so the flags are reset above and this block is skipped even if the diameter also
        ' changed.
        If gstrDiam <> astrDiamMemo And blnTypeD = False Then '%D66
            gstrFlgType = "O"           '%A03D ÀŞÌ§²Ø‚ğOEy0z‚É(Ø¯ÌŞÀ“úŽž‚ÌƒŠƒZƒbƒg‚É‘Î‚·‚é‘ÎŽôˆ—)
            gstrFlgMotor = "O"          '%A03D ‹P“xÌŞÀ‚ğOEy0z‚É
            gstrFlgJacket = "O"         '%A03D Õ¹¯¼ÏÚİ“ü‚ğOEy0z‚É
            gstrFlgFreq = "O"
            If CalroLio.Common.basGlobal.gblnFlgRetrieve = True Then
                gblnfrmMHSini = False
                '//// 2010.1.27 vÎß°À’Ç‰Á
                Dim frmMHS As New frmMHSini
                frmMHS.ShowDialog()
                frmMHS.Dispose()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies only to the 10S/11S series. Flag "O" unlocks the speed combo; flags "H" and "F" lock
    ''' it to the fixed speed for frequency "5" (2950) or "6" (3550). Any other frequency keeps the
    ''' previous gdblRpmInputH. Other flag values leave the combo as it is, and any other series
    ''' always unlocks it.
    ''' </summary>
    Public Sub Set10S11SSpeed(ByRef aobjcboRpm As ComboBox)
        '*** Œ¾°ÊßËŞ ***
        '%ª¯Ä¶°Ø¼Ş®İ
        '˜_—ÌÛÑ—í‚Í‘¶İ‚µ‚Ü‚¹‚ñBð‚É•ÏŠ·‚µ‚Ä‚­‚¾‚³‚¢BÛ°¶¬µ°À»Îß°À 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm' ‚ğƒNƒŠƒbƒN‚µ‚Ä‚­‚¾‚³‚¢BBCT03015

        '//10S/11S„ ³İÀÀŞÌ§²Ø?¼Ì¾³
        If gstrSeri = "10S/11S" Then
            '//¼ÎÜ­°•Ï®İØ‚è‘Ö‚¦Ä¶°‚Ìè¨ÏøégíÊŞ±ê‹ì“®ÌT¯Ìßº°ÌÏøégí
            Select Case gstrFlgType
                Case "O"
                    If aobjcboRpm.Enabled = False Then
                        aobjcboRpm.Enabled = True
                    End If
                Case "H", "F"
                    '//¼ÞÀ¯½ÒÀ(¼ÞH)
                    Select Case gstrFlgFreq
                        Case "5" '%A05 ”–²Ù°(›Â½2950)
                            gdblRpmInputH = 2950 '%A05 ”–²Ù°
                        Case "6" '%A05 ”–²Ù°(›Â½3550)
                            gdblRpmInputH = 3550 '%A05 ”–²Ù°
                    End Select
                    '' 2007.11.09 ÔÎºÒ|ê‹î–²Ù°¸Úİª¯Ä¶°”ñ“®ìv±İÂİÎß°À(062)ğÂ°
                    With aobjcboRpm
                        ' The Double converts implicitly to text, so the combo shows, for example,
                        ' "2950".
                        .Text = gdblRpmInputH
                        .Enabled = False
                    End With
            End Select
        Else
            If aobjcboRpm.Enabled = False Then
                aobjcboRpm.Enabled = True
            End If
        End If
    End Sub
End Module
End Namespace
