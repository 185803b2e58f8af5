' Edits the random-access file RecipW.dat, which holds 400-byte records and is read and written
' through the shared Manual record. Record 1 holds three settings, and records 2 onward each hold
' a titled text entry with three check flags. Load reads record 1 into the PerformanceNum,
' flgEditionIndi and flgCalc fields, lays out the form from the digits of gintInitFile, and fills
' the title combo from the entry records. The option-button handlers keep those fields current,
' and btnFile_Click writes them back to record 1. The browse, add, modify and delete handlers copy
' entries between Manual and the controls, opening and closing the file around each step, while
' mCount tracks the record count including record 1.
Namespace RecipW
Partial Friend Class frmIniFile
    ''' <summary>
    ''' Index 0 to 4 of the checked _optPerf button; it is saved as Manual.Resin of record 1.
    ''' </summary>
    Dim PerformanceNum As Short
    ''' <summary>
    ''' Set by the _optIndi buttons to True or False, which a Short stores as -1 or 0; it is saved
    ''' as Manual.Recom of record 1.
    ''' </summary>
    Dim flgEditionIndi As Short
    ''' <summary>
    ''' Set by the _optCalc buttons to -1 or 0 in the same way; it is saved as Manual.Resep of
    ''' record 1.
    ''' </summary>
    Dim flgCalc As Short
    ''' <summary>
    ''' Total record count including the settings record 1, so entries run from 2 to mCount; it
    ''' stays 0 when Load does not count the file (first digit 2).
    ''' </summary>
    Dim mCount As Short
    ''' <summary>
    ''' Finds the entry whose trimmed title equals the combo text by reading records in order, then
    ''' shows it; an empty combo text does nothing.
    ''' </summary>
    Private Sub btnDisp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDisp.Click
        Dim TitlStr As String
        Dim FilePortNum As Short
        Dim RecNum As Short

        If cboTitl.Text = "" Then
            Exit Sub
        End If
        Call frmOpenFile(FilePortNum)

        ' Linear search starting at 2 skips the settings record; for example, with mCount 5 and
        ' the title on record 3, the loop exits with RecNum 3 and Manual holding record 3.
        For RecNum = 2 To mCount
            FileGet(FilePortNum, Manual, RecNum)
            TitlStr = Trim(Manual.Titl)
            If Trim(cboTitl.Text) = TitlStr Then
                Exit For
            End If
        Next RecNum
        ' FileClose with no argument closes every open file, not only FilePortNum.
        FileClose()
        Call frmManuDisp(RecNum)
    End Sub

    ''' <summary>
    ''' Button 0 saves the three settings into record 1 and closes the form; button 1 closes without
    ''' saving.
    ''' </summary>
    Private Sub btnFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnFile_0.Click, _btnFile_1.Click
        Dim Index As Short = 0
        Dim FilePortNum As Short

        If eventSender Is _btnFile_0 Then
            Index = 0
        ElseIf eventSender Is _btnFile_1 Then
            Index = 1
        End If

        Select Case Index
            Case 0
                ' Only these three fields are set, so the other fields written to record 1 are
                ' whatever Manual last held.
                Manual.Resin = PerformanceNum
                Manual.Recom = flgEditionIndi
                Manual.Resep = flgCalc

                Call frmOpenFile(FilePortNum)
                FilePut(FilePortNum, Manual, 1)
                FileClose()

                Close()
            Case 1
                Close()
        End Select

        ' These lines run after Close() returns, because Close does not leave the handler.
        chkResin.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkRecom.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkReSep.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Button 0 appends a new entry, button 1 rewrites the current entry, and button 2 deletes it
    ''' by rebuilding the file; each case returns without effect on record 1.
    ''' </summary>
    Private Sub btnManu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _btnManu_0.Click, _btnManu_1.Click, _btnManu_2.Click
        Dim Index As Short = 0
        Dim FilePortNum As Short
        Dim NowPageNum As Short
        Dim RecNum As Short
        Dim NewFilePortNum As Short
        Dim OldTitl As String

        If eventSender Is _btnManu_0 Then
            Index = 0
        ElseIf eventSender Is _btnManu_1 Then
            Index = 1
        ElseIf eventSender Is _btnManu_2 Then
            Index = 2
        End If

        NowPageNum = 0
        Select Case Index
            Case 0 '設定の場合
                ' The new entry goes one past the last record; with a total of 5 it is written as
                ' record 6, and mCount becomes 6.
                NowPageNum = Val(lblTotalRec.Text) + 1
                ' FilePortNum is not yet open here; btnManu_Click_sManuPut opens and closes the
                ' file itself through frmOpenFile.
                Call btnManu_Click_sManuPut(FilePortNum, NowPageNum)
                mCount = mCount + 1
                lblNowRec.Text = CStr(mCount)
                lblTotalRec.Text = CStr(mCount)
                cboTitl.Items.Add(Manual.Titl)
            Case 1 '修正の場合
                NowPageNum = Val(lblNowRec.Text)
                ' Record 1 holds the settings, so entries below 2 are never rewritten as manual
                ' entries.
                If NowPageNum < 2 Then Exit Sub
                Call frmOpenFile(FilePortNum)
                FileGet(FilePortNum, Manual, NowPageNum)
                FileClose(FilePortNum)
                OldTitl = Trim(Manual.Titl)
                Call btnManu_Click_sManuPut(FilePortNum, NowPageNum)
                ' The list entry is found by the record's previous title, since a filtered list in
                ' mode 1 does not map record N to list index N - 2.
                For RecNum = 0 To cboTitl.Items.Count - 1
                    If Trim(CStr(cboTitl.Items(RecNum))) = OldTitl Then
                        cboTitl.Items.RemoveAt(RecNum)
                        cboTitl.Items.Insert(RecNum, Manual.Titl)
                        Exit For
                    End If
                Next RecNum
            ' Random files cannot shrink, so the data is copied into a fresh RecipW.dat that holds
            ' one fewer record; the next Load counts records from the file length, so this new
            ' length matters.
            Case 2 '削除の場合
                NowPageNum = Val(lblNowRec.Text)
                If NowPageNum < 2 Then Exit Sub
                Rename("RecipW.dat", "OldData.dat")
                NewFilePortNum = FreeFile()
                FileOpen(NewFilePortNum, "OldData.dat", OpenMode.Random, , , 400)
                FilePortNum = FreeFile()
                FileOpen(FilePortNum, "RecipW.dat", OpenMode.Random, , , 400)
                ' The deleted record is read first only so its title can be removed from the combo
                ' list.
                FileGet(NewFilePortNum, Manual, NowPageNum)
                For RecNum = 0 To cboTitl.Items.Count - 1
                    If Trim(CStr(cboTitl.Items(RecNum))) = Trim(Manual.Titl) Then
                        cboTitl.Items.RemoveAt(RecNum)
                        Exit For
                    End If
                Next RecNum
                ' For example, with mCount 6 and record 3 deleted, records 1 and 2 are copied to
                ' the same positions, and this loop and the next one move 4, 5 and 6 down to 3, 4
                ' and 5.
                For RecNum = 1 To NowPageNum - 1
                    FileGet(NewFilePortNum, Manual, RecNum)
                    cboTitl.Text = Manual.Titl
                    FilePut(FilePortNum, Manual, RecNum)
                Next RecNum
                ' Each later record moves down by one; if the deleted record was the last one,
                ' this loop does not run.
                For RecNum = NowPageNum + 1 To mCount
                    FileGet(NewFilePortNum, Manual, RecNum)
                    cboTitl.Text = Manual.Titl
                    FilePut(FilePortNum, Manual, RecNum - 1)
                Next RecNum
                mCount = mCount - 1

                FileClose()
                ' OldData.dat is deleted only after FileClose has released both files.
                Kill("OldData.dat")

                lblTotalRec.Text = Str(mCount)

                ' Manual still holds the last record copied, which is the new last record, so
                ' writing it at mCount puts the same data back and leaves the form showing it.
                Call frmOpenFile(FilePortNum)
                FilePut(FilePortNum, Manual, mCount)
                FileClose(FilePortNum)

                Call frmManuDisp(mCount)
        End Select
    End Sub

    ''' <summary>
    ''' Button 0 steps back and button 1 steps forward one record, reading the target record into
    ''' Manual and showing it.
    ''' </summary>
    Private Sub cndPosi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cndPosi_0.Click, _cndPosi_1.Click
        Dim Index As Short = 0
        Dim FilePortNum As Short
        Dim NowPageNum As Short

        If eventSender Is _cndPosi_0 Then
            Index = 0
        ElseIf eventSender Is _cndPosi_1 Then
            Index = 1
        End If

        Select Case Index
            Case 0 'Pre
                ' Stepping back stops before record 1, the settings record; from record 2 the
                ' target would be 1, so the handler returns, with a message only when
                ' gblnFlgRetrieve is set.
                NowPageNum = Val(lblNowRec.Text) - 1
                If NowPageNum < 2 Then
                    If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
                        MsgBox("ありません", , "RECIPW")
                    End If
                    Exit Sub
                End If
            Case 1 'Next
                ' Stepping forward stops at mCount; in mode 2, where mCount stays 0, every step
                ' forward is refused.
                NowPageNum = Val(lblNowRec.Text) + 1
                If NowPageNum > mCount Then
                    If CalroLio.Common.basGlobal.gblnFlgRetrieve Then
                        MsgBox("ありません", , "RECIPW")
                    End If
                    Exit Sub
                End If
        End Select

        Call frmOpenFile(FilePortNum)
        FileGet(FilePortNum, Manual, NowPageNum)
        FileClose()

        Call frmManuDisp(NowPageNum)
    End Sub

    ''' <summary>
    ''' Load order matters: the layout and fonts are set first, record 1 then supplies the settings,
    ''' and the combo is filled last while the file is still open.
    ''' </summary>
    Private Sub frmIniFile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim FilePortNum As Short
        Dim intCor2 As Short
        Dim flgOpt As Short
        Dim i As Short
        Dim strTitl As String = String.Empty

        Cursor.Current = Cursors.WaitCursor
        ' Any runtime error jumps to Load_error, where End terminates the whole program.
        On Error GoTo Load_error

        Call frmIniFile_Load_sFrmVisiSetting(FilePortNum, strTitl, intCor2, flgOpt, i)
        Call frmFontSetting()
        Call CalroLio.Common.basCommon.ChangeFontStyle(Me)

        Call frmOpenFile(FilePortNum)

        ' Record 1 always holds the settings, read from the Resin, Recom and Resep fields.
        FileGet(FilePortNum, Manual, 1)

        PerformanceNum = Manual.Resin
        flgEditionIndi = Manual.Recom
        flgCalc = Manual.Resep

        ' Checking a button fires optPerf_CheckedChanged, which writes the same index back to
        ' PerformanceNum; values outside 0 to 4 leave every button as it is.
        If PerformanceNum = 0 Then
            _optPerf_0.Checked = True
        ElseIf PerformanceNum = 1 Then
            _optPerf_1.Checked = True
        ElseIf PerformanceNum = 2 Then
            _optPerf_2.Checked = True
        ElseIf PerformanceNum = 3 Then
            _optPerf_3.Checked = True
        ElseIf PerformanceNum = 4 Then
            _optPerf_4.Checked = True
        End If

        Call frmIniFile_Load_sEdiBtnSetting(FilePortNum, strTitl, intCor2, flgOpt, i)

        Call frmIniFile_Load_sCalcBtnSetting(FilePortNum, strTitl, intCor2, flgOpt, i)

        ' The first digit of gintInitFile picks the list: 2 lists nothing and leaves mCount 0, 1
        ' lists filtered titles, and 3 lists every title.
        cboTitl.Items.Clear()
        Select Case Mid(CStr(gintInitFile), 1, 1)
            Case 2
            Case 1, 3
                ' The record count comes from the file length; a 2000-byte file gives 5 records,
                ' the settings record plus four entries.
                mCount = CShort(LOF(FilePortNum) / 400)
                For i = 2 To mCount
                    FileGet(FilePortNum, Manual, i)
                    ' In mode 1 the second digit picks the flag that must equal 1
                    ' (CheckState.Checked): 1 tests Recom, 2 tests Resep, and 3 tests Resin. For
                    ' example, gintInitFile 12 lists only entries whose Resep is 1.
                    If Mid(CStr(gintInitFile), 1, 1) = 1 Then
                        Select Case Mid(CStr(gintInitFile), 2, 1)
                            Case 1
                                If Manual.Recom = 1 Then cboTitl.Items.Add(Manual.Titl)
                            Case 2
                                If Manual.Resep = 1 Then cboTitl.Items.Add(Manual.Titl)
                            Case 3
                                If Manual.Resin = 1 Then cboTitl.Items.Add(Manual.Titl)
                        End Select
                    Else
                        cboTitl.Items.Add(Manual.Titl)
                    End If
                Next i

                ' The total shows every record, even in mode 1 where the combo may list fewer
                ' titles, so combo positions do not map to record numbers.
                lblTotalRec.Text = CStr(mCount)
                lblNowRec.Text = CStr(1)
        End Select

        FileClose(FilePortNum)
        Call modPictCenter(Me)
        Cursor.Current = Cursors.Default

        Exit Sub
Load_error:
        End
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies the form font, then each control's font. Each control passes through a Control
    ''' variable and is assigned back, so the field receives whatever reference
    ''' modCtrlFontNameSizeChange leaves in objControl.
    ''' </summary>
    Private Sub frmFontSetting()
        Dim objControl As System.Windows.Forms.Control

        Call modFrmFontNameSizeChange(Me)
        objControl = Me.lblTitl
        Call modCtrlFontNameSizeChange(objControl)
        Me.lblTitl = objControl
        objControl = Me.cboTitl
        Call modCtrlFontNameSizeChange(objControl)
        Me.cboTitl = objControl
        objControl = Me.btnDisp
        Call modCtrlFontNameSizeChange(objControl)
        Me.btnDisp = objControl
        objControl = Me.txtManu
        Call modCtrlFontNameSizeChange(objControl)
        Me.txtManu = objControl
        objControl = Me.frmEdit
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmEdit = objControl
        objControl = Me._optIndi_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optIndi_0 = objControl
        objControl = Me._optIndi_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optIndi_1 = objControl
        objControl = Me.frmCalc
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmCalc = objControl
        objControl = Me._optCalc_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optCalc_0 = objControl
        objControl = Me._optCalc_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optCalc_1 = objControl
        objControl = Me._btnFile_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnFile_0 = objControl
        objControl = Me._btnFile_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnFile_1 = objControl
        objControl = Me.frmUser
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmUser = objControl
        objControl = Me._optPerf_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_0 = objControl
        objControl = Me._optPerf_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_1 = objControl
        objControl = Me._optPerf_2
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_2 = objControl
        objControl = Me._optPerf_3
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_3 = objControl
        objControl = Me._optPerf_4
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_4 = objControl
        objControl = Me.frmManu
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmManu = objControl
        objControl = Me.chkResin
        Call modCtrlFontNameSizeChange(objControl)
        Me.chkResin = objControl
        objControl = Me.chkRecom
        Call modCtrlFontNameSizeChange(objControl)
        Me.chkRecom = objControl
        objControl = Me.chkReSep
        Call modCtrlFontNameSizeChange(objControl)
        Me.chkReSep = objControl
        objControl = Me._optBorC_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optBorC_0 = objControl
        objControl = Me._optBorC_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optBorC_1 = objControl
        objControl = Me.lblRec
        Call modCtrlFontNameSizeChange(objControl)
        Me.lblRec = objControl
        objControl = Me.lblNowRec
        Call modCtrlFontNameSizeChange(objControl)
        Me.lblNowRec = objControl
        objControl = Me.lblS
        Call modCtrlFontNameSizeChange(objControl)
        Me.lblS = objControl
        objControl = Me.lblTotalRec
        Call modCtrlFontNameSizeChange(objControl)
        Me.lblTotalRec = objControl
        objControl = Me._cndPosi_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._cndPosi_0 = objControl
        objControl = Me._cndPosi_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._cndPosi_1 = objControl
        objControl = Me._btnManu_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnManu_0 = objControl
        objControl = Me._btnManu_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnManu_1 = objControl
        objControl = Me._btnManu_2
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnManu_2 = objControl
    End Sub

    ''' <summary>
    ''' Shows the entry now in Manual, without reading the file, so callers must load Manual first;
    ''' NowRec becomes the current record label.
    ''' </summary>
    Private Sub frmManuDisp(ByRef NowRec As Short)
        ' The stored flags map directly onto CheckState, where 0 is Unchecked and 1 is Checked.
        chkResin.CheckState = Manual.Resin
        chkRecom.CheckState = Manual.Recom
        chkReSep.CheckState = Manual.Resep
        txtManu.Text = Manual.Manu
        cboTitl.Text = Manual.Titl
        ' Str adds a leading space for positive numbers; Val parses it back when the handlers read
        ' lblNowRec.
        lblNowRec.Text = Str(NowRec)
    End Sub

    ''' <summary>
    ''' Clears the entry editor and checks _optBorC_1.
    ''' </summary>
    Private Sub frmManuInit()
        txtManu.Text = ""
        chkResin.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkRecom.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkReSep.CheckState = System.Windows.Forms.CheckState.Unchecked
        _optBorC_1.Checked = True
    End Sub


    ''' <summary>
    ''' Opens RecipW.dat in the current directory on the next free file number, in random mode with
    ''' 400-byte records, and returns the number through the ByRef argument; each caller must close
    ''' it.
    ''' </summary>
    Private Sub frmOpenFile(ByRef FilePortNum As Object)
        FilePortNum = FreeFile()
        ' Every record index used by the form is counted in 400-byte units, which matches the LOF
        ' / 400 count in Load.
        FileOpen(CInt(FilePortNum), "RecipW.dat", OpenMode.Random, , , 400)
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Only the button that becomes checked acts; the unchecked partner's event is ignored.
    ''' </summary>
    Private Sub optCalc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optCalc_0.CheckedChanged, _optCalc_1.CheckedChanged
        Dim Index As Short

        If eventSender.Checked Then
            Index = 0
            If eventSender Is _optCalc_0 Then
                Index = 0
            ElseIf eventSender Is _optCalc_1 Then
                Index = 1
            End If
            Select Case Index
                Case 0
                    ' Assigning True to a Short stores -1, which is the value sEdiBtnSetting and
                    ' sCalcBtnSetting compare against on the next load.
                    flgCalc = True
                Case 1
                    flgCalc = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works like optCalc_CheckedChanged but sets flgEditionIndi to -1 for button 0 and 0 for
    ''' button 1.
    ''' </summary>
    Private Sub optIndi_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optIndi_0.CheckedChanged, _optIndi_1.CheckedChanged
        Dim Index As Short

        If eventSender.Checked Then
            Index = 0
            If eventSender Is _optIndi_0 Then
                Index = 0
            ElseIf eventSender Is _optIndi_1 Then
                Index = 1
            End If
            Select Case Index
                Case 0
                    flgEditionIndi = True
                Case 1
                    flgEditionIndi = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stores the 0 to 4 index of the newly checked button; it reaches the file only when
    ''' btnFile_Click button 0 saves record 1.
    ''' </summary>
    Private Sub optPerf_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optPerf_0.CheckedChanged, _optPerf_1.CheckedChanged, _optPerf_2.CheckedChanged, _optPerf_3.CheckedChanged, _optPerf_4.CheckedChanged
        Dim Index As Short

        If eventSender.Checked Then
            Index = 0
            If eventSender Is _optPerf_0 Then
                Index = 0
            ElseIf eventSender Is _optPerf_1 Then
                Index = 1
            ElseIf eventSender Is _optPerf_2 Then
                Index = 2
            ElseIf eventSender Is _optPerf_3 Then
                Index = 3
            ElseIf eventSender Is _optPerf_4 Then
                Index = 4
            End If
            PerformanceNum = Index
        End If
    End Sub

    Public Sub btnManu_Click_sManuPut(ByRef FilePortNum As Short, ByRef tmpRec As Short)
        ' Checked check boxes store 1 and unchecked ones 0; this 1 is what the mode 1 filter in
        ' Load tests for.
        Manual.Resin = chkResin.CheckState
        Manual.Recom = chkRecom.CheckState
        Manual.Resep = chkReSep.CheckState
        Manual.Opt = True
        ' The title is taken from the combo text, so a typed title becomes the entry's title.
        Manual.Titl = cboTitl.Text
        Manual.Manu = txtManu.Text

        ' The write goes straight to record tmpRec and may lengthen the file when tmpRec is one
        ' past the end, which is how the add case in btnManu_Click grows the record count.
        Call frmOpenFile(FilePortNum)
        FilePut(FilePortNum, Manual, tmpRec)
        FileClose(FilePortNum)

        lblNowRec.Text = CStr(tmpRec)
    End Sub

    ''' <summary>
    ''' Lays out the form from the digits of gintInitFile: a second digit of 0 gives the
    ''' settings-only layout, and otherwise the first digit picks between operation settings,
    ''' operation and manual settings, and the plain manual view.
    ''' </summary>
    Public Sub frmIniFile_Load_sFrmVisiSetting(ByRef FilePortNum As Short, ByRef strTitl As String, ByRef intCor2 As Short, ByRef flgOpt As Short, ByRef intCount As Short)
        Dim strInitMode As String
        ' Only this layout takes its captions and fonts from frmIniFile_Load_frmFontSetting and
        ' frmIniFile_Load_frmCaptionSetting, and only it sets fixed positions for the settings
        ' frames and buttons.
        If Mid(CStr(gintInitFile), 2, 1) = 0 Then
            'IniFile_GetパラメータがBRGを参照していない場合
            Call frmIniFile_Load_frmFontSetting(FilePortNum, strTitl, intCor2, flgOpt, intCount)
            Call frmIniFile_Load_frmCaptionSetting(FilePortNum, strTitl, intCor2, flgOpt, intCount)
            mnuFile.Visible = False
            lblTitl.Visible = False
            cboTitl.Visible = False
            btnDisp.Visible = False

            txtManu.Visible = False
            frmUser.Visible = True
            frmEdit.Visible = True
            frmCalc.Visible = True
            frmManu.Visible = False
            _btnFile_0.Visible = True
            _btnFile_1.Visible = True
            frmEdit.Top = 7
            frmCalc.Top = 59
            frmUser.Top = 7
            _btnFile_0.Top = 111
            _btnFile_1.Top = 131
            MyBase.Width = 265
            MyBase.Height = 183
        Else
            ' Mode 2 hides the entry editor and the user frame, showing only the edition and
            ' calculation options with the save and close buttons.
            strInitMode = Mid(CStr(gintInitFile), 1, 1)
            If strInitMode = "2" Then
                '操作設定の時
                mnuFile.Visible = False
                Me.Text = "操作設定"
                lblTitl.Visible = False
                cboTitl.Visible = False
                btnDisp.Visible = False
                txtManu.Visible = False
                frmUser.Visible = False
                frmEdit.Visible = True
                frmCalc.Visible = True
                frmManu.Visible = False
                _btnFile_0.Visible = True
                _btnFile_1.Visible = True
                frmEdit.Top = 7
                frmCalc.Top = 59
                _btnFile_0.Top = 111
                _btnFile_1.Top = 131
                MyBase.Width = 117
                MyBase.Height = 187
            Else
                ' Mode 3 shows every control for editing; any other first digit gives the
                ' read-only manual view, with the menu shown and the settings frames hidden.
                If strInitMode = "3" Then
                    '操作、マニュアル設定の時
                    mnuFile.Visible = False
                    Me.Text = "操作、マニュアル設定"
                    lblTitl.Visible = True
                    cboTitl.Visible = True
                    btnDisp.Visible = True
                    txtManu.Visible = True
                    frmUser.Visible = True
                    frmEdit.Visible = True
                    frmCalc.Visible = True
                    frmManu.Visible = True
                    _btnFile_0.Visible = True
                    _btnFile_1.Visible = True
                Else
                    'ノーマル説明書き
                    mnuFile.Visible = True
                    Me.Text = "操作説明"
                    lblTitl.Visible = True
                    cboTitl.Visible = True
                    btnDisp.Visible = True
                    txtManu.Visible = True
                    frmUser.Visible = False
                    frmEdit.Visible = False
                    frmCalc.Visible = False
                    frmManu.Visible = False
                    _btnFile_0.Visible = False
                    _btnFile_1.Visible = False
                    MyBase.Height = 218
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the edition option from flgEditionIndi. Only the stored value -1 (True) checks
    ''' button 0, and any other value checks button 1. When the check state changes,
    ''' optIndi_CheckedChanged rewrites the flag as -1 or 0.
    ''' </summary>
    Public Sub frmIniFile_Load_sEdiBtnSetting(ByRef FilePortNum As Short, ByRef strTitl As String, ByRef intCor2 As Short, ByRef flgOpt As Short, ByRef intCount As Short)
        If flgEditionIndi = True Then
            _optIndi_0.Checked = True
        Else
            _optIndi_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the calculation option from flgCalc by the same rule as sEdiBtnSetting.
    ''' </summary>
    Public Sub frmIniFile_Load_sCalcBtnSetting(ByRef FilePortNum As Short, ByRef strTitl As String, ByRef intCor2 As Short, ByRef flgOpt As Short, ByRef intCount As Short)
        If flgCalc = True Then
            _optCalc_0.Checked = True
        Else
            _optCalc_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Applies fonts only to the controls shown in the settings-only layout.
    ''' </summary>
    Public Sub frmIniFile_Load_frmFontSetting(ByRef FilePortNum As Short, ByRef strTitl As String, ByRef intCor2 As Short, ByRef flgOpt As Short, ByRef intCount As Short)
        Dim objControl As System.Windows.Forms.Control

        Call modFrmFontNameSizeChange(Me)
        objControl = Me.frmEdit
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmEdit = objControl
        objControl = Me._optIndi_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optIndi_0 = objControl
        objControl = Me._optIndi_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optIndi_1 = objControl
        objControl = Me.frmCalc
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmCalc = objControl
        objControl = Me._optCalc_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optCalc_0 = objControl
        objControl = Me._optCalc_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optCalc_1 = objControl
        objControl = Me.frmUser
        Call modCtrlFontNameSizeChange(objControl)
        Me.frmUser = objControl
        objControl = Me._optPerf_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_0 = objControl
        objControl = Me._optPerf_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_1 = objControl
        objControl = Me._optPerf_2
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_2 = objControl
        objControl = Me._optPerf_3
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_3 = objControl
        objControl = Me._optPerf_4
        Call modCtrlFontNameSizeChange(objControl)
        Me._optPerf_4 = objControl
        objControl = Me._btnFile_0
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnFile_0 = objControl
        objControl = Me._btnFile_1
        Call modCtrlFontNameSizeChange(objControl)
        Me._btnFile_1 = objControl
    End Sub

    ''' <summary>
    ''' Takes each caption from modWordReading with gstrSubWordFile and a number from 800 to 814,
    ''' replacing the fixed text on the form.
    ''' </summary>
    Public Sub frmIniFile_Load_frmCaptionSetting(ByRef FilePortNum As Short, ByRef strTitl As String, ByRef intCor2 As Short, ByRef flgOpt As Short, ByRef intCount As Short)
        Me.Text = modWordReading(gstrSubWordFile, 800)
        frmEdit.Text = modWordReading(gstrSubWordFile, 801)
        _optIndi_0.Text = modWordReading(gstrSubWordFile, 802)
        _optIndi_1.Text = modWordReading(gstrSubWordFile, 803)
        frmCalc.Text = modWordReading(gstrSubWordFile, 804)
        _optCalc_0.Text = modWordReading(gstrSubWordFile, 805)
        _optCalc_1.Text = modWordReading(gstrSubWordFile, 806)
        frmUser.Text = modWordReading(gstrSubWordFile, 807)
        _optPerf_0.Text = modWordReading(gstrSubWordFile, 808)
        _optPerf_1.Text = modWordReading(gstrSubWordFile, 809)
        _optPerf_2.Text = modWordReading(gstrSubWordFile, 810)
        _optPerf_3.Text = modWordReading(gstrSubWordFile, 811)
        _optPerf_4.Text = modWordReading(gstrSubWordFile, 812)
        _btnFile_0.Text = modWordReading(gstrSubWordFile, 813)
        _btnFile_1.Text = modWordReading(gstrSubWordFile, 814)
    End Sub
End Class
End Namespace
